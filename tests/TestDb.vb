''' <summary>
''' A fresh empty database for tests, made from the script the program's build ships as
''' "Database Kosong\data.accdb".
''' </summary>
Public Module TestDb
    Public Function NewDatabase() As String
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        Dim script = IO.Path.Combine(dir, "PPh42eSPT", "src", "Database Kosong", "data.sql")
        Do Until IO.File.Exists(script)
            dir = IO.Path.GetDirectoryName(dir)
            script = IO.Path.Combine(dir, "PPh42eSPT", "src", "Database Kosong", "data.sql")
        Loop

        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "data-" & Guid.NewGuid().ToString("N") & ".accdb")
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file)
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText = IO.File.ReadAllText(script)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Return file
    End Function
End Module
