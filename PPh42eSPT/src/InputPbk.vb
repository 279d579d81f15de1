''' <summary>
''' Dialog that adds or edits one overpayment transfer for the current return. ShowDialog sets
''' EditMode and DataPbk before the form loads, and Load fills or clears the three boxes from them.
''' Button1 runs ValidasiInput and then SimpanData. SimpanData copies the boxes into DataPbk and
''' then either edits the row or, for a new entry, ties it to SESSION_SPT.Id and saves it. Save
''' errors reach Button1_Click, which shows them and leaves the dialog open.
''' </summary>
Public Class InputPbk

    Private EditMode As Boolean
    Private DataPbk As DataTemplate.Pbk

    ''' <summary>
    ''' When isEdit is True, pbk must be supplied: Load shows it and SimpanData saves over it.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal pbk As DataTemplate.Pbk = Nothing) As DialogResult
        Me.EditMode = isEdit
        Me.DataPbk = pbk
        Return MyBase.ShowDialog()
    End Function

    Private Sub InputPbk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If Me.EditMode Then
                ' With EditMode set and no pbk supplied, this line throws, and the Catch shows the
                ' error.
                Me.TextBox1.Text = Me.DataPbk.TanggalPbk
                Me.TextBox2.Text = Me.DataPbk.NomorPbk
                Me.TextBox3.Text = FormatRupiah(Me.DataPbk.JumlahPbk, False)
            Else
                Me.TextBox1.Text = ""
                Me.TextBox2.Text = ""
                Me.TextBox3.Text = ""
            End If

            Me.TextBox1.SelectAll()
            Me.TextBox1.Focus()
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub SimpanData()
        Dim dao As New DataAccess.Pemindahbukuan(ACCESS_FILE_PATH)
        Try
            dao.Open()

            If Me.DataPbk Is Nothing Then
                ' Only a new entry creates its own object. In edit mode the caller's Pbk is
                ' changed in place, so the caller sees the new values even if the save fails.
                Me.DataPbk = New DataTemplate.Pbk()
            End If

            Me.DataPbk.TanggalPbk = Me.TextBox1.Text
            Me.DataPbk.NomorPbk = Me.TextBox2.Text.Trim.ToUpper
            Me.DataPbk.JumlahPbk = FormatPlainNumber(Me.TextBox3.Text, False)

            If Me.EditMode Then
                dao.EditPbk(Me.DataPbk)
            Else
                ' IdSpt is set only on insert. An edit keeps the return the transfer already
                ' belongs to.
                Me.DataPbk.IdSpt = SESSION_SPT.Id
                dao.SimpanPbk(Me.DataPbk)
            End If

        Finally
            ' There is no Catch here: the connection is closed and disposed, then the exception
            ' goes on to Button1_Click.
            dao.Close()
            dao.Dispose()
        End Try
    End Sub

    Private Function ValidasiInput() As Boolean

        '-- Check Session
        If SESSION_SPT Is Nothing Then
            ShowWarning("Session Anda sudah habis. Silahkan pilih SPT lagi !")
            Return False
        End If

        ' An empty "00/00/0000" mask trims to "/  /".
        If Me.TextBox1.Text.Trim = "/  /" Then
            ShowWarning("Tanggal tidak boleh kosong !")

            Me.TextBox1.SelectAll()
            Me.TextBox1.Focus()

            Return False
        End If

        ' A date shorter than the ten characters of dd/MM/yyyy is rejected before it is split on
        ' "/" and its parts are checked.
        If Me.TextBox1.Text.Length < 10 OrElse Not ValidasiTanggal(Me.TextBox1.Text.Split("/")) Then
            ShowWarning("Tanggal tidak valid !")

            Me.TextBox1.SelectAll()
            Me.TextBox1.Focus()

            Return False
        End If

        '-- Nomor PBK
        If Me.TextBox2.Text.Trim = "" Then
            ShowWarning("Nomor PBK tidak boleh kosong !")

            Me.TextBox2.SelectAll()
            Me.TextBox2.Focus()

            Return False
        End If

        '-- Jumlah PBK
        If Me.TextBox3.Text.Trim = "" OrElse FormatPlainNumber(Me.TextBox3.Text, False) = 0 Then
            ShowWarning("Jumlah PBK tidak boleh kosong atau 0 !")

            Me.TextBox3.SelectAll()
            Me.TextBox3.Focus()

            Return False
        End If

        Return True
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If Me.ValidasiInput() Then
                Me.SimpanData()

                ShowInfo("Data berhasil disimpan.")
                ' Setting DialogResult on a modal form closes it and returns OK to the caller.
                DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Call NumberOnly(e, False, False)
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        Call NumberOnly(e, False, False)
    End Sub

    Private Sub TextBox3_Leave(sender As Object, e As EventArgs) Handles TextBox3.Leave
        ' sender is typed Object, so Text is reached late-bound. This reformats the amount each
        ' time the box loses focus.
        sender.Text = FormatRupiah(sender.Text, False)
    End Sub

End Class
