' Loads sixteen PPh 42 rates from TARIF42 into the text boxes A1 to A16 as Rupiah text, and writes
' them back to the data file through Referensi.EditTarifPPh42 when Button1 is clicked. On save,
' each box is parsed with FormatPlainNumber and passed by position, so the box order is the link
' between what is shown and what is stored. After saving, the form closes and Main.LoadTarifPPh42
' is called. Boxes A1 to A14 also have KeyPress and Leave handlers that filter typing through
' NumberOnly, turn Enter into Tab, and reformat the text when focus leaves.
Imports DataAccess

Namespace PPh42
Public Class SettingTarif

    ''' <summary>
    ''' Box N shows the TARIF42 member in the same position as argument N of EditTarifPPh42 in
    ''' Button1_Click. If a formatting call throws, the later boxes keep their designer text, and
    ''' the error is shown through ShowError.
    ''' </summary>
    Private Sub SettingTarif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Every FormatRupiah call in this form passes True, and the save path passes True to
            ' FormatPlainNumber. Keep these flags matched when changing how a box is displayed or
            ' parsed.
            A1.Text = FormatRupiah(TARIF42.Undian, True)
            A2.Text = FormatRupiah(TARIF42.BungaDeposito, True)
            A3.Text = FormatRupiah(TARIF42.SahamPendiri, True)
            A4.Text = FormatRupiah(TARIF42.SahamBukanPendiri, True)
            A5.Text = FormatRupiah(TARIF42.SewaTanah, True)
            A6.Text = FormatRupiah(TARIF42.JaskonPelaksanaKecil, True)
            A7.Text = FormatRupiah(TARIF42.JaskonPelaksanaNonKualifikasi, True)
            A8.Text = FormatRupiah(TARIF42.JaskonPelaksanaLainnya, True)
            A9.Text = FormatRupiah(TARIF42.JaskonPerencana, True)
            A10.Text = FormatRupiah(TARIF42.JaskonPerencanaNonKualifikasi, True)
            A11.Text = FormatRupiah(TARIF42.BungaDiskonto, True)
            A12.Text = FormatRupiah(TARIF42.Koperasi, True)
            A13.Text = FormatRupiah(TARIF42.Derivatif, True)
            A14.Text = FormatRupiah(TARIF42.Deviden, True)
            A15.Text = FormatRupiah(TARIF42.Pp23, True)
            ' A16 is the last box, both here and in the save argument list.
            A16.Text = FormatRupiah(TARIF42.SewakhususCovid, True)
        Catch ex As Exception
            ShowError(ex)
        End Try


    End Sub

    ' Save data
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The Referensi is created before the Try so that the Finally block can reach it. If the
        ' constructor throws, the exception leaves this handler with nothing opened and without
        ' the reload at the end.
        Dim REF As New Referensi(ACCESS_FILE_PATH)
        Try
            REF.Open()
            ' The arguments are positional: A1 through A16 map one to one onto the rates read in
            ' SettingTarif_Load. Swapping two lines would store one rate under the other's slot.
            ' Trim drops surrounding spaces before parsing.
            If REF.EditTarifPPh42(FormatPlainNumber(A1.Text.Trim, True), _
                                     FormatPlainNumber(A2.Text.Trim, True), _
                                     FormatPlainNumber(A3.Text.Trim, True), _
                                     FormatPlainNumber(A4.Text.Trim, True), _
                                     FormatPlainNumber(A5.Text.Trim, True), _
                                     FormatPlainNumber(A6.Text.Trim, True), _
                                     FormatPlainNumber(A7.Text.Trim, True), _
                                     FormatPlainNumber(A8.Text.Trim, True), _
                                     FormatPlainNumber(A9.Text.Trim, True), _
                                     FormatPlainNumber(A10.Text.Trim, True), _
                                     FormatPlainNumber(A11.Text.Trim, True), _
                                     FormatPlainNumber(A12.Text.Trim, True), _
                                     FormatPlainNumber(A13.Text.Trim, True), _
                                     FormatPlainNumber(A14.Text.Trim, True), _
                                     FormatPlainNumber(A15.Text.Trim, True), _
                                     FormatPlainNumber(A16.Text.Trim, True)) > 0 Then
                ' The confirmation appears only when EditTarifPPh42 returns a value greater than
                ' zero. A zero or negative return gives no message, but the form still closes.
                ShowInfo("Data Berhasil Diubah.")
            End If
            ' Close is reached whenever no exception was thrown, whatever the return value. An
            ' exception skips it, so the form stays open with the user's input after ShowError.
            Me.Close()
        Catch ex As Exception
            ShowError(ex)
        Finally
            ' Runs on both success and failure, so the connection opened above is closed and
            ' disposed before the handler continues.
            REF.Close()
            REF.Dispose()
        End Try
        ' This call sits outside the Try, so it runs after a successful save and after a caught
        ' error. It also runs after Me.Close has been requested.
        Main.LoadTarifPPh42()
    End Sub

    'format input number 
    Private Sub A1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A1.KeyPress
        ' NumberOnly is given the key event first, with the same flags for every box. The Enter
        ' check then moves focus to the next control in tab order. Setting Handled stops the Enter
        ' character from reaching the text box.
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same key handling as A1, repeated per box because each handler is bound to one control
    ''' through Handles.
    ''' </summary>
    Private Sub A2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A2.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub A3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A3.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub A4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A4.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filtering and Enter-to-Tab behaviour as A1 to A4. Changes to the key rules must be
    ''' repeated in every one of these handlers.
    ''' </summary>
    Private Sub A5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A5.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A6.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A7.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A8.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A9.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A10.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same handling as the other boxes.
    ''' </summary>
    Private Sub A11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A11.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A12.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A13.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' A14 is the last box with a KeyPress handler here. A15 and A16 are filled and saved like the
    ''' others, but no handler in this class is bound to their KeyPress.
    ''' </summary>
    Private Sub A14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A14.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Reformats the box as Rupiah text when focus leaves it, so raw digits typed by the user are
    ''' shown like the values set in SettingTarif_Load. sender is typed Object, so reading and
    ''' writing Text is late-bound and needs Option Strict Off.
    ''' </summary>
    Private Sub A1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A1.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub

    Private Sub A2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A2.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub

    Private Sub A3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A3.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub

    Private Sub A4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A4.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub

    Private Sub A5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A5.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub

    Private Sub A6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A6.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub

    Private Sub A7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A7.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub

    Private Sub A8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A8.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub

    Private Sub A9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A9.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub

    ''' <summary>
    ''' Same reformatting on leave as A1. The handler acts on sender, so the body would work for any
    ''' box it were bound to.
    ''' </summary>
    Private Sub A10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A10.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub

    Private Sub A11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A11.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub

    Private Sub A12_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A12.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub

    Private Sub A13_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A13.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub

    ''' <summary>
    ''' A14 is the last box with a Leave handler in this class. A15 and A16 are not reformatted on
    ''' leave by this code.
    ''' </summary>
    Private Sub A14_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A14.Leave
        sender.Text = FormatRupiah(sender.Text, True)
    End Sub
End Class
End Namespace
