' A dialog form for entering or editing one SSP record of the current SPT session, then recounting
' that session's totals in the induk record. The ShowDialog overload stores the mode and record
' before the Load event reads them. The KJS list is loaded from the TextBox1 value into RefKjs,
' with KapRefKjs remembering that value. On save, ValidasiInput runs first, then SimpanData writes
' the record, then UpadateInduk recomputes A72 and A73 from the stored SSP and bukti potong
' counts.
Imports DataAccess.PPh42


Public Class InputSsp

    ''' <summary>
    ''' Set only by ShowDialog. It decides whether Load prefills the fields and whether SimpanData
    ''' calls EditSsp or SimpanSsp.
    ''' </summary>
    Private EditMode As Boolean
    ''' <summary>
    ''' Holds the record being edited. It is Nothing for a new entry until SimpanData creates one.
    ''' </summary>
    Private Ssp As DataTemplate.SSP
    Private RefKjs As DataTable
    ''' <summary>
    ''' Holds the TextBox1 text the combo list was last loaded for, so TextBox1_Leave can skip a
    ''' reload in edit mode.
    ''' </summary>
    Private KapRefKjs As String
    ''' <summary>
    ''' The fields are assigned before MyBase.ShowDialog because Load runs inside that call and
    ''' reads them. In edit mode EditSsp must not be Nothing, since Load dereferences it.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal EditSsp As DataTemplate.SSP = Nothing) As DialogResult
        Me.EditMode = isEdit
        Me.Ssp = EditSsp
        Return MyBase.ShowDialog()
    End Function

    Private Sub InputSsp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If Me.EditMode Then
                ' TextBox1 is filled before LoadRefKsj because the list is queried by
                ' TextBox1.Text.
                Me.TextBox1.Text = Me.Ssp.Kap

                Call Me.LoadRefKsj()
                ' Items are matched on the text before the first "|", trimmed, so "abc | uraian"
                ' compares as "abc". If nothing matches, no item is selected and TextBox5 stays
                ' empty.
                For i As Integer = 0 To Me.ComboBox1.Items.Count - 1
                    If Me.ComboBox1.Items(i).ToString.Split("|")(0).Trim = Me.Ssp.Kjs Then
                        Me.ComboBox1.SelectedIndex = i
                        Call Me.LoadRefUraian()
                        Exit For
                    End If
                Next

                Me.TextBox2.Text = Me.Ssp.Ntpn
                ' The amount is shown formatted. SimpanData turns it back into a plain number with
                ' FormatPlainNumber.
                Me.TextBox3.Text = FormatRupiah(Me.Ssp.Jumlah, False)
                Me.TextBox4.Text = Me.Ssp.TglSsp

                Me.TextBox3.SelectAll()
                Me.TextBox3.Focus()
            Else
                Call Me.LoadRefKsj()
                Me.TextBox2.Text = ""
                Me.TextBox3.Text = ""
                Me.TextBox4.Text = ""

                Me.TextBox1.SelectAll()
                Me.TextBox1.Focus()

            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub LoadRefKsj()
        Dim refs As New DataAccess.Referensi(ACCESS_FILE_PATH)
        Try
            refs.Open()
            ' Each returned row must have "kjs" and "uraian" columns, because both are read below.
            Me.RefKjs = refs.GetKjs(Me.TextBox1.Text)
            Me.KapRefKjs = Me.TextBox1.Text
            Me.ComboBox1.Items.Clear()

            For i As Integer = 0 To Me.RefKjs.Rows.Count - 1
                ' The "kjs | uraian" text built here is parsed again by Load, LoadRefUraian and
                ' SimpanData.
                ComboBox1.Items.Add(Me.RefKjs.Rows(i)("kjs") & " | " & Me.RefKjs.Rows(i)("uraian"))
            Next

            ' After every reload nothing is selected and the description box is cleared.
            Me.ComboBox1.Text = ""
            Me.TextBox5.Text = ""
        Finally
            refs.Close()
            refs.Dispose()
        End Try

    End Sub

    Private Sub LoadRefUraian()
        If Me.ComboBox1.SelectedIndex >= 0 Then
            ' Takes only the segment after the first "|", keeping its leading space.
            Me.TextBox5.Text = Me.ComboBox1.SelectedItem.ToString.Split("|")(1)
        End If
    End Sub

    Private Sub SimpanData()
        Dim setoran As New DataAccess.SuratSetoranPajak(ACCESS_FILE_PATH)
        Try
            setoran.Open()

            ' A new record is created only when ShowDialog received none.
            If Me.Ssp Is Nothing Then
                Me.Ssp = New DataTemplate.SSP()
            End If

            Me.Ssp.Kap = Me.TextBox1.Text
            ' Uses the first three characters of the item text, so it yields the kjs code only
            ' when that code is three characters long.
            Me.Ssp.Kjs = Mid(Me.ComboBox1.SelectedItem.ToString, 1, 3)
            ' The NTPN is trimmed, uppercased and passed through AddQuoteOnSql before being
            ' stored.
            Me.Ssp.Ntpn = Utility.AddQuoteOnSql(Me.TextBox2.Text.Trim.ToUpper)
            Me.Ssp.Jumlah = FormatPlainNumber(Me.TextBox3.Text, False)
            Me.Ssp.TglSsp = Me.TextBox4.Text

            ' A new record is attached to SESSION_SPT.Id, while an edit passes only the record.
            If Me.EditMode Then
                setoran.EditSsp(Me.Ssp)
            Else
                setoran.SimpanSsp(SESSION_SPT.Id, Me.Ssp)
            End If

        Finally
            setoran.Close()
            setoran.Dispose()
        End Try
    End Sub

    Private Function ValidasiInput() As Boolean

        '-- Check Session
        If SESSION_SPT Is Nothing Then
            ' The session is checked first because SimpanData and UpadateInduk both read
            ' SESSION_SPT.Id.
            ShowWarning("Session Anda sudah habis. Silahkan pilih SPT lagi !")
            Return False
        End If

        '-- Jenis Setoran
        If Me.ComboBox1.SelectedIndex < 0 Then
            ShowWarning("Jenis Setoran harus dipilih !")

            Me.ComboBox1.Focus()

            Return False
        End If

        '-- NTPN
        If Me.TextBox2.Text.Trim = "" Then
            ShowWarning("NTPN tidak boleh kosong !")

            Me.TextBox2.SelectAll()
            Me.TextBox2.Focus()

            Return False
        End If

        ' Only a minimum length is enforced, and TextLength counts the untrimmed text.
        If Me.TextBox2.TextLength < 16 Then
            ShowWarning("NTPN harus 16 digit !")

            Me.TextBox2.SelectAll()
            Me.TextBox2.Focus()

            Return False
        End If

        '-- Jumlah Pembayaran
        If Me.TextBox3.Text.Trim = "" Then
            ShowWarning("Jumlah Pembayaran tidak boleh kosong !")

            Me.TextBox3.SelectAll()
            Me.TextBox3.Focus()

            Return False
        End If

        If Me.TextBox3.Text.Trim = 0 Then
            ShowWarning("Jumlah Pembayaran tidak 0 !")

            Me.TextBox3.SelectAll()
            Me.TextBox3.Focus()

            Return False
        End If

        ' A trimmed text equal to "/  /" means only separators and spaces were entered.
        If Me.TextBox4.Text.Trim = "/  /" Then
            ShowWarning("Tanggal tidak boleh kosong !")

            Me.TextBox4.SelectAll()
            Me.TextBox4.Focus()

            Return False
        End If

        ' Shorter than 10 characters means the date is incomplete. For example, "dd/mm/yyyy" is 10
        ' characters long.
        If Me.TextBox4.Text.Length < 10 Then
            ShowWarning("Tanggal wajib diisi !")

            Me.TextBox4.SelectAll()
            Me.TextBox4.Focus()

            Return False
        Else
            ' The parts split on "/" are handed to ValidasiTanggal.
            If Not ValidasiTanggal(Me.TextBox4.Text.Split("/")) Then
                ShowWarning("Tanggal SPT tidak valid !")

                Me.TextBox4.SelectAll()
                Me.TextBox4.Focus()

                Return False
            End If
        End If

        Return True
    End Function

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            ' Checks stop at the first failure, so one click shows at most one warning. Saving
            ' runs before UpadateInduk so the counts include the new row. If UpadateInduk throws,
            ' the SSP row stays saved, the error is shown and the dialog remains open.
            If Me.ValidasiInput() Then
                Me.SimpanData()
                Me.UpadateInduk()

                ShowInfo("Data berhasil disimpan.")
                ' Setting DialogResult closes the modal dialog with OK.
                DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub UpadateInduk()
        Dim ind As New IndukSpt(ACCESS_FILE_PATH)
        Dim bukpot As New BuktiPotong(ACCESS_FILE_PATH)
        Dim setoran As New DataAccess.SuratSetoranPajak(Utility.ACCESS_FILE_PATH)
        Try
            setoran.Open()
            bukpot.Open()

            ' Both counts are taken for the current session before the induk record is read.
            Dim jumSsp As Integer = setoran.GetCountSsp(SESSION_SPT.Id)
            Dim jumBuktiPotong As Integer = bukpot.GetCountBp(SESSION_SPT.Id, True)

            ind.Open()

            Dim data As DataTemplate.PPh42.IndukSpt

            data = ind.GetInduk(SESSION_SPT.Id)

            ' A72 flags whether any SSP or bukti potong exists, and A73 is their sum. For example,
            ' 2 SSP and 3 bukti potong give A72 = 1 and A73 = 5.
            If jumSsp > 0 Or jumBuktiPotong > 0 Then
                data.A72 = 1
                data.A73 = jumSsp + jumBuktiPotong
            Else
                data.A72 = 0
                data.A73 = 0
            End If

            ' A result of 0 is treated as failure, and the exception raised here surfaces through
            ' Button4_Click.
            If ind.EditInduk(data) = 0 Then
                Throw New Exception("Gagal Update Induk !")
            End If

        Finally
            ' All three data objects are closed and disposed, whether or not an exception
            ' occurred.
            ind.Close()
            ind.Dispose()
            bukpot.Close()
            bukpot.Dispose()
            setoran.Close()
            setoran.Dispose()
        End Try
    End Sub

    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Enter is turned into Tab to move focus to the next control, and Handled stops the Enter
        ' key from being processed further.
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        ' NumberOnly filters the key first, then Enter is handled as in the other boxes.
        Call NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        Call NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_Leave(sender As Object, e As EventArgs) Handles TextBox3.Leave
        ' Reformats the amount whenever the user leaves the box.
        sender.Text = FormatRupiah(sender.Text, False)
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Call NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        Try
            ' In add mode the list is rebuilt on every leave, which also clears any selection
            ' already made.
            If Me.EditMode Then
                ' In edit mode the list is reloaded only when the KAP differs from the one the list
                ' was loaded for, because reloading drops the current selection.
                If sender.Text <> Me.KapRefKjs Then
                    Call Me.LoadRefKsj()
                End If
            Else
                Call Me.LoadRefKsj()
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub ComboBox1_Leave(sender As Object, e As EventArgs) Handles ComboBox1.Leave
        Try
            ' Refreshes TextBox5 from whichever item is selected when focus leaves the combo.
            Call Me.LoadRefUraian()
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub
End Class
