' Reads an Excel workbook through the ACE OLE DB provider and returns fixed worksheet ranges as
' DataTables, for one group of twelve sheets and another of two. The constructor only checks that
' the file exists. Open must run before any other call, because it creates the shared connection
' and loads the sheet list that IsSheetExist and both CekSign checks read. Every count and GetData
' query then runs on that one connection, reading from row 3 down to row 65536 of a fixed column
' span per sheet. Close keeps the connection object for a later Open, while Dispose releases it.
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Data
Imports System.Data.OleDb

Public Class MsExcel
    Implements IDisposable

    ''' <summary>
    ''' Schema table of the workbook's tables, loaded by Open. It stays Nothing until then, so
    ''' IsSheetExist and both CekSign methods throw a NullReferenceException if called first.
    ''' </summary>
    Private Property SheetsName As DataTable
    ''' <summary>
    ''' Created on the first Open and reused by every later Open and query. It is protected, so
    ''' subclasses share the same connection.
    ''' </summary>
    Protected Koneksi As OleDbConnection
    Protected ExcelFilePath As String
    Private PrototypeXls As Boolean

    Public ReadOnly Property IsPrototypeXls As Boolean
        Get
            Return PrototypeXls
        End Get
    End Property

    ''' <summary>
    ''' Only checks that the file exists and stores the path; no connection is made until Open. A
    ''' missing file raises a plain Exception rather than a FileNotFoundException.
    ''' </summary>
    Public Sub New(ByVal InpFilePath As String)
        If IO.File.Exists(InpFilePath) Then
            Me.ExcelFilePath = InpFilePath
        Else
            Throw New Exception("File Tidak Ditemukan !")
        End If
    End Sub

    Public Sub Open()
        If Me.Koneksi Is Nothing Then
            ' HDR=Yes takes the first row of each queried range as column names, so with ranges
            ' starting at A3 the headers come from row 3 and data from row 4 onward. IMEX=1 reads
            ' mixed-type columns as text. The path is placed into Data Source exactly as given.
            Me.Koneksi = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Me.ExcelFilePath & "; Extended Properties=""Excel 12.0 Xml; HDR=Yes; IMEX=1; ReadOnly=true;"";")
        End If

        ' OleDbConnection.Open throws InvalidOperationException on a connection that is already
        ' open, so this check lets Open be called again after Close or twice in a row.
        If Me.Koneksi.State <> ConnectionState.Open Then
            Me.Koneksi.Open()
        End If

        ' Reloaded on each Open. Worksheets are listed with a trailing "$" in TABLE_NAME, which is
        ' why every name checked below ends in "$".
        SheetsName = Me.Koneksi.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)
    End Sub

    Public Sub Close()
        ' Does nothing before Open or when already closed. The connection object is kept, so a
        ' later Open reopens the same instance.
        If Not (Me.Koneksi Is Nothing) AndAlso Me.Koneksi.State = ConnectionState.Open Then Me.Koneksi.Close()
    End Sub

    ''' <summary>
    ''' Linear scan that returns at the first exact match. A sheet named SSP matches "SSP$" but not
    ''' "SSP". A workbook with no tables gives False.
    ''' </summary>
    Public Function IsSheetExist(sheetName As String) As Boolean
        For Each item As DataRow In SheetsName.Rows
            ' TABLE_NAME comes back as Object, so this is a late-bound comparison with the passed
            ' string.
            If item("TABLE_NAME") = sheetName Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' True only when all twelve sheets read by GetCountAllRecordBp and the twelve matching GetData
    ''' methods exist. It stops at the first missing one. Calling this first keeps those queries
    ''' from failing on an absent sheet.
    ''' </summary>
    Public Function CekSignImporBp() As Boolean
        If Not IsSheetExist("F113309$") Then Return False
        If Not IsSheetExist("F113310$") Then Return False
        If Not IsSheetExist("F113311$") Then Return False
        If Not IsSheetExist("F113312$") Then Return False
        If Not IsSheetExist("F113316$") Then Return False
        If Not IsSheetExist("F113317$") Then Return False
        If Not IsSheetExist("F113319$") Then Return False
        If Not IsSheetExist("F113321$") Then Return False
        If Not IsSheetExist("PP23$") Then Return False
        If Not IsSheetExist("FAlihTnhBgn$") Then Return False
        If Not IsSheetExist("FSewaTnhBgn$") Then Return False
        If Not IsSheetExist("FJasaKonstruksi$") Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Same check for the two sheets read by GetCountAllRecordBayar, GetDataSSP and GetDataPBK.
    ''' </summary>
    Public Function CekSignImporPembayaran() As Boolean
        If Not IsSheetExist("SSP$") Then Return False
        If Not IsSheetExist("PBK$") Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Adds up the row counts of the twelve sheet ranges, using the same ranges as the GetData
    ''' methods. For example, counts of 10 on F113309 and 5 on PP23, with zero elsewhere, return 15.
    ''' If any sheet is missing, Fill throws partway through, the Finally block disposes the command
    ''' and adapter, and the exception reaches the caller with no partial total.
    ''' </summary>
    Public Function GetCountAllRecordBp() As Integer
        Dim intCount As Integer = 0
        ' One command and one adapter are reused for all twelve queries; only CommandText changes
        ' between them.
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Dim datatable As DataTable

        Try
            command.Connection = Me.Koneksi

            command.CommandText = "SELECT COUNT(1) FROM [F113309$A3:J65536]"
            dataadapter.SelectCommand = command
            ' A fresh table is needed each time. Filling the previous one would append a second
            ' row, and Rows(0) would still hold the earlier sheet's count.
            datatable = New DataTable
            dataadapter.Fill(datatable)
            ' The single cell of the COUNT result is an Object, converted late-bound to Integer
            ' here.
            intCount += datatable.Rows(0).Item(0)

            command.CommandText = "SELECT COUNT(1) FROM [F113310$A3:V65536]"
            dataadapter.SelectCommand = command
            datatable = New DataTable
            dataadapter.Fill(datatable)
            intCount += datatable.Rows(0).Item(0)

            command.CommandText = "SELECT COUNT(1) FROM [F113311$A3:J65536]"
            dataadapter.SelectCommand = command
            datatable = New DataTable
            dataadapter.Fill(datatable)
            intCount += datatable.Rows(0).Item(0)

            command.CommandText = "SELECT COUNT(1) FROM [F113312$A3:K65536]"
            dataadapter.SelectCommand = command
            datatable = New DataTable
            dataadapter.Fill(datatable)
            intCount += datatable.Rows(0).Item(0)

            command.CommandText = "SELECT COUNT(1) FROM [F113316$A3:O65536]"
            dataadapter.SelectCommand = command
            datatable = New DataTable
            dataadapter.Fill(datatable)
            intCount += datatable.Rows(0).Item(0)

            command.CommandText = "SELECT COUNT(1) FROM [F113317$A3:Q65536]"
            dataadapter.SelectCommand = command
            datatable = New DataTable
            dataadapter.Fill(datatable)
            intCount += datatable.Rows(0).Item(0)

            command.CommandText = "SELECT COUNT(1) FROM [F113319$A3:J65536]"
            dataadapter.SelectCommand = command
            datatable = New DataTable
            dataadapter.Fill(datatable)
            intCount += datatable.Rows(0).Item(0)

            command.CommandText = "SELECT COUNT(1) FROM [F113321$A3:J65536]"
            dataadapter.SelectCommand = command
            datatable = New DataTable
            dataadapter.Fill(datatable)
            intCount += datatable.Rows(0).Item(0)

            command.CommandText = "SELECT COUNT(1) FROM [PP23$A3:J65536]"
            dataadapter.SelectCommand = command
            datatable = New DataTable
            dataadapter.Fill(datatable)
            intCount += datatable.Rows(0).Item(0)

            command.CommandText = "SELECT COUNT(1) FROM [FAlihTnhBgn$A3:K65536]"
            dataadapter.SelectCommand = command
            datatable = New DataTable
            dataadapter.Fill(datatable)
            intCount += datatable.Rows(0).Item(0)

            command.CommandText = "SELECT COUNT(1) FROM [FSewaTnhBgn$A3:L65536]"
            dataadapter.SelectCommand = command
            datatable = New DataTable
            dataadapter.Fill(datatable)
            intCount += datatable.Rows(0).Item(0)

            command.CommandText = "SELECT COUNT(1) FROM [FJasaKonstruksi$A3:N65536]"
            dataadapter.SelectCommand = command
            datatable = New DataTable
            dataadapter.Fill(datatable)
            intCount += datatable.Rows(0).Item(0)

        Finally
            ' Only the per-call objects are disposed. The connection stays open for the caller's
            ' next query.
            dataadapter.Dispose()
            command.Dispose()
        End Try
        Return intCount
    End Function

    ''' <summary>
    ''' Same summing pattern as GetCountAllRecordBp, over the SSP and PBK ranges only. For example,
    ''' 7 and 3 rows return 10.
    ''' </summary>
    Public Function GetCountAllRecordBayar() As Integer
        Dim intCount As Integer = 0
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Dim datatable As DataTable

        Try
            command.Connection = Me.Koneksi

            command.CommandText = "SELECT COUNT(1) FROM [SSP$A3:J65536]"
            dataadapter.SelectCommand = command
            datatable = New DataTable
            dataadapter.Fill(datatable)
            intCount += datatable.Rows(0).Item(0)

            command.CommandText = "SELECT COUNT(1) FROM [PBK$A3:J65536]"
            dataadapter.SelectCommand = command
            datatable = New DataTable
            dataadapter.Fill(datatable)
            intCount += datatable.Rows(0).Item(0)

        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
        Return intCount
    End Function

    ''' <summary>
    ''' Columns A to J, with headers taken from row 3. The Finally block runs before the caller
    ''' receives the table. The table itself is not disposed, so the caller owns it.
    ''' </summary>
    Public Function GetDataF113309() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            ' The range bounds the query, so cells outside A3:J65536 are never read even if the
            ' sheet holds data there.
            command.CommandText = "SELECT * FROM [F113309$A3:J65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' The widest range read here, A to V, which gives 22 columns before any header handling.
    ''' </summary>
    Public Function GetDataF113310() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            command.CommandText = "SELECT * FROM [F113310$A3:V65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Columns A to J, the same shape as F113309.
    ''' </summary>
    Public Function GetDataF113311() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            command.CommandText = "SELECT * FROM [F113311$A3:J65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Columns A to K, which is 11 columns.
    ''' </summary>
    Public Function GetDataF113312() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            command.CommandText = "SELECT * FROM [F113312$A3:K65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Columns A to O, which is 15 columns.
    ''' </summary>
    Public Function GetDataF113316() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            command.CommandText = "SELECT * FROM [F113316$A3:O65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Columns A to Q, which is 17 columns.
    ''' </summary>
    Public Function GetDataF113317() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            command.CommandText = "SELECT * FROM [F113317$A3:Q65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Columns A to J.
    ''' </summary>
    Public Function GetDataF113319() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            command.CommandText = "SELECT * FROM [F113319$A3:J65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Columns A to J.
    ''' </summary>
    Public Function GetDataF113321() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            command.CommandText = "SELECT * FROM [F113321$A3:J65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Columns A to J. It is counted in GetCountAllRecordBp and required by CekSignImporBp like the
    ''' F1133 sheets.
    ''' </summary>
    Public Function GetDataPP23() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            command.CommandText = "SELECT * FROM [PP23$A3:J65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Columns A to K. The sheet name has to match the TABLE_NAME checked in CekSignImporBp,
    ''' "FAlihTnhBgn$".
    ''' </summary>
    Public Function GetDataFAlihTnhBgn() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            command.CommandText = "SELECT * FROM [FAlihTnhBgn$A3:K65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Columns A to L, which is 12 columns.
    ''' </summary>
    Public Function GetDataFSewaTnhBgn() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            command.CommandText = "SELECT * FROM [FSewaTnhBgn$A3:L65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Columns A to N, which is 14 columns.
    ''' </summary>
    Public Function GetDataFJasaKonstruksi() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            command.CommandText = "SELECT * FROM [FJasaKonstruksi$A3:N65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Columns A to J. This belongs to the pair checked by CekSignImporPembayaran and counted by
    ''' GetCountAllRecordBayar.
    ''' </summary>
    Public Function GetDataSSP() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            command.CommandText = "SELECT * FROM [SSP$A3:J65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Columns A to J, the second sheet of that pair.
    ''' </summary>
    Public Function GetDataPBK() As DataTable
        Dim datatable As New DataTable
        Dim command As New OleDbCommand
        Dim dataadapter As New OleDbDataAdapter
        Try
            command.Connection = Me.Koneksi
            command.CommandText = "SELECT * FROM [PBK$A3:J65536]"
            dataadapter.SelectCommand = command
            dataadapter.Fill(datatable)

            Return datatable
        Finally
            dataadapter.Dispose()
            command.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Set after the first Dispose, so later calls skip releasing the connection again.
    ''' </summary>
    Private disposedValue As Boolean
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Disposing the connection also closes it if it is open. This runs only when
                ' disposing is True, which is the path the public Dispose takes.
                If Not (Me.Koneksi Is Nothing) Then Me.Koneksi.Dispose()
            End If
        End If
        ' Set whether or not disposing was True, so a call with False also marks the object as
        ' disposed.
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Tells the garbage collector that cleanup is already done, so no finalization pass is
        ' needed for this instance.
        GC.SuppressFinalize(Me)
    End Sub
End Class
