' Reformats and recalculates the amount rows of the form as the user leaves each box, and saves
' the whole form when Button1 is clicked. On leaving an amount box, its text is reformatted with
' Utility.FormatRupiah and that row's three boxes are passed to HitungPPh; in the last three rows,
' leaving the first box also calls HitungBrutoTotal and leaving the third calls HitungPPhTotal.
' Saving runs ValidasiInput first, and only if it passes does InputInduk copy every field into the
' form's _TplIdk record and write it through IndukSpt. Changing A87 flips A77, and both handlers
' fill the signer name and NPWP from Utility.PROFILE_WP.
Imports DataAccess.PPh42

Namespace PPh42
Partial Public Class FormulirI1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Boxes A31 to A57 come in triples (A31/A32/A33 and so on); leaving the middle box reformats
    ''' it and recalculates the row, and every HitungPPh call passes the three boxes in first,
    ''' middle, third order.
    ''' </summary>
    Private Sub A32_Leave(sender As Object, e As System.EventArgs) Handles A32.Leave
        ' The text is reformatted before HitungPPh runs, so the calculation reads the normalized
        ' value; sender is typed Object, so this Text access is late-bound and compiles only with
        ' Option Strict Off.
        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungPPh(A31, sender, A33)
    End Sub

    Private Sub A35_Leave(sender As Object, e As System.EventArgs) Handles A35.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungPPh(A34, sender, A36)
    End Sub

    Private Sub A38_Leave(sender As Object, e As System.EventArgs) Handles A38.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungPPh(A37, sender, A39)
    End Sub

    Private Sub A41_Leave(sender As Object, e As System.EventArgs) Handles A41.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungPPh(A40, sender, A42)
    End Sub

    Private Sub A44_Leave(sender As Object, e As System.EventArgs) Handles A44.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungPPh(A43, sender, A45)
    End Sub

    Private Sub A47_Leave(sender As Object, e As System.EventArgs) Handles A47.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungPPh(A46, sender, A48)
    End Sub

    Private Sub A50_Leave(sender As Object, e As System.EventArgs) Handles A50.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungPPh(A49, sender, A51)
    End Sub

    Private Sub A53_Leave(sender As Object, e As System.EventArgs) Handles A53.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungPPh(A52, sender, A54)
    End Sub

    Private Sub A56_Leave(sender As Object, e As System.EventArgs) Handles A56.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungPPh(A55, sender, A57)
    End Sub

    ''' <summary>
    ''' The last three rows (A59-A61, A63-A65, A67-A69) have a handler for each box; leaving the
    ''' first box recalculates the row and then calls HitungBrutoTotal.
    ''' </summary>
    Private Sub A59_Leave(sender As Object, e As System.EventArgs) Handles A59.Leave
        ' The second argument is False here, as for the first and third box of every row, while
        ' the middle boxes use True; InputInduk keeps the same split when converting back with
        ' FormatPlainNumber.
        sender.Text = Utility.FormatRupiah(sender.Text, False)
        HitungPPh(sender, A60, A61)
        ' The row is recalculated before the bruto total, so the total runs after this row's
        ' values are updated.
        HitungBrutoTotal()
    End Sub

    ''' <summary>
    ''' Leaving the middle box recalculates the row but calls neither total method directly.
    ''' </summary>
    Private Sub A60_Leave(sender As Object, e As System.EventArgs) Handles A60.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungPPh(A59, sender, A61)
    End Sub

    ''' <summary>
    ''' Leaving the third box only calls HitungPPhTotal; the row itself is not recalculated here.
    ''' </summary>
    Private Sub A61_Leave(sender As Object, e As System.EventArgs) Handles A61.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, False)
        HitungPPhTotal()
    End Sub

    ''' <summary>
    ''' Same three handlers as the A59 row, for A63, A64 and A65.
    ''' </summary>
    Private Sub A63_Leave(sender As Object, e As System.EventArgs) Handles A63.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, False)
        HitungPPh(sender, A64, A65)
        HitungBrutoTotal()
    End Sub

    Private Sub A64_Leave(sender As Object, e As System.EventArgs) Handles A64.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungPPh(A63, sender, A65)
    End Sub

    Private Sub A65_Leave(sender As Object, e As System.EventArgs) Handles A65.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, False)
        HitungPPhTotal()
    End Sub

    ''' <summary>
    ''' Same three handlers as the A59 row, for A67, A68 and A69.
    ''' </summary>
    Private Sub A67_Leave(sender As Object, e As System.EventArgs) Handles A67.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, False)
        HitungPPh(sender, A68, A69)
        HitungBrutoTotal()
    End Sub

    Private Sub A68_Leave(sender As Object, e As System.EventArgs) Handles A68.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungPPh(A67, sender, A69)
    End Sub

    Private Sub A69_Leave(sender As Object, e As System.EventArgs) Handles A69.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, False)
        HitungPPhTotal()
    End Sub

    'Simpan Form
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Any exception from validation or saving, including one raised inside InputInduk after
        ' its Finally block has closed the connection, is caught here and shown with
        ' Utility.ShowError.
        Try
            If ValidasiInput() = True Then
                ' Nothing is written unless every check in ValidasiInput passes.
                InputInduk()
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    'Validasi Sebelum Input
    Private Function ValidasiInput() As Boolean
        ' The session check comes first because the date check further down reads MasaPjk and
        ' ThnPjk from Utility.SESSION_SPT and would fail on Nothing.
        If Utility.SESSION_SPT Is Nothing Then
            Utility.ShowWarning("Session Anda sudah habis. Silahkan pilih SPT lagi !")
            Return False
        End If

        ' Checks run in a fixed order and stop at the first failure, so one warning is shown per
        ' save attempt; a name of only spaces counts as empty because of Trim.
        If A89.Text.Trim() = "" Then
            ' The fifth tab (index 4) holds the signer fields, so the user is taken to the field that failed.
            TabControl1.SelectedIndex = 4
            A89.SelectAll()
            A89.Focus()
            Utility.ShowWarning("Nama Penandatangan SPT wajib diisi !")
            Return False
        End If

        ' The NPWP is checked as typed, formatting included; it is stripped to plain form only
        ' later, in InputInduk, by RemoveFormatNpwp.
        If Not Utility.IsNPWPValid(A90.Text, "", "") Then
            TabControl1.SelectedIndex = 4
            A90.SelectAll()
            A90.Focus()
            Utility.ShowWarning("NPWP Penandatangan SPT tidak valid !")
            Return False
        End If

        ' A date box with no digits trims to "/  /", its separators alone, so that text is treated
        ' as an empty date.
        If A91.Text.Trim() = "/  /" Then
            TabControl1.SelectedIndex = 4
            Utility.ShowWarning("Tanggal tidak boleh kosong !")
            A91.SelectAll()
            A91.Focus()
            Return False
        ElseIf A91.Text.Length < 10 Then
            Utility.ShowWarning("Tanggal wajib diisi !")
            A91.SelectAll()
            A91.Focus()
            Return False
        Else
            ' Splitting on "/" gives one string per part between the slashes, and both date checks
            ' receive that array unchanged.
            Dim tanggal As String() = A91.Text.Split("/"c)
            If Not Utility.ValidasiTanggal(tanggal) Then
                Utility.ShowWarning("Tanggal SPT tidak valid !")
                A91.SelectAll()
                A91.Focus()
                Return False
            End If
            ' The second check compares the date with the selected SPT's MasaPjk and ThnPjk from
            ' the session; both failures show the same message.
            If Not Utility.ValidasiTanggalSpt(tanggal, Utility.SESSION_SPT.MasaPjk, Utility.SESSION_SPT.ThnPjk) Then
                Utility.ShowWarning("Tanggal SPT tidak valid !")
                A91.SelectAll()
                A91.Focus()
                Return False
            End If
        End If

        Return True
    End Function

    'Proses Input Induk
    Private Sub InputInduk()
        ' IndukSpt is opened on Utility.ACCESS_FILE_PATH, and the Finally block closes and
        ' disposes it on every path, including when a conversion or EditInduk throws; the
        ' exception then reaches Button1_Click.
        Dim IndukAccess As New IndukSpt(Utility.ACCESS_FILE_PATH)
        Try
            IndukAccess.Open()

            'data insert
            _TplIdk.KodeId = 0 'autonumber
            _TplIdk.NomorId = "0"
            ' Free text goes through AddQuoteOnSql before it is placed in the record.
            _TplIdk.Alamat = Utility.AddQuoteOnSql(AAlamat.Text.Trim)
            ' Amounts follow the same True/False pattern as the Leave handlers: False for the
            ' first and third box of each triple, True for the middle one, so each value is read
            ' back the way it was formatted.
            _TplIdk.A1 = Utility.FormatPlainNumber(A1.Text, False)
            _TplIdk.A2 = Utility.FormatPlainNumber(A2.Text, True)
            _TplIdk.A3 = Utility.FormatPlainNumber(A3.Text, False)
            _TplIdk.A4 = Utility.FormatPlainNumber(A4.Text, False)
            _TplIdk.A5 = Utility.FormatPlainNumber(A5.Text, True)
            _TplIdk.A6 = Utility.FormatPlainNumber(A6.Text, False)
            _TplIdk.A7 = Utility.FormatPlainNumber(A7.Text, False)
            _TplIdk.A8 = Utility.FormatPlainNumber(A8.Text, True)
            _TplIdk.A9 = Utility.FormatPlainNumber(A9.Text, False)
            _TplIdk.A10 = Utility.FormatPlainNumber(A10.Text, False)
            _TplIdk.A11 = Utility.FormatPlainNumber(A11.Text, True)
            _TplIdk.A12 = Utility.FormatPlainNumber(A12.Text, False)
            _TplIdk.A13 = Utility.FormatPlainNumber(A13.Text, False)
            _TplIdk.A14 = Utility.FormatPlainNumber(A14.Text, True)
            _TplIdk.A15 = Utility.FormatPlainNumber(A15.Text, False)
            _TplIdk.A16 = Utility.FormatPlainNumber(A16.Text, False)
            _TplIdk.A17 = Utility.FormatPlainNumber(A17.Text, True)
            _TplIdk.A18 = Utility.FormatPlainNumber(A18.Text, False)
            _TplIdk.A19 = Utility.FormatPlainNumber(A19.Text, False)
            _TplIdk.A20 = Utility.FormatPlainNumber(A20.Text, True)
            _TplIdk.A21 = Utility.FormatPlainNumber(A21.Text, False)
            _TplIdk.A22 = Utility.FormatPlainNumber(A22.Text, False)
            _TplIdk.A23 = Utility.FormatPlainNumber(A23.Text, True)
            _TplIdk.A24 = Utility.FormatPlainNumber(A24.Text, False)
            _TplIdk.A25 = Utility.FormatPlainNumber(A25.Text, False)
            _TplIdk.A26 = Utility.FormatPlainNumber(A26.Text, True)
            _TplIdk.A27 = Utility.FormatPlainNumber(A27.Text, False)
            _TplIdk.A28 = Utility.FormatPlainNumber(A28.Text, False)
            _TplIdk.A29 = Utility.FormatPlainNumber(A29.Text, True)
            _TplIdk.A30 = Utility.FormatPlainNumber(A30.Text, False)
            _TplIdk.A31 = Utility.FormatPlainNumber(A31.Text, False)
            _TplIdk.A32 = Utility.FormatPlainNumber(A32.Text, True)
            _TplIdk.A33 = Utility.FormatPlainNumber(A33.Text, False)
            _TplIdk.A34 = Utility.FormatPlainNumber(A34.Text, False)
            _TplIdk.A35 = Utility.FormatPlainNumber(A35.Text, True)
            _TplIdk.A36 = Utility.FormatPlainNumber(A36.Text, False)
            _TplIdk.A37 = Utility.FormatPlainNumber(A37.Text, False)
            _TplIdk.A38 = Utility.FormatPlainNumber(A38.Text, True)
            _TplIdk.A39 = Utility.FormatPlainNumber(A39.Text, False)
            _TplIdk.A40 = Utility.FormatPlainNumber(A40.Text, False)
            _TplIdk.A41 = Utility.FormatPlainNumber(A41.Text, True)
            _TplIdk.A42 = Utility.FormatPlainNumber(A42.Text, False)
            _TplIdk.A43 = Utility.FormatPlainNumber(A43.Text, False)
            _TplIdk.A44 = Utility.FormatPlainNumber(A44.Text, True)
            _TplIdk.A45 = Utility.FormatPlainNumber(A45.Text, False)
            _TplIdk.A46 = Utility.FormatPlainNumber(A46.Text, False)
            _TplIdk.A47 = Utility.FormatPlainNumber(A47.Text, True)
            _TplIdk.A48 = Utility.FormatPlainNumber(A48.Text, False)
            _TplIdk.A49 = Utility.FormatPlainNumber(A49.Text, False)
            _TplIdk.A50 = Utility.FormatPlainNumber(A50.Text, True)
            _TplIdk.A51 = Utility.FormatPlainNumber(A51.Text, False)
            _TplIdk.A52 = Utility.FormatPlainNumber(A52.Text, False)
            _TplIdk.A53 = Utility.FormatPlainNumber(A53.Text, True)
            _TplIdk.A54 = Utility.FormatPlainNumber(A54.Text, False)
            _TplIdk.A55 = Utility.FormatPlainNumber(A55.Text, False)
            _TplIdk.A56 = Utility.FormatPlainNumber(A56.Text, True)
            _TplIdk.A57 = Utility.FormatPlainNumber(A57.Text, False)
            ' A58, A62 and A66 hold text rather than amounts, so they are trimmed, upper-cased and
            ' escaped instead of converted.
            _TplIdk.A58 = Utility.AddQuoteOnSql(A58.Text.Trim.ToUpper)
            _TplIdk.A59 = Utility.FormatPlainNumber(A59.Text, False)
            _TplIdk.A60 = Utility.FormatPlainNumber(A60.Text, True)
            _TplIdk.A61 = Utility.FormatPlainNumber(A61.Text, False)
            _TplIdk.A62 = Utility.AddQuoteOnSql(A62.Text.Trim.ToUpper)
            _TplIdk.A63 = Utility.FormatPlainNumber(A63.Text, False)
            _TplIdk.A64 = Utility.FormatPlainNumber(A64.Text, True)
            _TplIdk.A65 = Utility.FormatPlainNumber(A65.Text, False)
            _TplIdk.A66 = Utility.AddQuoteOnSql(A66.Text.Trim.ToUpper)
            _TplIdk.A67 = Utility.FormatPlainNumber(A67.Text, False)
            _TplIdk.A68 = Utility.FormatPlainNumber(A68.Text, True)
            _TplIdk.A69 = Utility.FormatPlainNumber(A69.Text, False)
            ' A70 and A71 sit outside the triples and are both converted with False.
            _TplIdk.A70 = Utility.FormatPlainNumber(A70.Text, False)
            _TplIdk.A71 = Utility.FormatPlainNumber(A71.Text, False)
            ' Check boxes are stored as 1 when checked and 0 otherwise; every one except A75 is
            ' cast to Byte.
            _TplIdk.A72 = CByte(If(A72.Checked = True, 1, 0))
            ' A73, A76 and A91 are copied as typed, with no trimming or escaping.
            _TplIdk.A73 = A73.Text
            _TplIdk.A74 = CByte(If(A74.Checked = True, 1, 0))
            _TplIdk.A75 = If(A75.Checked = True, 1, 0)
            _TplIdk.A76 = A76.Text
            _TplIdk.A77 = CByte(If(A77.Checked = True, 1, 0))
            _TplIdk.A87 = CByte(If(A87.Checked = True, 1, 0))
            _TplIdk.A88 = CByte(If(A88.Checked = True, 1, 0))
            _TplIdk.A89 = Utility.AddQuoteOnSql(A89.Text.Trim.ToUpper)
            ' The signer NPWP is upper-cased and stripped with RemoveFormatNpwp, while the signer
            ' name above is escaped with AddQuoteOnSql.
            _TplIdk.A90 = Utility.RemoveFormatNpwp(A90.Text.Trim.ToUpper)
            _TplIdk.A91 = A91.Text

            ' The success message appears only when EditInduk returns a positive number; a result
            ' of 0 ends the save with no message at all.
            Dim EditRet As Integer = IndukAccess.EditInduk(_TplIdk)
            If EditRet > 0 Then
                Utility.ShowInfo("Data Berhasil Disimpan.")
            End If
        Finally
            IndukAccess.Close()
            IndukAccess.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking A87 sets A77 to True, which raises this handler, so this branch refills name and
    ''' NPWP from NamaKuasa and NpwpKuasa and moves focus to A88.
    ''' </summary>
    Private Sub A77_CheckedChanged(sender As Object, e As EventArgs) Handles A77.CheckedChanged
        If sender.Checked Then
            A88.Focus()
            A89.Text = Utility.PROFILE_WP.NamaKuasa
            A90.Text = Utility.PROFILE_WP.NpwpKuasa
        Else
            A87.Focus()
            A89.Text = Utility.PROFILE_WP.NamaSpt
            A90.Text = Utility.PROFILE_WP.NpwpSpt
        End If
    End Sub

    ''' <summary>
    ''' Each branch writes the signer fields and then flips A77, whose handler writes the same
    ''' profile values; WinForms raises CheckedChanged only on an actual change, and A77's handler
    ''' never touches A87, so the two handlers do not loop.
    ''' </summary>
    Private Sub A87_CheckedChanged(sender As Object, e As EventArgs) Handles A87.CheckedChanged
        If sender.Checked Then
            A89.Text = Utility.PROFILE_WP.NamaSpt
            A90.Text = Utility.PROFILE_WP.NpwpSpt
            ' Setting A77 to False fires A77_CheckedChanged only if A77 was checked, and that
            ' handler then moves focus to A87.
            A77.Checked = False
        Else
            A89.Text = Utility.PROFILE_WP.NamaKuasa
            A90.Text = Utility.PROFILE_WP.NpwpKuasa
            A77.Checked = True
        End If
    End Sub

End Class
End Namespace
