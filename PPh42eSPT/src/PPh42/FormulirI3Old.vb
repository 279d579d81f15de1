' Loads one attachment record for the session's tax return and shows its four deposit detail rows
' as four groups of three amount boxes, then writes edits back to the attachment and to the
' return's main record. Load fills the boxes and keeps the loaded record in TplLamp3. The save
' button later reuses that record, so a save needs a successful load first. While the user types,
' leaving a base-amount box recalculates that row's tax from TARIF42.BungaDeposito. On save, the
' form totals the detail rows and rebuilds the main record's grand totals before writing both
' records.
Imports DataTemplate
Imports DataAccess


Namespace PPh42
Public Class FormulirI3Old

    ''' <summary>
    ''' Form code passed with the session return id to pick which attachment record to load.
    ''' </summary>
    Private Property KodeFormulir As Integer = 18
    ''' <summary>
    ''' Filled by LoadLampiran3 and changed in place by InputLampiran, which writes it back whole.
    ''' Any detail row not matched by id keeps its loaded values.
    ''' </summary>
    Private Property TplLamp3 As DataTemplate.PPh42.LampiranSpt
    ''' <summary>
    ''' The boxes are loaded before the read-only check. Any failure in either step goes to
    ''' ShowError instead of closing the form.
    ''' </summary>
    Private Sub FormulirI3Old_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadLampiran3()

            CekReadOnly()
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' When the session return has a correction, Button1 is disabled, so the form cannot save.
    ''' Otherwise it stays enabled.
    ''' </summary>
    Private Sub CekReadOnly()
        If SESSION_SPT.PunyaPembetulan Then
            Button1.Enabled = False
        Else
            Button1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Each detail row is routed by IdJenisPenghasilan: 29 fills A1–A3, 30 fills A4–A6, 31 fills
    ''' A7–A9 and 32 fills A10–A12. Each group shows the customer count, then the tax base, then the
    ''' tax. Rows with other ids are skipped, and boxes with no matching row keep their designer
    ''' text. If two rows share an id, the later one overwrites the earlier.
    ''' </summary>
    Private Sub LoadLampiran3()
        Dim a As New DataAccess.PPh42.LampiranSpt(ACCESS_FILE_PATH)
        Try
            a.Open()

            TplLamp3 = a.GetLampiranSpt(SESSION_SPT.Id, KodeFormulir)

            For Each dtl As DataTemplate.PPh42.LampiranSptDepositoDtl In TplLamp3.DtlDeposito
                If CDbl(dtl.IdJenisPenghasilan) = 29 Then
                    A1.Text = FormatRupiah(dtl.JumlahNasabah, False)
                    A2.Text = FormatRupiah(dtl.NilaiObjekPajak, False)
                    A3.Text = FormatRupiah(dtl.Pph, False)
                ElseIf CDbl(dtl.IdJenisPenghasilan) = 30 Then
                    A4.Text = FormatRupiah(dtl.JumlahNasabah, False)
                    A5.Text = FormatRupiah(dtl.NilaiObjekPajak, False)
                    A6.Text = FormatRupiah(dtl.Pph, False)
                ElseIf CDbl(dtl.IdJenisPenghasilan) = 31 Then
                    A7.Text = FormatRupiah(dtl.JumlahNasabah, False)
                    A8.Text = FormatRupiah(dtl.NilaiObjekPajak, False)
                    A9.Text = FormatRupiah(dtl.Pph, False)
                ElseIf CDbl(dtl.IdJenisPenghasilan) = 32 Then
                    A10.Text = FormatRupiah(dtl.JumlahNasabah, False)
                    A11.Text = FormatRupiah(dtl.NilaiObjekPajak, False)
                    A12.Text = FormatRupiah(dtl.Pph, False)
                End If
            Next

        Finally
            ' The connection is closed and disposed in Finally, so it is released even when the
            ' query or the formatting throws.
            a.Close()
            a.Dispose()
        End Try
    End Sub

#Region "-- Handler TextBox --"

    ''' <summary>
    ''' All twelve boxes share this pattern. NumberOnly filters the key, and Enter is turned into a
    ''' Tab so focus moves to the next box. Setting Handled stops the Enter itself from reaching the
    ''' box.
    ''' </summary>
    Private Sub A1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A1.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Reformats on exit, so the text always carries rupiah formatting. InputLampiran strips it
    ''' back with FormatPlainNumber.
    ''' </summary>
    Private Sub A1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A1.Leave
        sender.Text = FormatRupiah(sender.Text, False)
    End Sub
    Private Sub A2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A2.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Leaving a base box recomputes the tax box of the same group as base × TARIF42.BungaDeposito
    ''' / 100. For example, with a rate of 20, a base of 1000000 gives 200000. If the text cannot be
    ''' parsed, the exception is swallowed and A3 keeps its previous text.
    ''' </summary>
    Private Sub A2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A2.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Try
            A3.Text = FormatRupiah(CDbl(FormatPlainNumber(A2.Text, False)) * TARIF42.BungaDeposito / 100, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub A3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A3.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The tax box can still be edited by hand after the automatic calculation. Only formatting is
    ''' applied here, so a manual value survives until A2 is left again.
    ''' </summary>
    Private Sub A3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A3.Leave
        sender.Text = FormatRupiah(sender.Text, False)
    End Sub

    Private Sub A4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A4.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub A4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A4.Leave
        sender.Text = FormatRupiah(sender.Text, False)
    End Sub
    Private Sub A5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A5.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same calculation as A2_Leave, for the second group: the A5 base sets the A6 tax.
    ''' </summary>
    Private Sub A5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A5.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Try
            A6.Text = FormatRupiah(CDbl(FormatPlainNumber(A5.Text, False)) * TARIF42.BungaDeposito / 100, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub A6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A6.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub A6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A6.Leave
        sender.Text = FormatRupiah(sender.Text, False)
    End Sub
    Private Sub A7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A7.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub A7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A7.Leave
        sender.Text = FormatRupiah(sender.Text, False)
    End Sub
    Private Sub A8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A8.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same calculation, for the third group: the A8 base sets the A9 tax.
    ''' </summary>
    Private Sub A8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A8.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Try
            A9.Text = FormatRupiah(CDbl(FormatPlainNumber(A8.Text, False)) * TARIF42.BungaDeposito / 100, False)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub A9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A9.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub A9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A9.Leave
        sender.Text = FormatRupiah(sender.Text, False)
    End Sub
    Private Sub A10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A10.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub A10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A10.Leave
        sender.Text = FormatRupiah(sender.Text, False)
    End Sub
    Private Sub A11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A11.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same calculation, for the fourth group: the A11 base sets the A12 tax.
    ''' </summary>
    Private Sub A11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A11.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Try
            A12.Text = FormatRupiah(CDbl(FormatPlainNumber(A11.Text, False)) * TARIF42.BungaDeposito / 100, False)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub A12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A12.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub A12_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A12.Leave
        sender.Text = FormatRupiah(sender.Text, False)
    End Sub

#End Region

#Region "-- Handler Button --"
    ''' <summary>
    ''' Saving runs only after validation passes. Errors from the save, including the main-record
    ''' update failure raised in InputLampiran, are shown through ShowError.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ValidasiInput() Then
                InputLampiran()
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The only check is that the session return still exists. If it does not, a warning is shown
    ''' and nothing is saved.
    ''' </summary>
    Private Function ValidasiInput() As Boolean
        If SESSION_SPT Is Nothing Then : ShowWarning("Session Anda sudah habis. Silahkan pilih SPT lagi !") : Return False : End If

        Return True
    End Function

    ''' <summary>
    ''' Uses TplLamp3 from the load, so saving without a prior load fails on a null reference.
    ''' </summary>
    Private Sub InputLampiran()
        Dim a As New DataAccess.PPh42.LampiranSpt(ACCESS_FILE_PATH)
        Dim b As New DataAccess.PPh42.IndukSpt(ACCESS_FILE_PATH)
        Dim e As New DataTemplate.PPh42.IndukSpt
        Try
            a.Open()
            b.Open()

            ' The main record is read fresh, so only the fields set below change. Every other
            ' field keeps its stored value when it is written back.
            e = b.GetInduk(SESSION_SPT.Id)

            ' The rows are matched to the same id-to-box mapping used when loading, and the box
            ' text is stripped to plain numbers.
            For i As Integer = 0 To TplLamp3.DtlDeposito.Count - 1
                If CDbl(TplLamp3.DtlDeposito(i).IdJenisPenghasilan) = 29 Then
                    TplLamp3.DtlDeposito(i).JumlahNasabah = FormatPlainNumber(A1.Text, False)
                    TplLamp3.DtlDeposito(i).NilaiObjekPajak = FormatPlainNumber(A2.Text, False)
                    TplLamp3.DtlDeposito(i).Pph = FormatPlainNumber(A3.Text, False)

                    ' The main record gets each group's base and tax in three consecutive fields:
                    ' A1–A3 for id 29, A4–A6 for 30, A7–A9 for 31 and A10–A12 for 32.
                    e.A1 = TplLamp3.DtlDeposito(i).NilaiObjekPajak

                    ' The middle field holds the effective rate in percent, recovered as tax /
                    ' base × 100. For example, a tax of 200000 on a base of 1000000 gives 20. A
                    ' zero base yields 0 instead of a division result.
                    e.A2 = If(TplLamp3.DtlDeposito(i).NilaiObjekPajak = 0, 0, TplLamp3.DtlDeposito(i).Pph / TplLamp3.DtlDeposito(i).NilaiObjekPajak * 100)
                    e.A3 = TplLamp3.DtlDeposito(i).Pph
                ElseIf CDbl(TplLamp3.DtlDeposito(i).IdJenisPenghasilan) = 30 Then
                    TplLamp3.DtlDeposito(i).JumlahNasabah = FormatPlainNumber(A4.Text, False)
                    TplLamp3.DtlDeposito(i).NilaiObjekPajak = FormatPlainNumber(A5.Text, False)
                    TplLamp3.DtlDeposito(i).Pph = FormatPlainNumber(A6.Text, False)

                    e.A4 = TplLamp3.DtlDeposito(i).NilaiObjekPajak
                    e.A5 = If(TplLamp3.DtlDeposito(i).NilaiObjekPajak = 0, 0, TplLamp3.DtlDeposito(i).Pph / TplLamp3.DtlDeposito(i).NilaiObjekPajak * 100)
                    e.A6 = TplLamp3.DtlDeposito(i).Pph
                ElseIf CDbl(TplLamp3.DtlDeposito(i).IdJenisPenghasilan) = 31 Then
                    TplLamp3.DtlDeposito(i).JumlahNasabah = FormatPlainNumber(A7.Text, False)
                    TplLamp3.DtlDeposito(i).NilaiObjekPajak = FormatPlainNumber(A8.Text, False)
                    TplLamp3.DtlDeposito(i).Pph = FormatPlainNumber(A9.Text, False)

                    e.A7 = TplLamp3.DtlDeposito(i).NilaiObjekPajak
                    e.A8 = If(TplLamp3.DtlDeposito(i).NilaiObjekPajak = 0, 0, TplLamp3.DtlDeposito(i).Pph / TplLamp3.DtlDeposito(i).NilaiObjekPajak * 100)
                    e.A9 = TplLamp3.DtlDeposito(i).Pph
                ElseIf CDbl(TplLamp3.DtlDeposito(i).IdJenisPenghasilan) = 32 Then
                    TplLamp3.DtlDeposito(i).JumlahNasabah = FormatPlainNumber(A10.Text, False)
                    TplLamp3.DtlDeposito(i).NilaiObjekPajak = FormatPlainNumber(A11.Text, False)
                    TplLamp3.DtlDeposito(i).Pph = FormatPlainNumber(A12.Text, False)

                    e.A10 = TplLamp3.DtlDeposito(i).NilaiObjekPajak
                    e.A11 = If(TplLamp3.DtlDeposito(i).NilaiObjekPajak = 0, 0, TplLamp3.DtlDeposito(i).Pph / TplLamp3.DtlDeposito(i).NilaiObjekPajak * 100)
                    e.A12 = TplLamp3.DtlDeposito(i).Pph
                End If
            Next

            ' The attachment totals sum the first four detail rows by position, not by id. So the
            ' list must hold at least four rows, or indexing throws and nothing is saved.
            TplLamp3.A1 = TplLamp3.DtlDeposito(0).NilaiObjekPajak + TplLamp3.DtlDeposito(1).NilaiObjekPajak + TplLamp3.DtlDeposito(2).NilaiObjekPajak + TplLamp3.DtlDeposito(3).NilaiObjekPajak
            TplLamp3.A2 = TplLamp3.DtlDeposito(0).Pph + TplLamp3.DtlDeposito(1).Pph + TplLamp3.DtlDeposito(2).Pph + TplLamp3.DtlDeposito(3).Pph

            ' The attachment is written before the main record is updated.
            a.EditLampiranSpt(TplLamp3)

            ' The grand totals are rebuilt from the listed base fields (A70) and tax fields (A71)
            ' of the main record. This includes the four groups just set and the stored values of
            ' the other groups.
            e.A70 = e.A1 + e.A4 + e.A7 + e.A10 + e.A13 + e.A16 + e.A19 + e.A22 + e.A25 + e.A28 + e.A31 + e.A34 + e.A37 + e.A40 + e.A43 + e.A46 + e.A49 + e.A52 + e.A55 + e.A59 + e.A63 + e.A67
            e.A71 = e.A3 + e.A6 + e.A9 + e.A12 + e.A15 + e.A18 + e.A21 + e.A24 + e.A27 + e.A30 + e.A33 + e.A36 + e.A39 + e.A42 + e.A45 + e.A48 + e.A51 + e.A54 + e.A57 + e.A61 + e.A65 + e.A69

            ' EditInduk returning 0 is treated as a failed update. The exception skips the success
            ' message and reaches ShowError in Button1_Click, after the Finally block has closed
            ' both connections.
            If b.EditInduk(e) = 0 Then : Throw New Exception("Gagal Update Induk !") : End If
            ShowInfo("Data Berhasil Disimpan.")
        Finally
            ' Both data-access objects are closed and disposed on every path, including when the
            ' update throws.
            a.Close()
            a.Dispose()
            b.Close()
            b.Dispose()
        End Try


    End Sub
#End Region

  
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
End Namespace
