''' <summary>
''' Loads the taxpayer profile into the form when it opens. On save, it validates the NPWP fields
''' and the name, copies the trimmed text back into the same DataProfile object, and either edits or
''' inserts that profile depending on whether one already exists. Button1_Click writes into the
''' object that Load fetched, so Load must have run first. After a successful save, the profile is
''' published to PROFILE_WP and the main window's status labels, and the form closes with OK. Each
''' handler opens its own DataAccess connection and closes and disposes it in Finally.
''' </summary>
Public Class Profile

    ''' <summary>
    ''' Set in Load and reused on save, so any field of it that the form does not assign keeps the
    ''' value read from the database.
    ''' </summary>
    Private DataProfile As DataTemplate.ProfileWajibPajak

    Private Sub Profile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dao As New DataAccess.ProfileWajibPajak(ACCESS_FILE_PATH)
        Try
            dao.Open()

            ' With no profile GetProfile gives empty values, so the form starts blank.
            DataProfile = dao.GetProfile()

            TbNpwp.Text = DataProfile.Npwp
            TbNama.Text = DataProfile.Nama
            TbAlamat.Text = DataProfile.Alamat
            TbKota.Text = DataProfile.Kota
            TbKodePos.Text = DataProfile.KodePos
            TbTelp.Text = DataProfile.Telp
            TbFax.Text = DataProfile.Fax
            TbEmail.Text = DataProfile.Email
            TbNpwpSpt.Text = DataProfile.NpwpSpt
            TbNamaSpt.Text = DataProfile.NamaSpt
            TbNpwpKuasa.Text = DataProfile.NpwpKuasa
            TbNamaKuasa.Text = DataProfile.NamaKuasa
            TbNpwpBp.Text = DataProfile.NpwpBp
            TbNamaBp.Text = DataProfile.NamaBp
            TbJabatanBp.Text = DataProfile.JabatanBp
            TbNamaKpp.Text = DataProfile.NamaKpp

            ' EditProfile finds the row by its NPWP, so the NPWP cannot change once saved.
            TbNpwp.Enabled = Not dao.IsProfileExist
        Catch ex As Exception
            ShowError(ex)
        Finally
            dao.Close()
            dao.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' An optional field passes when nothing is left after RemoveFormatNpwp and Trim. A required
    ''' field is always checked.
    ''' </summary>
    Private Function NpwpValid(ByVal tb As MaskedTextBox, ByVal wajib As Boolean) As Boolean
        If Not wajib AndAlso RemoveFormatNpwp(tb.Text).Trim = "" Then Return True

        ' The check runs on Npwp9 of the text. On failure the whole text is selected and focused
        ' so the user can retype it.
        If Not IsNPWPValid(Npwp9(tb.Text)) Then
            ShowWarning("NPWP tidak valid !")
            tb.SelectAll()
            tb.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Checks run in this order: main NPWP (required), name, then the three optional NPWPs. The
    ''' first failure warns, focuses its field and stops, so at most one warning shows per click.
    ''' </summary>
    Private Function ValidasiInput() As Boolean
        If Not NpwpValid(TbNpwp, True) Then Return False

        If TbNama.Text.Trim = "" Then
            ShowWarning("Nama Wajib Pajak tidak boleh kosong !")
            TbNama.Focus()
            Return False
        End If

        If Not NpwpValid(TbNpwpSpt, False) Then Return False
        If Not NpwpValid(TbNpwpKuasa, False) Then Return False
        If Not NpwpValid(TbNpwpBp, False) Then Return False

        Return True
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dao As New DataAccess.ProfileWajibPajak(ACCESS_FILE_PATH)
        Try
            ' Returning here still runs Finally, so Close and Dispose are called on a dao that was
            ' never opened.
            If Not ValidasiInput() Then Return

            ' NPWPs are stored without mask formatting. FormatNpwp adds it back only for the
            ' status label below.
            DataProfile.Npwp = RemoveFormatNpwp(TbNpwp.Text).Trim
            DataProfile.Nama = TbNama.Text.Trim
            DataProfile.Alamat = TbAlamat.Text.Trim
            DataProfile.Kota = TbKota.Text.Trim
            DataProfile.KodePos = TbKodePos.Text.Trim
            DataProfile.Telp = TbTelp.Text.Trim
            DataProfile.Fax = TbFax.Text.Trim
            DataProfile.Email = TbEmail.Text.Trim
            DataProfile.NpwpSpt = RemoveFormatNpwp(TbNpwpSpt.Text).Trim
            DataProfile.NamaSpt = TbNamaSpt.Text.Trim
            DataProfile.NpwpKuasa = RemoveFormatNpwp(TbNpwpKuasa.Text).Trim
            DataProfile.NamaKuasa = TbNamaKuasa.Text.Trim
            DataProfile.NpwpBp = RemoveFormatNpwp(TbNpwpBp.Text).Trim
            DataProfile.NamaBp = TbNamaBp.Text.Trim
            DataProfile.JabatanBp = TbJabatanBp.Text.Trim
            DataProfile.NamaKpp = TbNamaKpp.Text.Trim

            dao.Open()
            ' Existence is checked just before writing, after validation has passed.
            If dao.IsProfileExist Then
                dao.EditProfile(DataProfile)
            Else
                dao.InsertProfile(DataProfile)
            End If

            ' PROFILE_WP and the status labels change only after the write returned without an
            ' exception. A failed save leaves them and the open form as they were.
            PROFILE_WP = DataProfile
            Main.ToolStripStatusLabel2.Text = PROFILE_WP.Nama
            Main.ToolStripStatusLabel3.Text = FormatNpwp(PROFILE_WP.Npwp)

            ShowInfo("Data berhasil disimpan.")
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ShowError(ex)
        Finally
            dao.Close()
            dao.Dispose()
        End Try
    End Sub

    Private Sub TbKodePos_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TbKodePos.KeyPress
        Call NumberOnly(e, False, False)
    End Sub

End Class
