' Fills the FormulirI1 form when it opens. The Load handler first gives the shared TplIdk field a
' blank IndukSpt template, then fetches reference data, then replaces TplIdk with the session
' SPT's main record read from the Access file and copies it into the form's fields, and finally
' sets Button1 from the session. Each data access object is opened and released inside the method
' that uses it. An exception in any step ends the sequence and is reported by Utility.ShowError.
' Key handlers turn Enter into moving focus onward.
Imports System.Data
Imports System.Data.OleDb

Imports DataTemplate.PPh42
Imports DataAccess
Imports DataAccess.PPh42
Imports DataExcel

Namespace PPh42
Partial Public Class FormulirI1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Order matters here. If LoadDataInduk throws, CekReadOnly never runs, so Button1 keeps
    ''' whatever Enabled state it already had, and the error is shown through ShowError rather than
    ''' escaping the Load event.
    ''' </summary>
    Private Sub FormulirI1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' TplIdk gets a blank template first, so the field is not Nothing if the read below
            ' fails before it is assigned.
            TplIdk = New DataTemplate.PPh42.IndukSpt

            LoadRefIdentitas()
            LoadDataInduk()
            CekReadOnly()
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    Private Sub LoadDataInduk()
        ' The DAO is always closed and disposed in the Finally block, including after the
        ' not-found throw, which then propagates to the Load handler.
        Dim dao As New DataAccess.PPh42.IndukSpt(Utility.ACCESS_FILE_PATH)
        Try
            dao.Open()
            TplIdk = dao.GetInduk(Utility.SESSION_SPT.Id)

            ' GetInduk signals that no record matches the session's Id with IdSpt = -1. Throwing
            ' here stops before any field below is filled.
            If TplIdk.IdSpt = -1 Then
                Throw New Exception("Data Induk Tidak Ditemukan !")
            End If

            ANpwp.Text = Utility.FormatNpwp(TplIdk.Npwp)
            ANama.Text = TplIdk.Nama
            AAlamat.Text = TplIdk.Alamat


            ' Most amounts pass through FormatRupiah. A few, such as A2, A5, A60 and A64, pass
            ' True as its second argument, while A58, A62 and A66 are assigned without formatting.
            A1.Text = Utility.FormatRupiah(TplIdk.A1)
            A2.Text = Utility.FormatRupiah(TplIdk.A2, True)
            A3.Text = Utility.FormatRupiah(TplIdk.A3)
            A4.Text = Utility.FormatRupiah(TplIdk.A4)
            A5.Text = Utility.FormatRupiah(TplIdk.A5, True)
            A6.Text = Utility.FormatRupiah(TplIdk.A6)
            A7.Text = Utility.FormatRupiah(TplIdk.A7)
            A8.Text = Utility.FormatRupiah(TplIdk.A8, True)
            A9.Text = Utility.FormatRupiah(TplIdk.A9)
            A10.Text = Utility.FormatRupiah(TplIdk.A10)
            A11.Text = Utility.FormatRupiah(TplIdk.A11, True)
            A12.Text = Utility.FormatRupiah(TplIdk.A12)
            A13.Text = Utility.FormatRupiah(TplIdk.A13)
            A14.Text = Utility.FormatRupiah(TplIdk.A14, True)
            A15.Text = Utility.FormatRupiah(TplIdk.A15)
            A16.Text = Utility.FormatRupiah(TplIdk.A16)
            A17.Text = Utility.FormatRupiah(TplIdk.A17, True)
            A18.Text = Utility.FormatRupiah(TplIdk.A18)
            A19.Text = Utility.FormatRupiah(TplIdk.A19)
            A20.Text = Utility.FormatRupiah(TplIdk.A20, True)
            A21.Text = Utility.FormatRupiah(TplIdk.A21)
            A22.Text = Utility.FormatRupiah(TplIdk.A22)
            A23.Text = Utility.FormatRupiah(TplIdk.A23, True)
            A24.Text = Utility.FormatRupiah(TplIdk.A24)
            A25.Text = Utility.FormatRupiah(TplIdk.A25)
            A26.Text = Utility.FormatRupiah(TplIdk.A26, True)
            A27.Text = Utility.FormatRupiah(TplIdk.A27)
            A28.Text = Utility.FormatRupiah(TplIdk.A28)
            A29.Text = Utility.FormatRupiah(TplIdk.A29, True)
            A30.Text = Utility.FormatRupiah(TplIdk.A30)
            A31.Text = Utility.FormatRupiah(TplIdk.A31)
            A32.Text = Utility.FormatRupiah(TplIdk.A32, True)
            A33.Text = Utility.FormatRupiah(TplIdk.A33)
            A34.Text = Utility.FormatRupiah(TplIdk.A34)
            A35.Text = Utility.FormatRupiah(TplIdk.A35, True)
            A36.Text = Utility.FormatRupiah(TplIdk.A36)
            A37.Text = Utility.FormatRupiah(TplIdk.A37)
            A38.Text = Utility.FormatRupiah(TplIdk.A38, True)
            A39.Text = Utility.FormatRupiah(TplIdk.A39)
            A40.Text = Utility.FormatRupiah(TplIdk.A40)
            A41.Text = Utility.FormatRupiah(TplIdk.A41, True)
            A42.Text = Utility.FormatRupiah(TplIdk.A42)
            A43.Text = Utility.FormatRupiah(TplIdk.A43)
            A44.Text = Utility.FormatRupiah(TplIdk.A44, True)
            A45.Text = Utility.FormatRupiah(TplIdk.A45)
            A46.Text = Utility.FormatRupiah(TplIdk.A46)
            A47.Text = Utility.FormatRupiah(TplIdk.A47, True)
            A48.Text = Utility.FormatRupiah(TplIdk.A48)
            A49.Text = Utility.FormatRupiah(TplIdk.A49)
            A50.Text = Utility.FormatRupiah(TplIdk.A50, True)
            A51.Text = Utility.FormatRupiah(TplIdk.A51)
            A52.Text = Utility.FormatRupiah(TplIdk.A52)
            A53.Text = Utility.FormatRupiah(TplIdk.A53, True)
            A54.Text = Utility.FormatRupiah(TplIdk.A54)
            A55.Text = Utility.FormatRupiah(TplIdk.A55)
            A56.Text = Utility.FormatRupiah(TplIdk.A56, True)
            A57.Text = Utility.FormatRupiah(TplIdk.A57)
            A58.Text = TplIdk.A58
            A59.Text = Utility.FormatRupiah(TplIdk.A59)
            A60.Text = Utility.FormatRupiah(TplIdk.A60, True)
            A61.Text = Utility.FormatRupiah(TplIdk.A61)

            'A62
            If TplIdk.A63 > 0 Or TplIdk.A65 Then
                ' This branch is reached when A63 is positive or A65 evaluates as True. The whole
                ' A62 to A65 group is then made read-only and painted yellow.
                A62.ReadOnly = True
                A63.ReadOnly = True
                A64.ReadOnly = True
                A65.ReadOnly = True

                A62.BackColor = Color.Yellow
                A63.BackColor = Color.Yellow
                A64.BackColor = Color.Yellow
                A65.BackColor = Color.Yellow
            Else
                ' Both branches set all four fields, so their read-only state and color follow
                ' only the record just loaded. For example, with A63 = 0 and A65 evaluating as
                ' False, the fields become editable with the normal window color.
                A62.ReadOnly = False
                A63.ReadOnly = False
                A64.ReadOnly = False
                A65.ReadOnly = False

                A62.BackColor = SystemColors.Window
                A63.BackColor = SystemColors.Window
                A64.BackColor = SystemColors.Window
                A65.BackColor = SystemColors.Window
            End If

            ' The values are written after the lock is decided, since ReadOnly blocks only user
            ' input and not assignment from code.
            A62.Text = TplIdk.A62
            A63.Text = Utility.FormatRupiah(TplIdk.A63)
            A64.Text = Utility.FormatRupiah(TplIdk.A64, True)
            A65.Text = Utility.FormatRupiah(TplIdk.A65)
            'A62
            A66.Text = TplIdk.A66
            A67.Text = Utility.FormatRupiah(TplIdk.A67)
            A68.Text = Utility.FormatRupiah(TplIdk.A68, True)
            A69.Text = Utility.FormatRupiah(TplIdk.A69)
            A70.Text = Utility.FormatRupiah(TplIdk.A70)
            A71.Text = Utility.FormatRupiah(TplIdk.A71)
            ' A72, A74, A75, A77, A87 and A88 are check boxes set directly from the template's
            ' values.
            A72.Checked = TplIdk.A72
            A73.Text = TplIdk.A73
            A74.Checked = TplIdk.A74
            A75.Checked = TplIdk.A75
            A76.Text = TplIdk.A76
            A77.Checked = TplIdk.A77

            A87.Checked = TplIdk.A87
            A88.Checked = TplIdk.A88
            A89.Text = TplIdk.A89
            A90.Text = TplIdk.A90
            A91.Text = TplIdk.A91

        Finally
            dao.Close()
            dao.Dispose()
        End Try
    End Sub

    Private Sub LoadRefIdentitas()
        Dim dao As New Referensi(Utility.ACCESS_FILE_PATH)
        ' dt is created up front so that the Finally block can dispose it even when Open or the
        ' fetch throws.
        Dim dt As New DataTable
        Try
            dao.Open()
            dt = dao.GetListOfRefIdentitas

            For Each dr In dt.Rows
            Next
        Finally
            dao.Close()
            dao.Dispose()
            dt.Dispose()
        End Try
    End Sub

    Private Sub CekReadOnly()
        ' Button1 is disabled whenever the session SPT's PunyaPembetulan flag is set, and enabled
        ' otherwise.
        If Utility.SESSION_SPT.PunyaPembetulan Then
            Button1.Enabled = False
        Else
            Button1.Enabled = True
        End If
    End Sub

    Private Sub AKodeId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' On Enter, sending TAB moves focus along the form's tab order, and Handled stops
        ' the key from reaching the control, which would otherwise beep or insert a line.
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same Enter-to-Tab handling as AKodeId_KeyPress.
    ''' </summary>
    Private Sub ANomorId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub AAlamat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AAlamat.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Enter in the address field jumps to the second tab page (index 1), then selects all
            ' of A2 before focusing it, so that typing replaces the shown amount. Handled keeps a
            ' line break out of the address.
            TabControl1.SelectedIndex = 1
            A2.SelectAll()
            A2.Focus()
            e.Handled = True
        End If
    End Sub
End Class
End Namespace
