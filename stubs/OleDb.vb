' Stand-in for System.Data.OleDb with the ACE OLE DB provider (Microsoft.ACE.OLEDB.12.0), which is
' not on this machine (Mono's OleDb classes only throw "not implemented"). Only the members the
' program calls. An Access file (.accdb, here a SQLite file) is handed on to SQLite by AceSqlite.vb,
' an Excel workbook (Extended Properties naming Excel) to ExcelDataReader by AceExcel.vb.
Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private ReadOnly dataSource As String
        Private ReadOnly isExcel As Boolean
        Friend Access As AceSqlite
        Friend Excel As AceExcel

        Public Sub New(ByVal connectionString As String)
            For Each part As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(connectionString, "([^=;]+)=(""[^""]*""|[^;]*)")
                Dim key As String = part.Groups(1).Value.Trim()
                If String.Equals(key, "Data Source", StringComparison.OrdinalIgnoreCase) Then dataSource = part.Groups(2).Value.Trim()
                If String.Equals(key, "Extended Properties", StringComparison.OrdinalIgnoreCase) Then isExcel = part.Groups(2).Value.IndexOf("Excel", StringComparison.OrdinalIgnoreCase) >= 0
            Next
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                If Access Is Nothing AndAlso Excel Is Nothing Then Return ConnectionState.Closed
                Return ConnectionState.Open
            End Get
        End Property

        ''' <summary>
        ''' Fails on a file that does not exist, as ACE does (SQLite would create it).
        ''' </summary>
        Public Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            If Not IO.File.Exists(dataSource) Then Throw New IO.FileNotFoundException("Could not find file '" & dataSource & "'.", dataSource)
            If isExcel Then
                Excel = New AceExcel(dataSource)
            Else
                Access = New AceSqlite(dataSource)
            End If
        End Sub

        Public Sub Close()
            If Access IsNot Nothing Then Access.Close()
            Access = Nothing
            Excel = Nothing
        End Sub

        ''' <summary>
        ''' Workbooks only: one row a worksheet, TABLE_NAME "sheet$".
        ''' </summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            If Excel Is Nothing Then Throw New InvalidOperationException("The stand-in lists tables of an open workbook only.")
            Return Excel.Tables()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    ''' <summary>
    ''' Values bind by position (the names are not used), as in OLE DB.
    ''' </summary>
    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub

        Public Sub Clear()
            Values.Clear()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Private Function OpenConnection() As OleDbConnection
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("The command needs an open and available Connection.")
            Return Connection
        End Function

        Public Function ExecuteNonQuery() As Integer
            Dim cn As OleDbConnection = OpenConnection()
            If cn.Access Is Nothing Then Throw New InvalidOperationException("Operation must use an updateable query.")
            Return cn.Access.Execute(CommandText, Parameters.Values)
        End Function

        Public Function ExecuteScalar() As Object
            Dim table As DataTable = Query(OpenConnection())
            If table.Rows.Count = 0 OrElse table.Columns.Count = 0 Then Return Nothing
            Return table.Rows(0)(0)
        End Function

        Friend Function Query(ByVal cn As OleDbConnection) As DataTable
            If cn.Excel IsNot Nothing Then Return cn.Excel.Query(CommandText)
            Return cn.Access.Query(CommandText, Parameters.Values)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand

        ''' <summary>
        ''' Opens a closed connection and closes it again afterwards, as DbDataAdapter does. The
        ''' columns are plain (writable, no keys or constraints).
        ''' </summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim cn As OleDbConnection = SelectCommand.Connection
            Dim opened As Boolean = cn.State <> ConnectionState.Open
            If opened Then cn.Open()
            Try
                Dim result As DataTable = SelectCommand.Query(cn)
                For Each c As DataColumn In result.Columns
                    If Not dataTable.Columns.Contains(c.ColumnName) Then dataTable.Columns.Add(c.ColumnName, c.DataType)
                Next
                dataTable.BeginLoadData()
                For Each r As DataRow In result.Rows
                    Dim row As DataRow = dataTable.NewRow()
                    For Each c As DataColumn In result.Columns
                        row(c.ColumnName) = r(c)
                    Next
                    dataTable.Rows.Add(row)
                Next
                dataTable.EndLoadData()
                Return result.Rows.Count
            Finally
                If opened Then cn.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
