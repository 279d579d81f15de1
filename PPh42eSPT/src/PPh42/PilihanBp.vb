' Lets the user pick one radio option and opens the matching form for it. Button1_Click passes on
' the LampiranSpt set through the property, shows the chosen form as a dialog, then copies that
' dialog's result to this form and closes it. PilihanBp_Load uses the session's tax year and
' period to decide whether Bp19 is hidden, enabled or disabled.
Imports DataTemplate.PPh42

Namespace PPh42
Public Class PilihanBp

    ''' <summary>
    ''' Must be set through LampiranSpt before Button1 is clicked, since its current value is handed
    ''' to whichever form opens.
    ''' </summary>
    Private TplLampiran As LampiranSpt

    Public Property LampiranSpt() As LampiranSpt
        Get
            Return TplLampiran
        End Get
        Set(ByVal value As LampiranSpt)
            TplLampiran = value
        End Set
    End Property


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ret As DialogResult
        ' Options are tested in this order and the first checked one wins.
        If (Bp4.Checked = True) Then
            Dim frm As New Bp4
            frm.LampiranSpt = TplLampiran
            ret = frm.ShowDialog(False, -1)
        ElseIf (Bp5.Checked = True) Then
            Dim frm As New Bp5
            frm.LampiranSpt = TplLampiran
            ret = frm.ShowDialog(False, -1)
        ElseIf (Bp6.Checked = True) Then
            Dim frm As New Bp6
            frm.LampiranSpt = TplLampiran
            ret = frm.ShowDialog(False, -1)
        ElseIf (Bp7.Checked = True) Then
            Dim frm As New Bp7
            frm.LampiranSpt = TplLampiran
            ret = frm.ShowDialog(False, -1)
        ElseIf (Bp8.Checked = True) Then
            Dim frm As New Bp8
            frm.LampiranSpt = TplLampiran
            ret = frm.ShowDialog(False, -1)
        ElseIf (Bp9.Checked = True) Then
            Dim frm As New Bp9
            frm.LampiranSpt = TplLampiran
            ret = frm.ShowDialog(False, -1)
        ElseIf (Bp10.Checked = True) Then
            Dim frm As New Bp10
            frm.LampiranSpt = TplLampiran
            ret = frm.ShowDialog(False, -1)
        ElseIf (Bp11.Checked = True) Then
            Dim frm As New Bp11
            frm.LampiranSpt = TplLampiran
            ret = frm.ShowDialog(False, -1)
        ElseIf (Bp16.Checked = True) Then
            Dim frm As New Bp16
            frm.LampiranSpt = TplLampiran
            ret = frm.ShowDialog(False, -1)
        ElseIf (Bp19.Checked = True) Then
            Dim frm As New Bp19
            frm.LampiranSpt = TplLampiran
            ret = frm.ShowDialog(False, -1)
        Else
            ' With nothing checked, the form stays open and its DialogResult is left unchanged.
            Utility.ShowWarning("Silahkan Pilih Jenis Bukti Potong !")
            Exit Sub
        End If
        Me.DialogResult = ret
        Me.Close()
    End Sub

    Private Sub PilihanBp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' For example, year 2020 with period 2 hides Bp19, while 2020 with period 3 enables it.
        ' Years after 2021 leave it visible but disabled.
        If SESSION_SPT.ThnPjk < 2020 Or (SESSION_SPT.MasaPjk < 3 And SESSION_SPT.ThnPjk = 2020) Then
            Bp19.Visible = False
        ElseIf (SESSION_SPT.MasaPjk >= 3 And SESSION_SPT.MasaPjk <= 12 And SESSION_SPT.ThnPjk = 2020) Or SESSION_SPT.ThnPjk = 2021 Then
            Bp19.Enabled = True
            Bp19.Checked = False
        Else
            Bp19.Enabled = False
        End If
    End Sub
End Class
End Namespace
