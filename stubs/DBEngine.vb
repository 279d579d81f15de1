' Stand-in for DAO's DBEngine (a COM class of Microsoft Access, not on this machine): only the
' member the program calls. The database is a SQLite file behind the OleDb stand-in, so a
' compacted copy is SQLite's VACUUM INTO, which fails when the new file exists, as DAO does.
Namespace Global.Microsoft.Office.Interop.Access.Dao
    Public Class DBEngine
        Public Sub CompactDatabase(ByVal SrcName As String, ByVal DstName As String, Optional ByVal DstLocale As Object = Nothing, Optional ByVal Options As Object = Nothing, Optional ByVal SrcLocale As Object = Nothing)
            Using cn As New System.Data.OleDb.OleDbConnection("Data Source=" & SrcName)
                cn.Open()
                Using cmd As New System.Data.OleDb.OleDbCommand("VACUUM INTO @dst", cn)
                    cmd.Parameters.AddWithValue("@dst", DstName.Replace("\"c, System.IO.Path.DirectorySeparatorChar))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub
    End Class
End Namespace
