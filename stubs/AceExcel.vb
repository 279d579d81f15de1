' Stand-in for the ACE OLE DB provider (not on this machine), Excel side: the workbook (.xlsx) is
' read with ExcelDataReader when the connection opens, and the two statement shapes the program runs
' on a sheet range, "SELECT COUNT(1) FROM [sheet$A3:J65536]" and "SELECT * FROM [sheet$A3:J65536]",
' are answered from it as ACE does: the range's first row is the header, data runs to the last row
' with a value in the range's columns (blank rows between kept), empty cells DBNull, numbers Double,
' text String, date cells Date; the columns take any value written back.
Namespace Global.System.Data.OleDb

    Friend Class AceExcel
        Private ReadOnly sheets As New Dictionary(Of String, List(Of Object()))(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly sheetNames As New List(Of String)

        Friend Sub New(ByVal path As String)
            Using stream As IO.FileStream = IO.File.Open(path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite),
                  reader As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateReader(stream)
                Do
                    Dim rows As New List(Of Object())
                    While reader.Read()
                        Dim vals(reader.FieldCount - 1) As Object
                        reader.GetValues(vals)
                        rows.Add(vals)
                    End While
                    sheets(reader.Name) = rows
                    sheetNames.Add(reader.Name)
                Loop While reader.NextResult()
            End Using
        End Sub

        Friend Function Tables() As DataTable
            Dim table As New DataTable
            table.Columns.Add("TABLE_NAME", GetType(String))
            For Each name As String In sheetNames
                table.Rows.Add(name & "$")
            Next
            Return table
        End Function

        Private Shared Function Cell(ByVal rows As List(Of Object()), ByVal r As Integer, ByVal c As Integer) As Object
            If r >= rows.Count OrElse c >= rows(r).Length Then Return DBNull.Value
            Dim v As Object = rows(r)(c)
            If v Is Nothing OrElse (TypeOf v Is String AndAlso CStr(v) = "") Then Return DBNull.Value
            Return v
        End Function

        Private Shared Function ColumnIndex(ByVal letters As String) As Integer
            Dim n As Integer = 0
            For Each ch As Char In letters.ToUpperInvariant()
                n = n * 26 + (AscW(ch) - AscW("A"c) + 1)
            Next
            Return n - 1
        End Function

        Friend Function Query(ByVal sql As String) As DataTable
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(sql, "^\s*SELECT\s+(COUNT\(1\)|\*)\s+FROM\s+\[(.+)\$([A-Z]+)(\d+):([A-Z]+)(\d+)\]\s*$", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New NotSupportedException("The stand-in reads a sheet range only: " & sql)
            Dim rows As List(Of Object()) = Nothing
            If Not sheets.TryGetValue(m.Groups(2).Value, rows) Then Throw New InvalidOperationException("The Microsoft Access database engine could not find the object '" & m.Groups(2).Value & "$" & m.Groups(3).Value & m.Groups(4).Value & ":" & m.Groups(5).Value & m.Groups(6).Value & "'.")
            Dim c1 As Integer = ColumnIndex(m.Groups(3).Value)
            Dim c2 As Integer = ColumnIndex(m.Groups(5).Value)
            Dim header As Integer = CInt(m.Groups(4).Value) - 1
            Dim last As Integer = header
            For r As Integer = header + 1 To Math.Min(CInt(m.Groups(6).Value), rows.Count) - 1
                For c As Integer = c1 To c2
                    If Not IsDBNull(Cell(rows, r, c)) Then last = r
                Next
            Next

            Dim table As New DataTable
            If m.Groups(1).Value = "*" Then
                For c As Integer = c1 To c2
                    Dim name As String = CStr(If(IsDBNull(Cell(rows, header, c)), "F" & (c - c1 + 1), Cell(rows, header, c)))
                    Dim k As Integer = 1
                    While table.Columns.Contains(name)
                        name = CStr(Cell(rows, header, c)) & k
                        k += 1
                    End While
                    table.Columns.Add(name, GetType(Object))
                Next
                For r As Integer = header + 1 To last
                    Dim vals(c2 - c1) As Object
                    For c As Integer = c1 To c2
                        vals(c - c1) = Cell(rows, r, c)
                    Next
                    table.Rows.Add(vals)
                Next
            Else
                table.Columns.Add("Expr1000", GetType(Integer))
                table.Rows.Add(last - header)
            End If
            Return table
        End Function
    End Class

End Namespace
