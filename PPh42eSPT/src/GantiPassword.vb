''' <summary>
''' Password change form for the signed-in user named in NAMA_PENGGUNA. The button opens a Users
''' connection and then checks, in order, that the old password passes LoginValid, that the new
''' password is not empty, and that the repeated entry matches it. The first check that fails warns,
''' focuses its box and returns. EditPassword runs only after all checks pass. The Finally closes
''' and disposes the connection on every path, early returns included.
''' </summary>
Public Class GantiPassword

    Private Sub GantiPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim usr As New DataAccess.Users(ACCESS_FILE_PATH)
        Try
            usr.Open()

            If Not usr.LoginValid(NAMA_PENGGUNA, TextBox1.Text) Then
                ShowWarning("Password lama salah !")
                TextBox1.SelectAll()
                TextBox1.Focus()
                Return
            End If

            If TextBox2.Text = "" Then
                ShowWarning("Password baru tidak boleh kosong !")
                TextBox2.Focus()
                Return
            End If

            If TextBox2.Text <> TextBox3.Text Then
                ShowWarning("Ulangi password baru tidak sama !")
                TextBox3.SelectAll()
                TextBox3.Focus()
                Return
            End If

            usr.EditPassword(NAMA_PENGGUNA, TextBox2.Text)

            ShowInfo("Password berhasil diubah.")
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ShowError(ex)
        Finally
            usr.Close()
            usr.Dispose()
        End Try
    End Sub

End Class
