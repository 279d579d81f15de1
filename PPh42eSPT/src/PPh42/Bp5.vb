' Runs a modal dialog for entering or editing one Bukti Potong slip, whose income lines each hold
' a gross amount, a rate and a tax for detail ids 2 to 9. A caller sets LampiranSpt and then calls
' the ShowDialog overload. The Load handler reads the mode and id chosen there, then either fills
' the fields from the stored slip or puts in default rates, the tax-period date and the payer
' profile. As the user moves between fields, the Leave handlers reformat the field, recompute that
' line's tax as gross times rate over 100, and refresh the two totals. The save button runs
' ValidasiInput and then InputData, which copies the fields back into TplBp (the slip object
' shared by loading, validation and saving) and writes it through DataAccess.PPh42.BuktiPotong.
Namespace PPh42
Public Class Bp5

    ''' <summary>
    ''' Written into TplBp.IdFormulir only when a new slip is saved; an edited slip keeps whatever
    ''' the stored slip carries.
    ''' </summary>
    Private IdFormulir As Integer = 5
    ''' <summary>
    ''' Id of the stored slip to load in edit mode; ShowDialog sets it and defaults it to -1 when no
    ''' id is given.
    ''' </summary>
    Private IdBp As Double
    ''' <summary>
    ''' Set by ShowDialog and read by Load, validation, saving and the A1 and A2 Leave handlers to
    ''' switch between new and edit behaviour.
    ''' </summary>
    Private EditMode As Boolean
    ''' <summary>
    ''' Slip object created empty in Load and, in edit mode, replaced by the stored slip from
    ''' LoadDataBp. Its Nomor is the baseline for the duplicate-number checks, and its DetilBp list
    ''' is what InputData rewrites.
    ''' </summary>
    Private TplBp As DataTemplate.PPh42.BuktiPotongA
    ''' <summary>
    ''' Assigned through LampiranSpt; InputData reads its Id when saving a new slip, so a caller
    ''' must assign it before a new save.
    ''' </summary>
    Private TplLampiran As DataTemplate.PPh42.LampiranSpt

    ''' <summary>
    ''' Plain pass-through to TplLampiran with no checks; assigning it after the dialog opens still
    ''' reaches InputData as long as it happens before the save button is pressed.
    ''' </summary>
    Public Property LampiranSpt() As DataTemplate.PPh42.LampiranSpt
        Set(ByVal value As DataTemplate.PPh42.LampiranSpt)
            TplLampiran = value
        End Set
        Get
            Return TplLampiran
        End Get
    End Property

    ''' <summary>
    ''' Stores the mode and id before handing over to the base ShowDialog, which raises Load.
    ''' Bp5_Load reads EditMode and LoadDataBp reads IdBp, so the order matters: opening the form
    ''' through the inherited ShowDialog leaves EditMode at False and the form opens in new mode.
    ''' With isEdit True the id should name an existing slip, since LoadDataBp passes it straight to
    ''' GetBpA.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal IdDtl As Double = -1) As DialogResult
        EditMode = isEdit
        IdBp = IdDtl
        Return MyBase.ShowDialog()
    End Function

#Region "Key Press"
    ''' <summary>
    ''' Enter is turned into a Tab keystroke so the user can move through the form with Enter.
    ''' Setting Handled stops the Enter character itself from reaching the control. The same pattern
    ''' repeats in every KeyPress handler below.
    ''' </summary>
    Private Sub A1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' A2 first passes the key through NumberOnly with both flags False and only then applies the
    ''' Enter-to-Tab rule. The gross and tax fields (A7, A9, A11 and so on) use the same two steps.
    ''' </summary>
    Private Sub A2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A2.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A5.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A6.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A7.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A9.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A10.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A11.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A13.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A14.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A15.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A17.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A18.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A19.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A21.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A22.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A23.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A25.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A26.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A27.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A29.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A30_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A30.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A32_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A32.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A33_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A33.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A34_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A34.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter here moves focus directly to A39 with its text selected, instead of sending Tab, so
    ''' the date field follows the last tax field whatever the tab order is.
    ''' </summary>
    Private Sub A36_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A36.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            A39.SelectAll()
            A39.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub A39_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A39.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The rate fields (A8, A12, A16, A20, A24, A28, A31, A35) pass True as the third NumberOnly
    ''' flag. This matches the True that their Leave handlers and the calculations give to
    ''' FormatRupiah and FormatPlainNumber, while gross and tax fields pass False.
    ''' </summary>
    Private Sub A8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A8.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A12.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A16.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A20_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A20.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A24.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A28.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A31_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A31.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A35_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A35.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Logika Form"

    ''' <summary>
    ''' Sets A9 to A7 times A8 divided by 100, so the rate is read as a percentage: a gross of
    ''' 1000000 with a rate of 20 gives 200000 before FormatRupiah formats it. The rate is read with
    ''' the True flag and the gross with False, matching how each field is formatted. Any conversion
    ''' error is swallowed and leaves A9 unchanged. Hitung1b to Hitung6 follow the same pattern for
    ''' the other lines.
    ''' </summary>
    Private Sub Hitung1a()
        Try
            A9.Text = FormatRupiah(FormatPlainNumber(A7.Text, False) * FormatPlainNumber(A8.Text, True) / 100, False)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Hitung1b()
        Try
            A13.Text = FormatRupiah(FormatPlainNumber(A11.Text, False) * FormatPlainNumber(A12.Text, True) / 100, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Hitung1c()
        Try
            A17.Text = FormatRupiah(FormatPlainNumber(A15.Text, False) * FormatPlainNumber(A16.Text, True) / 100, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Hitung2()
        Try
            A21.Text = FormatRupiah(FormatPlainNumber(A19.Text, False) * FormatPlainNumber(A20.Text, True) / 100, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Hitung3()
        Try
            A25.Text = FormatRupiah(FormatPlainNumber(A23.Text, False) * FormatPlainNumber(A24.Text, True) / 100, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Hitung4()
        Try
            A29.Text = FormatRupiah(FormatPlainNumber(A27.Text, False) * FormatPlainNumber(A28.Text, True) / 100, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Hitung5()
        Try
            A32.Text = FormatRupiah(FormatPlainNumber(A30.Text, False) * FormatPlainNumber(A31.Text, True) / 100, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A33 holds the free-text description of this last line, so its gross, rate and tax sit in
    ''' A34, A35 and A36.
    ''' </summary>
    Private Sub Hitung6()
        Try
            A36.Text = FormatRupiah(FormatPlainNumber(A34.Text, False) * FormatPlainNumber(A35.Text, True) / 100, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub HitungJumlah()
        Try
            A37.Text = FormatRupiah(CDbl(FormatPlainNumber(A7.Text, False)) + CDbl(FormatPlainNumber(A11.Text, True)) + CDbl(FormatPlainNumber(A15.Text, True)) + CDbl(FormatPlainNumber(A19.Text, True)) + CDbl(FormatPlainNumber(A23.Text, True)) + CDbl(FormatPlainNumber(A27.Text, True)) + CDbl(FormatPlainNumber(A30.Text, True)) + CDbl(FormatPlainNumber(A34.Text, True)), False)
            A38.Text = FormatRupiah(CDbl(FormatPlainNumber(A9.Text, False)) + CDbl(FormatPlainNumber(A13.Text, True)) + CDbl(FormatPlainNumber(A17.Text, True)) + CDbl(FormatPlainNumber(A21.Text, True)) + CDbl(FormatPlainNumber(A25.Text, True)) + CDbl(FormatPlainNumber(A29.Text, True)) + CDbl(FormatPlainNumber(A32.Text, True)) + CDbl(FormatPlainNumber(A36.Text, True)), False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each gross Leave handler reformats its own text, recomputes its line's tax, then refreshes
    ''' the totals. The order matters because HitungJumlah sums the tax field that the Hitung call
    ''' has just written. sender is typed Object, so sender.Text is resolved by late binding.
    ''' </summary>
    Private Sub A7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A7.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Hitung1a()
        HitungJumlah()
    End Sub

    ''' <summary>
    ''' Tax fields only reformat and re-total. A value typed here therefore stays in place of the
    ''' computed tax until the line's gross or rate field is left again, which recalculates it.
    ''' </summary>
    Private Sub A9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A9.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        HitungJumlah()
    End Sub

    Private Sub A11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A11.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Hitung1b()
        HitungJumlah()
    End Sub

    Private Sub A13_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A13.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        HitungJumlah()
    End Sub

    Private Sub A15_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A15.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Hitung1c()
        HitungJumlah()
    End Sub

    Private Sub A17_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A17.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        HitungJumlah()
    End Sub

    Private Sub A19_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A19.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Hitung2()
        HitungJumlah()
    End Sub

    Private Sub A21_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A21.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        HitungJumlah()
    End Sub

    Private Sub A23_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A23.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Hitung3()
        HitungJumlah()
    End Sub

    Private Sub A25_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A25.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        HitungJumlah()
    End Sub

    Private Sub A27_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A27.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Hitung4()
        HitungJumlah()
    End Sub

    Private Sub A29_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A29.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        HitungJumlah()
    End Sub

    Private Sub A30_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A30.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Hitung5()
        HitungJumlah()
    End Sub

    Private Sub A32_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A32.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        HitungJumlah()
    End Sub

    Private Sub A34_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A34.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Hitung6()
        HitungJumlah()
    End Sub

    Private Sub A36_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A36.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        HitungJumlah()
    End Sub

    ''' <summary>
    ''' Rate fields are formatted with the True flag and then trigger the same per-line
    ''' recalculation as the gross fields. Changing a rate and leaving the field updates that line's
    ''' tax and both totals.
    ''' </summary>
    Private Sub A8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A8.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung1a()
        HitungJumlah()
    End Sub

    Private Sub A12_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A12.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung1b()
        HitungJumlah()
    End Sub

    Private Sub A16_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A16.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung1c()
        HitungJumlah()
    End Sub

    Private Sub A20_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A20.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung2()
        HitungJumlah()
    End Sub

    Private Sub A24_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A24.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung3()
        HitungJumlah()
    End Sub

    Private Sub A28_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A28.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung4()
        HitungJumlah()
    End Sub

    Private Sub A31_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A31.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung5()
        HitungJumlah()
    End Sub

    Private Sub A35_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A35.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung6()
        HitungJumlah()
    End Sub

    ''' <summary>
    ''' The payer NPWP field gets the same NumberOnly filtering as the recipient NPWP in A2.
    ''' </summary>
    Private Sub A40_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A40.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A41_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A41.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Starts with an empty TplBp so that InputData has an object to fill in new mode. In edit mode
    ''' the stored slip is loaded. Otherwise the five option lists start at their first entry, every
    ''' rate field gets TARIF42.BungaDeposito, the date gets the first day of the session tax
    ''' period, and the payer NPWP and name come from PROFILE_WP. Any failure, including one raised
    ''' inside LoadDataBp, is reported by ShowError, and the form stays open with whatever was
    ''' filled so far.
    ''' </summary>
    Private Sub Bp5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            TplBp = New DataTemplate.PPh42.BuktiPotongA

            LoadRefIdentitas()

            If EditMode Then
                LoadDataBp()
            Else
                A10.SelectedIndex = 0
                A14.SelectedIndex = 0
                A18.SelectedIndex = 0
                A22.SelectedIndex = 0
                A26.SelectedIndex = 0
                A8.Text = FormatRupiah(TARIF42.BungaDeposito, True)
                A12.Text = FormatRupiah(TARIF42.BungaDeposito, True)
                A16.Text = FormatRupiah(TARIF42.BungaDeposito, True)
                A20.Text = FormatRupiah(TARIF42.BungaDeposito, True)
                A24.Text = FormatRupiah(TARIF42.BungaDeposito, True)
                A28.Text = FormatRupiah(TARIF42.BungaDeposito, True)
                A31.Text = FormatRupiah(TARIF42.BungaDeposito, True)
                A35.Text = FormatRupiah(TARIF42.BungaDeposito, True)
                ' The month is padded to two digits so the text fits a day/month/year layout: a
                ' MasaPjk of 3 yields 03 between the slashes, followed by ThnPjk.
                A39.Text = "01/" + SESSION_SPT.MasaPjk.ToString.PadLeft(2, "0") + "/" & SESSION_SPT.ThnPjk
                A40.Text = PROFILE_WP.NpwpBp
                A41.Text = PROFILE_WP.NamaBp
            End If

            ' Focus goes to the payer name in both modes, after all values have been set.
            A41.SelectAll()
            A41.Focus()

        Catch ex As Exception
            ShowError(ex)
        End Try

    End Sub

    Private Sub LoadRefIdentitas()

    End Sub

    ''' <summary>
    ''' Replaces TplBp with the slip returned by GetBpA for IdBp and copies its header into the
    ''' fields, putting the stored totals into A37 and A38 as they were saved. The connection is
    ''' closed and disposed in Finally even when the lookup fails; the exception then propagates to
    ''' Bp5_Load.
    ''' </summary>
    Private Sub LoadDataBp()
        Dim DA As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            DA.Open()
            TplBp = DA.GetBpA(IdBp)
            A1.Text = TplBp.Nomor
            A2.Text = TplBp.Npwp
            A5.Text = TplBp.Nama
            A6.Text = TplBp.Alamat

            A37.Text = FormatRupiah(TplBp.JumlahBruto, False)
            A38.Text = FormatRupiah(TplBp.JumlahPPh, False)
            A39.Text = TplBp.Tanggal
            A40.Text = TplBp.NpwpPemotong
            A41.Text = TplBp.NamaPemotong

            ' Each detail row is routed by IdJenisPenghasilan to its line of fields. Ids outside 2
            ' to 9 match no case and are ignored, and a line with no stored row is left untouched.
            For Each Dtl As DataTemplate.PPh42.DetilBuktiPotongA In TplBp.DetilBp
                Select Case Dtl.IdJenisPenghasilan
                    Case 2
                        A7.Text = FormatRupiah(Dtl.Bruto, False)
                        A8.Text = FormatRupiah(Dtl.Tarif, True)
                        A9.Text = FormatRupiah(Dtl.PPh, False)
                        ' A stored Opsi of DN selects the first entry and any other value selects
                        ' the second. IIf evaluates both branches, which makes no difference here
                        ' because both are constants.
                        A10.SelectedIndex = IIf(Dtl.Opsi = "DN", 0, 1)
                    Case 3
                        A11.Text = FormatRupiah(Dtl.Bruto, False)
                        A12.Text = FormatRupiah(Dtl.Tarif, True)
                        A13.Text = FormatRupiah(Dtl.PPh, False)
                        A14.SelectedIndex = IIf(Dtl.Opsi = "DN", 0, 1)
                    Case 4
                        A15.Text = FormatRupiah(Dtl.Bruto, False)
                        A16.Text = FormatRupiah(Dtl.Tarif, True)
                        A17.Text = FormatRupiah(Dtl.PPh, False)
                        A18.SelectedIndex = IIf(Dtl.Opsi = "DN", 0, 1)
                    Case 5
                        A19.Text = FormatRupiah(Dtl.Bruto, False)
                        A20.Text = FormatRupiah(Dtl.Tarif, True)
                        A21.Text = FormatRupiah(Dtl.PPh, False)
                        A22.SelectedIndex = IIf(Dtl.Opsi = "DN", 0, 1)
                    Case 6
                        A23.Text = FormatRupiah(Dtl.Bruto, False)
                        A24.Text = FormatRupiah(Dtl.Tarif, True)
                        A25.Text = FormatRupiah(Dtl.PPh, False)
                        A26.SelectedIndex = IIf(Dtl.Opsi = "DN", 0, 1)
                    ' Ids 7 and 8 carry no Opsi, so no option list is set for them.
                    Case 7
                        A27.Text = FormatRupiah(Dtl.Bruto, False)
                        A28.Text = FormatRupiah(Dtl.Tarif, True)
                        A29.Text = FormatRupiah(Dtl.PPh, False)
                    Case 8
                        A30.Text = FormatRupiah(Dtl.Bruto, False)
                        A31.Text = FormatRupiah(Dtl.Tarif, True)
                        A32.Text = FormatRupiah(Dtl.PPh, False)
                    ' Id 9 is the only line whose description comes from the stored row; it goes
                    ' into A33.
                    Case 9
                        A33.Text = Dtl.Uraian
                        A34.Text = FormatRupiah(Dtl.Bruto, False)
                        A35.Text = FormatRupiah(Dtl.Tarif, True)
                        A36.Text = FormatRupiah(Dtl.PPh, False)
                End Select
            Next
        Finally
            DA.Close()
            DA.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Saves only when ValidasiInput passes, and setting DialogResult to OK closes the modal
    ''' dialog. If InputData throws, including its own exception when the store reports zero rows
    ''' written, the error is shown and the dialog stays open for another try.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ValidasiInput() Then
                InputData()
                ShowInfo("Data berhasil disimpan.")
                DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try

    End Sub

#Region "Validasi Input"
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which shows a warning, selects
    ''' and focuses the field concerned and returns False. The order is: session, slip number,
    ''' duplicate number, recipient NPWP and name, date, payer NPWP and name, then the totals. True
    ''' is returned only when every check passes.
    ''' </summary>
    Private Function ValidasiInput() As Boolean

        If SESSION_SPT Is Nothing Then
            ShowWarning("Session Anda sudah habis. Silahkan pilih SPT lagi !")
            Return False

        ElseIf A1.Text.Trim = "" Then
            ShowWarning("Nomor Bukti Potong tidak boleh kosong !")
            A1.SelectAll()
            A1.Focus()
            Return False

        Else
            ' The duplicate lookup opens its own connection. Finally closes it even when the
            ' Return False inside the Try leaves the function early.
            Dim DA As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
            Try
                DA.Open()
                ' A new slip always checks for an existing number. An edited slip checks only if
                ' its number differs from the stored Nomor, so keeping the original number is not
                ' flagged as a duplicate of itself. Not binds tighter than And, and And tighter
                ' than Or, so this reads as (not edit) or (edit and number changed).
                If Not EditMode Or (EditMode And Not A1.Text.Trim = TplBp.Nomor) Then
                    If DA.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                        ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                        A1.SelectAll()
                        A1.Focus()
                        Return False
                    End If

                End If
            Finally
                DA.Close()
                DA.Dispose()
            End Try

            ' Formatting is removed before the empty test, so the test looks at the NPWP content
            ' rather than the displayed text.
            If RemoveFormatNpwp(A2.Text).Trim = "" Then
                ShowWarning("NPWP tidak boleh kosong !")
                A2.SelectAll()
                A2.Focus()
                Return False

            ElseIf Not IsNPWPValid(Npwp9(A2.Text), "", "") Then
                ShowWarning("NPWP tidak valid !")
                A2.SelectAll()
                A2.Focus()
                Return False


            ElseIf PROFILE_WP.Npwp = RemoveFormatNpwp(A2.Text).Trim Then
                ' Reached when the recipient NPWP, with formatting removed, equals the session
                ' profile's own NPWP, so a slip addressed to the payer itself is refused.
                ShowWarning("NPWP yang dipotong tidak boleh sama dengan NPWP pemotong !")
                A2.SelectAll()
                A2.Focus()
                Return False

            ElseIf A5.Text.Trim = "" Then
                ShowWarning("Nama tidak boleh kosong !")
                A5.SelectAll()
                A5.Focus()
                Return False

            ElseIf A39.Text.Trim = "/  /" Then
                ' A39 showing only its separators and spaces means no date was typed.
                ShowWarning("Tanggal tidak boleh kosong !")
                A39.SelectAll()
                A39.Focus()
                Return False

            ElseIf A39.Text.Length < 10 Then
                ' Ten characters is the minimum accepted length, which is the length of a
                ' two-digit day and month, a four-digit year and two slashes.
                ShowWarning("Tanggal wajib diisi !")
                A39.SelectAll()
                A39.Focus()
                Return False

            Else
                ' The date is split on the slash. The parts go first to ValidasiTanggal and then
                ' to ValidasiTanggalBp together with the session MasaPjk and ThnPjk, and each
                ' check has its own warning.
                Dim arrTanggal() As String = A39.Text.Split("/")
                If Not ValidasiTanggal(arrTanggal) Then
                    ShowWarning("Tanggal tidak valid !")
                    A39.SelectAll()
                    A39.Focus()
                    Return False
                End If

                If Not ValidasiTanggalBp(arrTanggal, SESSION_SPT.MasaPjk, SESSION_SPT.ThnPjk) Then
                    ShowWarning("Tanggal Pemungutan / Pemotongan tidak valid !")
                    A39.SelectAll()
                    A39.Focus()
                    Return False
                End If

                If RemoveFormatNpwp(A40.Text).Trim = "" Then
                    ShowWarning("NPWP Pemotong tidak boleh kosong !")
                    A40.SelectAll()
                    A40.Focus()
                    Return False

                ElseIf Not IsNPWPValid(Npwp9(A40.Text), "", "") Then
                    ShowWarning("NPWP Pemotong tidak valid !")
                    A40.SelectAll()
                    A40.Focus()
                    Return False

                ElseIf A41.Text.Trim = "" Then
                    ShowWarning("Nama Pemotong tidak boleh kosong !")
                    A41.SelectAll()
                    A41.Focus()
                    Return False

                ElseIf A37.Text.Trim = "" Then
                    ShowWarning("Jumlah Bruto tidak boleh kosong !")
                    A37.SelectAll()
                    A37.Focus()
                    Return False

                ElseIf CDbl(A37.Text) <= 0 Then
                    ' CDbl reads the formatted total text directly, so this branch is reached for
                    ' a total of zero or less. A total that CDbl cannot read raises an exception,
                    ' which Button1_Click reports instead of a warning.
                    ShowWarning("Jumlah Bruto tidak boleh 0 !")
                    A37.SelectAll()
                    A37.Focus()
                    Return False

                ElseIf A38.Text.Trim = "" Then
                    ShowWarning("Jumlah PPh tidak boleh kosong !")
                    A38.SelectAll()
                    A38.Focus()
                    Return False

                ElseIf CDbl(A37.Text) < CDbl(A38.Text) Then
                    ' Reached when the gross total is below the tax total, for example 100000
                    ' against 150000; equal totals pass.
                    ShowWarning("Jumlah Bruto tidak boleh lebih kecil dari PPh !")
                    A37.SelectAll()
                    A37.Focus()
                    Return False

                Else
                    ' Every check passed, so Button1_Click goes on to InputData.
                    Return True

                End If

            End If

        End If

    End Function
#End Region

    ''' <summary>
    ''' Copies the header fields into TplBp, builds or updates its detail rows, and writes the slip
    ''' in one call, throwing if the store reports zero rows affected. The totals first taken from
    ''' A37 and A38 are overwritten in both branches by the sums of the detail rows, so the saved
    ''' totals match the rows saved with them. The connection is closed and disposed in Finally
    ''' whether or not the write succeeds.
    ''' </summary>
    Private Sub InputData()

        Dim TotBruto As Double
        Dim TotPPh As Double

        Dim DA As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Dim Dtl As DataTemplate.PPh42.DetilBuktiPotongA

        Try
            DA.Open()
            ' Name, address and slip number pass through AddQuoteOnSql, and the text fields are
            ' upper-cased. NPWPs are stored with RemoveFormatNpwp applied, and the date is stored
            ' as typed.
            TplBp.Nomor = AddQuoteOnSql(A1.Text)
            TplBp.Npwp = RemoveFormatNpwp(A2.Text)
            TplBp.Nama = AddQuoteOnSql(A5.Text.ToUpper)
            TplBp.Alamat = AddQuoteOnSql(A6.Text.ToUpper)
            TplBp.JumlahBruto = FormatPlainNumber(A37.Text, False)
            TplBp.JumlahPPh = FormatPlainNumber(A38.Text, False)
            TplBp.Tanggal = A39.Text
            TplBp.NpwpPemotong = RemoveFormatNpwp(A40.Text)
            TplBp.NamaPemotong = AddQuoteOnSql(A41.Text.ToUpper)

            ' Edit mode rewrites only the detail rows that came back from GetBpA and adds none. A
            ' line whose row was absent is therefore neither saved nor counted in the totals.
            If EditMode Then
                For Each Dtl In TplBp.DetilBp
                    Select Case Dtl.IdJenisPenghasilan
                        Case 2
                            Dtl.Bruto = FormatPlainNumber(A7.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A8.Text, True)
                            Dtl.PPh = FormatPlainNumber(A9.Text, False)
                            ' Opsi takes the selected item of the option list as it stands;
                            ' LoadDataBp maps DN back to the first entry.
                            Dtl.Opsi = A10.SelectedItem
                        Case 3
                            Dtl.Bruto = FormatPlainNumber(A11.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A12.Text, True)
                            Dtl.PPh = FormatPlainNumber(A13.Text, False)
                            Dtl.Opsi = A14.SelectedItem
                        Case 4
                            Dtl.Bruto = FormatPlainNumber(A15.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A16.Text, True)
                            Dtl.PPh = FormatPlainNumber(A17.Text, False)
                            Dtl.Opsi = A18.SelectedItem
                        Case 5
                            Dtl.Bruto = FormatPlainNumber(A19.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A20.Text, True)
                            Dtl.PPh = FormatPlainNumber(A21.Text, False)
                            Dtl.Opsi = A22.SelectedItem
                        Case 6
                            Dtl.Bruto = FormatPlainNumber(A23.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A24.Text, True)
                            Dtl.PPh = FormatPlainNumber(A25.Text, False)
                            Dtl.Opsi = A26.SelectedItem
                        Case 7
                            Dtl.Bruto = FormatPlainNumber(A27.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A28.Text, True)
                            Dtl.PPh = FormatPlainNumber(A29.Text, False)
                        Case 8
                            Dtl.Bruto = FormatPlainNumber(A30.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A31.Text, True)
                            Dtl.PPh = FormatPlainNumber(A32.Text, False)
                        Case 9
                            Dtl.Uraian = AddQuoteOnSql(A33.Text.ToUpper)
                            Dtl.Bruto = FormatPlainNumber(A34.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A35.Text, True)
                            Dtl.PPh = FormatPlainNumber(A36.Text, False)
                    End Select
                    ' Totals accumulate every row in DetilBp, including any row whose id matched
                    ' no case, using the amounts it already held.
                    TotBruto += Dtl.Bruto
                    TotPPh += Dtl.PPh
                Next

                TplBp.JumlahBruto = TotBruto
                TplBp.JumlahPPh = TotPPh

                ' UpdateBpA returning 0 is treated as a failed save and raised as an exception for
                ' Button1_Click to show.
                If DA.UpdateBpA(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")

            Else
                ' A new slip takes the form id 5 and the attachment id from LampiranSpt.
                TplBp.IdFormulir = IdFormulir
                TplBp.IdLampiran = TplLampiran.Id

                ' The list is cleared first, so a repeated save after a failed attempt does not
                ' add a second set of rows to the same TplBp.
                TplBp.DetilBp.Clear()
                ' Exactly eight rows are created, one for each id from 2 to 9, even for lines
                ' whose amounts are zero, so every new slip stores a complete set. Ids 2 to 8 get
                ' fixed descriptions and id 9 takes its description from A33.
                For I As Integer = 2 To 9
                    Dtl = New DataTemplate.PPh42.DetilBuktiPotongA
                    Dtl.IdBp = TplBp.Id
                    Dtl.IdJenisPenghasilan = I

                    Select Case Dtl.IdJenisPenghasilan
                        Case 2
                            Dtl.Uraian = "Deposito Rupiah"
                            Dtl.Bruto = FormatPlainNumber(A7.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A8.Text, True)
                            Dtl.PPh = FormatPlainNumber(A9.Text, False)
                            Dtl.Opsi = A10.SelectedItem
                        Case 3
                            Dtl.Uraian = "Deposito Valuta Dengan Premi Forward"
                            Dtl.Bruto = FormatPlainNumber(A11.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A12.Text, True)
                            Dtl.PPh = FormatPlainNumber(A13.Text, False)
                            Dtl.Opsi = A14.SelectedItem
                        Case 4
                            Dtl.Uraian = "Deposito Valuta Tanpa Premi Forward"
                            Dtl.Bruto = FormatPlainNumber(A15.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A16.Text, True)
                            Dtl.PPh = FormatPlainNumber(A17.Text, False)
                            Dtl.Opsi = A18.SelectedItem
                        Case 5
                            Dtl.Uraian = "Sertifikat Deposito"
                            Dtl.Bruto = FormatPlainNumber(A19.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A20.Text, True)
                            Dtl.PPh = FormatPlainNumber(A21.Text, False)
                            Dtl.Opsi = A22.SelectedItem
                        Case 6
                            Dtl.Uraian = "Tabungan"
                            Dtl.Bruto = FormatPlainNumber(A23.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A24.Text, True)
                            Dtl.PPh = FormatPlainNumber(A25.Text, False)
                            Dtl.Opsi = A26.SelectedItem
                        Case 7
                            Dtl.Uraian = "Sertifikat Bank Indonesia"
                            Dtl.Bruto = FormatPlainNumber(A27.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A28.Text, True)
                            Dtl.PPh = FormatPlainNumber(A29.Text, False)
                        Case 8
                            Dtl.Uraian = "Jasa Giro"
                            Dtl.Bruto = FormatPlainNumber(A30.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A31.Text, True)
                            Dtl.PPh = FormatPlainNumber(A32.Text, False)
                        Case 9
                            Dtl.Uraian = AddQuoteOnSql(A33.Text.ToUpper)
                            Dtl.Bruto = FormatPlainNumber(A34.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A35.Text, True)
                            Dtl.PPh = FormatPlainNumber(A36.Text, False)
                    End Select

                    TotBruto += Dtl.Bruto
                    TotPPh += Dtl.PPh

                    TplBp.DetilBp.Add(Dtl)
                Next

                TplBp.JumlahBruto = TotBruto
                TplBp.JumlahPPh = TotPPh

                ' SimpanBpA receives the slip with its eight rows, and a 0 result is raised as a
                ' failed save.
                If DA.SimpanBpA(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")

            End If

        Finally
            DA.Close()
            DA.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' In new mode only, looks up the counterparty by the unformatted NPWP and, when one exists,
    ''' overwrites A5 and A6 with its stored name and address. In edit mode the loaded name and
    ''' address are never replaced. Errors are shown but do not stop the user from leaving the
    ''' field.
    ''' </summary>
    Private Sub A2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A2.Leave
        Dim DA As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim TplLt As New DataTemplate.LawanTransaksi

        Try
            DA.Open()
            If Not EditMode Then
                If DA.IsLawanTransaksiExist(RemoveFormatNpwp(sender.Text)) Then
                    TplLt = DA.GetLawanTransaksi(RemoveFormatNpwp(sender.Text))
                    A5.Text = TplLt.Nama
                    A6.Text = TplLt.Alamat
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            DA.Close()
            DA.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the NPWP, name and address back to the counterparty table when the address field is
    ''' left. An existing NPWP is updated and a new one inserted, so A2_Leave can pre-fill the next
    ''' new slip for the same NPWP. It returns before opening a connection when the NPWP is not
    ''' valid, and unlike A2_Leave it also runs in edit mode.
    ''' </summary>
    Private Sub A6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A6.Leave
        If Not IsNPWPValid(Npwp9(A2.Text)) Then Exit Sub
        Dim DA As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim TplLt As New DataTemplate.LawanTransaksi

        Try
            DA.Open()
            TplLt.Npwp = RemoveFormatNpwp(A2.Text)
            TplLt.Nama = AddQuoteOnSql(A5.Text)
            TplLt.Alamat = AddQuoteOnSql(A6.Text)

            If DA.IsLawanTransaksiExist(RemoveFormatNpwp(A2.Text)) Then
                DA.UpdateLawanTransaksi(TplLt)
            Else
                DA.InsertLawanTransaksi(TplLt)
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            DA.Close()
            DA.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Gives the same duplicate-number warning as ValidasiInput as soon as the field is left, using
    ''' the same new-versus-edit rule. It refocuses A1 but cannot stop a save by itself;
    ''' ValidasiInput repeats the lookup and refuses the save.
    ''' </summary>
    Private Sub A1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A1.Leave
        Dim DA As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            DA.Open()
            If Not EditMode Or (EditMode And Not A1.Text.Trim = TplBp.Nomor) Then
                If DA.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            DA.Close()
            DA.Dispose()
        End Try

    End Sub

End Class
End Namespace
