Namespace PPh42
Partial Public Class FormulirI1
    Inherits System.Windows.Forms.Form

    'Jumlah (bruto, PPh, jumlah lembar): angka saja, Enter pindah ke kotak berikutnya
    Private Sub Angka_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A1.KeyPress, A3.KeyPress, A4.KeyPress, A6.KeyPress, A7.KeyPress, A9.KeyPress, A10.KeyPress, A12.KeyPress, A59.KeyPress, A61.KeyPress, A63.KeyPress, A65.KeyPress, A67.KeyPress, A69.KeyPress, A73.KeyPress, A76.KeyPress
        ' The third argument is False here and True for the rate boxes, which are the only ones
        ' the comment above lets take a comma.
        Utility.NumberOnly(e, False, False)
        PindahBilaEnter(e)
    End Sub

    'Tarif: angka dengan koma
    Private Sub Tarif_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A2.KeyPress, A5.KeyPress, A8.KeyPress, A11.KeyPress, A14.KeyPress, A17.KeyPress, A20.KeyPress, A23.KeyPress, A26.KeyPress, A29.KeyPress, A32.KeyPress, A35.KeyPress, A38.KeyPress, A41.KeyPress, A44.KeyPress, A47.KeyPress, A50.KeyPress, A53.KeyPress, A56.KeyPress, A60.KeyPress, A64.KeyPress, A68.KeyPress
        Utility.NumberOnly(e, False, True)
        PindahBilaEnter(e)
    End Sub

    'Uraian: teks bebas
    Private Sub Uraian_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A58.KeyPress, A62.KeyPress, A66.KeyPress
        PindahBilaEnter(e)
    End Sub

    ''' <summary>
    ''' Enter becomes a TAB so focus moves on in the form's tab order, and Handled stops the key
    ''' from reaching the box. Any other key passes through untouched.
    ''' </summary>
    Private Sub PindahBilaEnter(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' For the first four rows, leaving any of the three boxes triggers a recalculation.
    ''' </summary>
    Private Sub Baris1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A1.Leave, A2.Leave, A3.Leave
        HitungBaris(sender, A1, A2, A3)
    End Sub

    Private Sub Baris2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A4.Leave, A5.Leave, A6.Leave
        HitungBaris(sender, A4, A5, A6)
    End Sub

    Private Sub Baris3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A7.Leave, A8.Leave, A9.Leave
        HitungBaris(sender, A7, A8, A9)
    End Sub

    Private Sub Baris4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A10.Leave, A11.Leave, A12.Leave
        HitungBaris(sender, A10, A11, A12)
    End Sub

    ''' <summary>
    ''' From A13 onward a row recalculates only when its rate box is left. Leaving its gross or PPh
    ''' box does not refresh the row or the totals.
    ''' </summary>
    Private Sub A14_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A14.Leave
        HitungBaris(sender, A13, A14, A15)
    End Sub

    Private Sub A17_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A17.Leave
        HitungBaris(sender, A16, A17, A18)
    End Sub

    Private Sub A20_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A20.Leave
        HitungBaris(sender, A19, A20, A21)
    End Sub

    Private Sub A23_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A23.Leave
        HitungBaris(sender, A22, A23, A24)
    End Sub

    Private Sub A26_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A26.Leave
        HitungBaris(sender, A25, A26, A27)
    End Sub

    Private Sub A29_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A29.Leave
        HitungBaris(sender, A28, A29, A30)
    End Sub

    ''' <summary>
    ''' Formats the box just left (the rate with two decimals, as InputInduk reads it back). Leaving
    ''' the gross or the rate works out the row's PPh again; a PPh typed by hand is kept. The totals
    ''' follow every change.
    ''' </summary>
    Private Sub HitungBaris(ByVal kotak As TextBox, ByVal bruto As TextBox, ByVal tarif As TextBox, ByVal pph As TextBox)
        ' The box just left is matched by reference, so rate formatting applies only when it is
        ' the row's own tarif box.
        kotak.Text = Utility.FormatRupiah(kotak.Text, kotak Is tarif)
        ' Leaving the PPh box skips this step, so a hand-typed PPh survives until the gross or
        ' rate box is left again.
        If kotak IsNot pph Then HitungPPh(bruto, tarif, pph)
        HitungBrutoTotal()
        HitungPPhTotal()
    End Sub

    'PPh = bruto x tarif / 100
    Private Sub HitungPPh(ByVal bruto As TextBox, ByVal tarif As TextBox, ByVal pph As TextBox)
        ' Both boxes are stripped to plain numbers before CDbl. For example, a gross of 1,000,000
        ' at a rate of 2.5 gives 1,000,000 × 2.5 / 100 = 25,000.
        pph.Text = Utility.FormatRupiah(CStr(CDbl(Utility.FormatPlainNumber(bruto.Text, False)) * CDbl(Utility.FormatPlainNumber(tarif.Text, True)) / 100), False)
    End Sub

    'A70: the gross of the same rows that ResyncIndukLampiran adds up
    Private Sub HitungBrutoTotal()
        ' The list holds 22 gross boxes, the first of each row's triple, and leaves out the text
        ' boxes A58, A62 and A66. It must stay row-for-row in step with the PPh list in
        ' HitungPPhTotal.
        A70.Text = Jumlahkan(A1, A4, A7, A10, A13, A16, A19, A22, A25, A28, A31, A34, A37, A40, A43, A46, A49, A52, A55, A59, A63, A67)
    End Sub

    'A71: the PPh of the same rows
    Private Sub HitungPPhTotal()
        A71.Text = Jumlahkan(A3, A6, A9, A12, A15, A18, A21, A24, A27, A30, A33, A36, A39, A42, A45, A48, A51, A54, A57, A61, A65, A69)
    End Sub

    ''' <summary>
    ''' Each box is converted the same way HitungPPh converts the gross, with False for non-rate
    ''' text, and the Double total is formatted once at the end.
    ''' </summary>
    Private Function Jumlahkan(ByVal ParamArray kotak() As TextBox) As String
        Dim total As Double = 0
        For Each k As TextBox In kotak
            total += CDbl(Utility.FormatPlainNumber(k.Text, False))
        Next
        Return Utility.FormatRupiah(CStr(total), False)
    End Function

End Class
End Namespace
