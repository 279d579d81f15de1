''' <summary>
''' Form that compacts the chosen Access database in place. Load shows the current path. The button
''' first checks that a path is set and the file exists. Referensi then compacts the database into a
''' randomly named .accdb file in the same folder, the original file is deleted, and the copy is
''' moved to the original name. Any failure is shown as an error. The Finally disposes the Referensi
''' object on every path, including the early return.
''' </summary>
Public Class Compact

    Private Sub Compact_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = ACCESS_FILE_PATH
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rf As New DataAccess.Referensi(ACCESS_FILE_PATH)
        Try
            If ACCESS_FILE_PATH = "" OrElse Not IO.File.Exists(ACCESS_FILE_PATH) Then
                ShowWarning("Database belum dipilih !")
                Return
            End If

            ' The compacted copy is written next to the database under a new random name, then
            ' put in place of the old file.
            Dim fileBaru As String = IO.Path.Combine(IO.Path.GetDirectoryName(ACCESS_FILE_PATH), GenerateRandomString() & ".accdb")
            rf.CompactDatabaseEspt(ACCESS_FILE_PATH, fileBaru)

            IO.File.Delete(ACCESS_FILE_PATH)
            IO.File.Move(fileBaru, ACCESS_FILE_PATH)

            ShowInfo("Compact database selesai.")
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ShowError(ex)
        Finally
            rf.Dispose()
        End Try
    End Sub

End Class
