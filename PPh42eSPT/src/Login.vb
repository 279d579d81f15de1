''' <summary>
''' Sign-in form. The button requires a non-blank user name and a non-empty password, and opens the
''' Users connection only after both checks pass. It then asks LoginValid about the trimmed name. On
''' success the trimmed name goes into NAMA_PENGGUNA, which GantiPassword later checks against, and
''' the dialog returns OK. On failure the password box is selected for retyping. The Finally closes
''' and disposes the connection.
''' </summary>
Public Class Login

    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox2.Text = ""
        TextBox1.SelectAll()
        TextBox1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim usr As New DataAccess.Users(ACCESS_FILE_PATH)
        Try
            If TextBox1.Text.Trim = "" Then
                ShowWarning("Nama pengguna tidak boleh kosong !")
                TextBox1.Focus()
                Return
            End If

            If TextBox2.Text = "" Then
                ShowWarning("Password tidak boleh kosong !")
                TextBox2.Focus()
                Return
            End If

            usr.Open()
            If usr.LoginValid(TextBox1.Text.Trim, TextBox2.Text) Then
                NAMA_PENGGUNA = TextBox1.Text.Trim
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                ShowWarning("Nama pengguna atau password salah !")
                TextBox2.SelectAll()
                TextBox2.Focus()
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            usr.Close()
            usr.Dispose()
        End Try
    End Sub

End Class
