' Lets the user pick one of three radio options, opens the matching form with the LampiranSpt set
' by the caller, and returns that form's dialog result as this dialog's own result.
Namespace PPh42
Public Class PilihanBpSS
    Private TplLampiran As DataTemplate.PPh42.LampiranSpt
    Public Property LampiranSpt() As DataTemplate.PPh42.LampiranSpt
        Get
            Return TplLampiran
        End Get
        Set(ByVal Value As DataTemplate.PPh42.LampiranSpt)
            TplLampiran = Value
        End Set
    End Property

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Stays DialogResult.None when no option is checked.
        Dim Result As DialogResult
        If Bp12.Checked Then
            ' This local shadows the radio button of the same name only inside this branch; the
            ' condition above has already read the control.
            Dim Bp12 As New Bp12
            Bp12.LampiranSpt = TplLampiran
            Result = Bp12.ShowDialog(False, -1)
        ElseIf Bp14.Checked Then
            Dim Bp14 As New Bp14
            Bp14.LampiranSpt = TplLampiran
            Result = Bp14.ShowDialog(False, -1)
        ElseIf Bp15.Checked Then
            Dim Bp15 As New Bp15
            Bp15.LampiranSpt = TplLampiran
            Result = Bp15.ShowDialog(False, -1)
        Else
            Utility.ShowWarning("Silahkan Pilih Jenis Bukti Potong !")
        End If

        ' With None this form stays open after the warning so the user can choose again; otherwise
        ' it closes with the child form's result.
        Me.DialogResult = Result
    End Sub
End Class
End Namespace
