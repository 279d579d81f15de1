' Stand-in for the ACE OLE DB provider (not on this machine), Access side: the .accdb file is a
' SQLite database here, reached through Mono.Data.Sqlite. The Jet SQL the program runs is handed on
' with the Jet behaviours it relies on: @names bind by position onto the distinct names in the order
' they first appear, SELECT @@IDENTITY, "&" joining strings, a table-qualified column in
' UPDATE ... SET, ALTER COLUMN changing a column's type, FORMAT(date, pattern) on the dd/MM/yyyy
' text dates of the empty database's script; Long Integer columns and counts come back as Integer.
Namespace Global.System.Data.OleDb

    Friend Class AceSqlite
        Private Shared formatRegistered As Boolean
        Private ReadOnly cn As Mono.Data.Sqlite.SqliteConnection

        Friend Sub New(ByVal path As String)
            SyncLock GetType(AceSqlite)
                If Not formatRegistered Then Mono.Data.Sqlite.SqliteFunction.RegisterFunction(GetType(JetFormat))
                formatRegistered = True
            End SyncLock
            cn = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & path.Replace("\"c, IO.Path.DirectorySeparatorChar))
            cn.Open()
        End Sub

        Friend Sub Close()
            cn.Dispose()
        End Sub

        Friend Function Execute(ByVal sql As String, ByVal values As List(Of Object)) As Integer
            Dim alter As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(sql, "^\s*ALTER\s+TABLE\s+\[?(\w+)\]?\s+ALTER\s+COLUMN\s+\[?(\w+)\]?\s+(.+?)\s*$", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If alter.Success Then
                AlterColumn(alter.Groups(1).Value, alter.Groups(2).Value, alter.Groups(3).Value)
                Return 0
            End If
            Using cmd As Mono.Data.Sqlite.SqliteCommand = Prepare(sql, values)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Friend Function Query(ByVal sql As String, ByVal values As List(Of Object)) As DataTable
            Dim table As New DataTable
            Using cmd As Mono.Data.Sqlite.SqliteCommand = Prepare(sql, values), r As Mono.Data.Sqlite.SqliteDataReader = cmd.ExecuteReader()
                Dim n As Integer = r.FieldCount
                Dim declared(n - 1) As Type
                For c As Integer = 0 To n - 1
                    If r.GetDataTypeName(c) <> "" Then declared(c) = r.GetFieldType(c)
                Next
                Dim rows As New List(Of Object())
                While r.Read()
                    Dim vals(n - 1) As Object
                    For c As Integer = 0 To n - 1
                        vals(c) = r.GetValue(c)
                    Next
                    rows.Add(vals)
                End While
                For c As Integer = 0 To n - 1
                    Dim name As String = r.GetName(c)
                    Dim k As Integer = 1
                    While table.Columns.Contains(name)
                        name = r.GetName(c) & k
                        k += 1
                    End While
                    table.Columns.Add(name, ColumnType(declared(c), rows, c))
                Next
                For Each vals As Object() In rows
                    For c As Integer = 0 To n - 1
                        If Not IsDBNull(vals(c)) Then vals(c) = Convert.ChangeType(vals(c), table.Columns(c).DataType, Globalization.CultureInfo.InvariantCulture)
                    Next
                    table.Rows.Add(vals)
                Next
            End Using
            Return table
        End Function

        ''' <summary>
        ''' The declared type when every value has it, else the values' own type (whole numbers and
        ''' reals together give Double); 64-bit integers that fit become Integer, as Jet's Long.
        ''' </summary>
        Private Shared Function ColumnType(ByVal declared As Type, ByVal rows As List(Of Object()), ByVal c As Integer) As Type
            Dim types As New HashSet(Of Type)
            For Each vals As Object() In rows
                If Not IsDBNull(vals(c)) Then types.Add(vals(c).GetType())
            Next
            Dim t As Type
            If declared IsNot Nothing AndAlso (types.Count = 0 OrElse (types.Count = 1 AndAlso types.Contains(declared))) Then
                t = declared
            ElseIf types.Count = 0 Then
                t = GetType(Object)
            ElseIf types.Count = 1 Then
                t = types.First()
            ElseIf types.All(Function(x) x Is GetType(Long) OrElse x Is GetType(Integer) OrElse x Is GetType(Double)) Then
                t = GetType(Double)
            Else
                t = GetType(Object)
            End If
            If t Is GetType(Long) AndAlso rows.All(Function(v) IsDBNull(v(c)) OrElse (CLng(v(c)) >= Integer.MinValue AndAlso CLng(v(c)) <= Integer.MaxValue)) Then t = GetType(Integer)
            Return t
        End Function

        ''' <summary>
        ''' Rewrites Jet SQL for SQLite and binds the values by position onto the distinct @names.
        ''' Surplus values are ignored; a missing value or Nothing fails, as in ACE.
        ''' </summary>
        Private Function Prepare(ByVal sql As String, ByVal values As List(Of Object)) As Mono.Data.Sqlite.SqliteCommand
            Dim update As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(sql, "^\s*UPDATE\s+\[?(\w+)\]?\s+SET\s", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If update.Success Then sql = Text.RegularExpressions.Regex.Replace(sql, "\b" & update.Groups(1).Value & "\.", "", Text.RegularExpressions.RegexOptions.IgnoreCase)

            Dim names As New List(Of String)
            Dim sb As New Text.StringBuilder
            Dim i As Integer = 0
            While i < sql.Length
                Dim ch As Char = sql(i)
                If ch = "'"c OrElse ch = "["c Then
                    Dim j As Integer = sql.IndexOf(If(ch = "'"c, "'"c, "]"c), i + 1)
                    If j < 0 Then j = sql.Length - 1
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                ElseIf ch = "&"c Then
                    ' Here "&" becomes SQLite's "||", which gives NULL when either side is NULL.
                    ' In Access, "&" treats a Null operand as an empty string.
                    sb.Append("||")
                    i += 1
                ElseIf ch = "@"c AndAlso Text.RegularExpressions.Regex.IsMatch(sql.Substring(i), "^@@?\w") Then
                    Dim word As String = Text.RegularExpressions.Regex.Match(sql.Substring(i), "^@@?\w+").Value
                    If word.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                        sb.Append("last_insert_rowid()")
                    Else
                        Dim k As Integer = names.FindIndex(Function(x) String.Equals(x, word, StringComparison.OrdinalIgnoreCase))
                        If k < 0 Then
                            names.Add(word)
                            k = names.Count - 1
                        End If
                        sb.Append("@p" & k)
                    End If
                    i += word.Length
                Else
                    sb.Append(ch)
                    i += 1
                End If
            End While

            Dim cmd As New Mono.Data.Sqlite.SqliteCommand(sb.ToString(), cn)
            For k As Integer = 0 To names.Count - 1
                If k >= values.Count OrElse values(k) Is Nothing Then
                    cmd.Dispose()
                    Throw New InvalidOperationException("No value given for one or more required parameters.")
                End If
                cmd.Parameters.AddWithValue("@p" & k, values(k))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' SQLite cannot change a column's type in place: the table is rebuilt with the new type
        ''' and its rows copied over (values take the new type's affinity).
        ''' </summary>
        Private Sub AlterColumn(ByVal table As String, ByVal column As String, ByVal type As String)
            Dim createSql As String
            Dim indexes As New List(Of String)
            Using cmd As New Mono.Data.Sqlite.SqliteCommand("SELECT type, sql FROM sqlite_master WHERE tbl_name = @t COLLATE NOCASE AND sql IS NOT NULL", cn)
                cmd.Parameters.AddWithValue("@t", table)
                Using r As Mono.Data.Sqlite.SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        If r.GetString(0) = "table" Then createSql = r.GetString(1) Else indexes.Add(r.GetString(1))
                    End While
                End Using
            End Using
            If createSql Is Nothing Then Throw New InvalidOperationException("Table '" & table & "' not found.")

            Dim open As Integer = createSql.IndexOf("("c)
            Dim close As Integer = createSql.LastIndexOf(")"c)
            Dim defs As New List(Of String)
            Dim depth As Integer = 0
            Dim start As Integer = open + 1
            For i As Integer = open + 1 To close
                Dim ch As Char = createSql(i)
                If ch = "("c Then depth += 1
                If ch = ")"c AndAlso i < close Then depth -= 1
                If (ch = ","c AndAlso depth = 0) OrElse i = close Then
                    defs.Add(createSql.Substring(start, i - start))
                    start = i + 1
                End If
            Next
            Dim found As Boolean = False
            For i As Integer = 0 To defs.Count - 1
                Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(defs(i), "^(\s*[\[""`]?(\w+)[\]""`]?)(\s+[A-Za-z]\w*(\s*\([^)]*\))?)?")
                If m.Success AndAlso String.Equals(m.Groups(2).Value, column, StringComparison.OrdinalIgnoreCase) Then
                    defs(i) = m.Groups(1).Value & " " & type & defs(i).Substring(m.Length)
                    found = True
                End If
            Next
            If Not found Then Throw New InvalidOperationException("Column '" & column & "' not found in '" & table & "'.")

            Dim work As String = "[jet_alter_" & table & "]"
            Using tr As Mono.Data.Sqlite.SqliteTransaction = cn.BeginTransaction()
                Dim statements As New List(Of String) From {
                    "CREATE TABLE " & work & " (" & String.Join(",", defs) & ")" & createSql.Substring(close + 1),
                    "INSERT INTO " & work & " SELECT * FROM [" & table & "]",
                    "DROP TABLE [" & table & "]",
                    "ALTER TABLE " & work & " RENAME TO [" & table & "]"}
                statements.AddRange(indexes)
                For Each s As String In statements
                    Using cmd As New Mono.Data.Sqlite.SqliteCommand(s, cn, tr)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                tr.Commit()
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' Jet's FORMAT for a date (dd/MM/yyyy text here): FORMAT(TglSsp, 'dd/MM/yyyy').
    ''' </summary>
    <Mono.Data.Sqlite.SqliteFunction(Name:="FORMAT", Arguments:=2, FuncType:=Mono.Data.Sqlite.FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits Mono.Data.Sqlite.SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Date
            ' Only text that parses as a d/M/yyyy date is formatted, and any other value, real
            ' dates and numbers included, comes back unchanged. Access's Format, by contrast,
            ' formats date and number values.
            If TypeOf args(0) Is String AndAlso Date.TryParseExact(CStr(args(0)), "d/M/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d.ToString(CStr(args(1)))
            Return args(0)
        End Function
    End Class

End Namespace
