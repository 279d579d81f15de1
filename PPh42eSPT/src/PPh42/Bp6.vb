' Dialog form for entering or editing one withholding slip whose tax is split into two detail
' rows, income type 10 and 11, each holding a gross amount, a rate and a tax, plus header totals.
' The caller sets LampiranSpt and opens the form through the ShowDialog overload, which records
' the mode and slip id before the Load handler either reads the stored slip or fills defaults from
' the tariff, session and profile globals. While the user types, Enter moves focus onward, and
' Leave handlers reformat amounts and recompute each row's tax and the two totals. The save button
' runs ValidasiInput and then InputData, which writes the slip through the PPh42 data access
' class. Leaving the NPWP and address fields separately reads and upserts the counterparty record.
Namespace PPh42
Public Class Bp6

    Private IdJenisPenghasilan As Integer = 1
    ''' <summary>
    ''' Stamped onto the slip only when a new slip is saved in InputData; edits keep whatever form
    ''' id the stored slip already has.
    ''' </summary>
    Private IdFormulir As Integer = 6
    ''' <summary>
    ''' Id of the slip to read in edit mode, set by ShowDialog before Load runs; it stays -1 when
    ''' the caller omits it.
    ''' </summary>
    Private IdBp As Double
    Private EditMode As Boolean
    ''' <summary>
    ''' Slip being built or edited. Load creates an empty one, and LoadDataBp replaces it with the
    ''' stored slip. Its Nomor is then the stored number that the duplicate checks compare against.
    ''' </summary>
    Private TplBp As DataTemplate.PPh42.BuktiPotongA
    Private TplLampiran As DataTemplate.PPh42.LampiranSpt
    ''' <summary>
    ''' Must be set before a new slip is saved, because InputData copies TplLampiran.Id into the
    ''' slip's IdLampiran.
    ''' </summary>
    Public Property LampiranSpt As DataTemplate.PPh42.LampiranSpt
        Set(value As DataTemplate.PPh42.LampiranSpt)
            TplLampiran = value
        End Set
        Get
            Return TplLampiran
        End Get
    End Property

    ''' <summary>
    ''' Open the form through this overload so EditMode and IdBp are set before the Load event reads
    ''' them. Calling the base ShowDialog directly leaves the form in new-slip mode.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal IdDtl As Double = -1) As DialogResult
        EditMode = isEdit
        IdBp = IdDtl
        Return MyBase.ShowDialog()
    End Function

    Private Sub A1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A1.KeyPress
        ' Enter is turned into a Tab keystroke and the key is consumed, so Enter walks through the
        ' fields in tab order instead of reaching the control.
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A2.KeyPress
        ' The key is filtered by NumberOnly first, so the Enter check that follows sees whatever
        ' that filter leaves in e.
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A5_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A5.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A6_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A6.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A7_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A7.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A9_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A9.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A11_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A11.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A13_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A13.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Enter on the second row's tax skips straight to the date field with its text
            ' selected, instead of following the tab order.
            A39.SelectAll()
            A39.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub A39_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A39.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A8_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A8.KeyPress
        ' Rate fields pass True as NumberOnly's third argument, while the amount fields pass
        ' False.
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A12_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A12.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

#Region "Hitung"
    ''' <summary>
    ''' Row tax for type 10 is gross times rate over 100. For example, a gross of 1,000,000 at rate
    ''' 2 gives 20,000 in A9. If either field cannot be converted, the exception is swallowed and A9
    ''' keeps its previous text.
    ''' </summary>
    Private Sub Hitung1a()
        Try
            A9.Text = FormatRupiah(CDbl(FormatPlainNumber(A7.Text, False)) * CDbl(FormatPlainNumber(A8.Text, True)) / 100, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same formula for the type 11 row: A11 times A12 over 100, written to A13.
    ''' </summary>
    Private Sub Hitung1b()
        Try
            A13.Text = FormatRupiah(CDbl(FormatPlainNumber(A11.Text, False)) * CDbl(FormatPlainNumber(A12.Text, True)) / 100, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A37 is the sum of both gross amounts and A38 the sum of both row taxes. For example, rows of
    ''' 1,000,000 and 500,000 give 1,500,000. Conversion errors leave both totals unchanged.
    ''' </summary>
    Private Sub HitungJumlah()
        Try
            A37.Text = FormatRupiah(CDbl(FormatPlainNumber(A7.Text, False)) + CDbl(FormatPlainNumber(A11.Text, True)), False)
            A38.Text = FormatRupiah(CDbl(FormatPlainNumber(A9.Text, False)) + CDbl(FormatPlainNumber(A13.Text, True)), False)
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Leave"
    ''' <summary>
    ''' Order matters here. The field is reformatted first, then the row tax is recomputed, and only
    ''' then the totals. The totals read A9, so they must run after Hitung1a to reflect the new tax.
    ''' </summary>
    Private Sub A7_Leave(sender As Object, e As System.EventArgs) Handles A7.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Hitung1a()

        HitungJumlah()
    End Sub

    ''' <summary>
    ''' A hand-edited tax is kept as typed and not recomputed from the rate; only the totals follow
    ''' it.
    ''' </summary>
    Private Sub A9_Leave(sender As Object, e As System.EventArgs) Handles A9.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        HitungJumlah()
    End Sub

    Private Sub A11_Leave(sender As Object, e As System.EventArgs) Handles A11.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        Hitung1b()
        HitungJumlah()
    End Sub

    Private Sub A13_Leave(sender As Object, e As System.EventArgs) Handles A13.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        HitungJumlah()
    End Sub

    Private Sub A8_Leave(sender As Object, e As System.EventArgs) Handles A8.Leave
        ' Rates are formatted with True, the flag the rate fields use throughout the form.
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung1a()
        HitungJumlah()
    End Sub

    Private Sub A12_Leave(sender As Object, e As System.EventArgs) Handles A12.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung1b()
        HitungJumlah()
    End Sub
#End Region

    Private Sub A40_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A40.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A41_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A41.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' An exception from reading the stored slip ends up in the catch here and is shown to the
    ''' user, leaving the fields as far as they were filled.
    ''' </summary>
    Private Sub Bp5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            TplBp = New DataTemplate.PPh42.BuktiPotongA()
            LoadRefIdentitas()

            If EditMode = True Then
                LoadDataBp()
            Else
                ' New slips start with the configured rates for the two share types and the
                ' withholder identity from the profile.
                A8.Text = FormatRupiah(TARIF42.SahamPendiri, True)
                A12.Text = FormatRupiah(TARIF42.SahamBukanPendiri, True)
                ' The default date is the first day of the session's tax period, with the month
                ' padded to two digits. For example, MasaPjk 3 gives "01/03/" followed by the tax
                ' year.
                A39.Text = "01/" & SESSION_SPT.MasaPjk.ToString.PadLeft(2, "0"c) & "/" & SESSION_SPT.ThnPjk
                A40.Text = PROFILE_WP.NpwpBp
                A41.Text = PROFILE_WP.NamaBp
            End If

            ' Focus always starts on the withholder name, in both modes.
            A41.SelectAll()
            A41.Focus()
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub LoadRefIdentitas()
    End Sub

    ''' <summary>
    ''' Fills the header fields from the stored slip, then places each detail row into its row of
    ''' fields by income type. The connection is closed in the Finally; there is no Catch, so errors
    ''' reach the Load handler.
    ''' </summary>
    Private Sub LoadDataBp()
        Dim dal As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            dal.Open()
            TplBp = dal.GetBpA(IdBp)
            A1.Text = TplBp.Nomor
            A2.Text = TplBp.Npwp
            A5.Text = TplBp.Nama
            A6.Text = TplBp.Alamat
            ' The totals shown come from the stored header and are only recomputed once a gross,
            ' rate or tax field is left.
            A37.Text = FormatRupiah(TplBp.JumlahBruto, False)
            A38.Text = FormatRupiah(TplBp.JumlahPPh, False)
            A39.Text = TplBp.Tanggal
            A40.Text = TplBp.NpwpPemotong
            A41.Text = TplBp.NamaPemotong

            Dim Dtl As DataTemplate.PPh42.DetilBuktiPotongA

            For Each Dtl In TplBp.DetilBp
                ' Detail rows with any income type other than 10 or 11 are ignored and do not
                ' appear in any field.
                Select Case Dtl.IdJenisPenghasilan
                    Case 10
                        A7.Text = FormatRupiah(Dtl.Bruto, False)
                        A8.Text = FormatRupiah(Dtl.Tarif, True)
                        A9.Text = FormatRupiah(Dtl.PPh, False)
                    Case 11
                        A11.Text = FormatRupiah(Dtl.Bruto, False)
                        A12.Text = FormatRupiah(Dtl.Tarif, True)
                        A13.Text = FormatRupiah(Dtl.PPh, False)
                End Select
            Next

        Finally
            dal.Close()
            dal.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The dialog result is set only after validation passes and the save returns normally. A
    ''' failed save throws into the catch, so the form stays open with its entries.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ValidasiInput() Then
                InputData()

                ShowInfo("Data berhasil disimpan.")
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

#Region "Validasi"
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure. Each failure warns, selects and
    ''' focuses the offending field, and returns False. The number check opens its own connection to
    ''' look for duplicates.
    ''' </summary>
    Private Function ValidasiInput() As Boolean
        If SESSION_SPT Is Nothing Then
            ShowWarning("Session Anda sudah habis. Silahkan pilih SPT lagi !")
            Return False
        End If

        If A1.Text.Trim = "" Then
            ShowWarning("Nomor Bukti Potong tidak boleh kosong !")
            A1.SelectAll()
            A1.Focus()
            Return False
        Else
            Dim dal As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
            Try
                dal.Open()
                ' A new slip always checks for a duplicate number. An edited slip checks only when
                ' its number differs from the stored one, so saving an unchanged number does not
                ' clash with itself.
                If EditMode = False Or (EditMode = True And A1.Text.Trim <> TplBp.Nomor) Then
                    If dal.IsNomorBuktiPotongExist(A1.Text.Trim) = True Then
                        ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                        A1.SelectAll()
                        A1.Focus()
                        Return False
                    End If
                End If
            Finally
                dal.Close()
                dal.Dispose()
            End Try
        End If

        If RemoveFormatNpwp(A2.Text).Trim = "" Then
            ShowWarning("NPWP tidak boleh kosong !")
            A2.SelectAll()
            A2.Focus()
            Return False
        ElseIf IsNPWPValid(Npwp9(A2.Text), "", "") = False Then
            ShowWarning("NPWP tidak valid !")
            A2.SelectAll()
            A2.Focus()
            Return False
        ElseIf PROFILE_WP.Npwp = RemoveFormatNpwp(A2.Text).Trim Then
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
            ShowWarning("Tanggal tidak boleh kosong !")
            A39.SelectAll()
            A39.Focus()
            Return False
        ElseIf A39.Text.Length < 10 Then
            ShowWarning("Tanggal wajib diisi !")
            A39.SelectAll()
            A39.Focus()
            Return False
        Else
            ' The day, month and year parts are checked first as a calendar date, then against the
            ' session's tax month and year.
            Dim arrTgl() As String = A39.Text.Split("/"c)
            If ValidasiTanggal(arrTgl) = False Then
                ShowWarning("Tanggal tidak valid !")
                A39.SelectAll()
                A39.Focus()
                Return False
            Else
                If ValidasiTanggalBp(arrTgl, SESSION_SPT.MasaPjk, SESSION_SPT.ThnPjk) = False Then
                    ShowWarning("Tanggal Pemungutan / Pemotongan tidak valid !")
                    A39.SelectAll()
                    A39.Focus()
                    Return False
                Else
                    If RemoveFormatNpwp(A40.Text).Trim = "" Then
                        ShowWarning("NPWP Pemotong tidak boleh kosong !")
                        A40.SelectAll()
                        A40.Focus()
                        Return False
                    ElseIf IsNPWPValid(Npwp9(A40.Text), "", "") = False Then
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
                        ShowWarning("Jumlah Bruto tidak boleh 0 !")
                        A37.SelectAll()
                        A37.Focus()
                        Return False
                    ElseIf A38.Text.Trim = "" Then
                        ShowWarning("PPh tidak boleh kosong !")
                        A38.SelectAll()
                        A38.Focus()
                        Return False
                    ElseIf CDbl(A37.Text) < CDbl(A38.Text) Then
                        ShowWarning("Jumlah Bruto tidak boleh lebih kecil dari PPh !")
                        A37.SelectAll()
                        A37.Focus()
                        Return False
                    Else
                        Return True
                    End If
                End If
            End If
        End If
    End Function
#End Region

#Region "Things To Do"
    ''' <summary>
    ''' Copies the form into TplBp and saves it through the data access class. Edits update the
    ''' existing detail rows in place; new slips get exactly two fresh rows, for types 10 and 11. A
    ''' zero result from either save call is turned into an exception for the caller to show.
    ''' </summary>
    Private Sub InputData()
        Dim dal As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            dal.Open()

            ' Free-text fields go through AddQuoteOnSql, names and addresses are upper-cased, and
            ' NPWPs are stored with formatting removed.
            TplBp.Nomor = AddQuoteOnSql(A1.Text)
            TplBp.Npwp = RemoveFormatNpwp(A2.Text)
            TplBp.Nama = AddQuoteOnSql(A5.Text.ToUpper)
            TplBp.Alamat = AddQuoteOnSql(A6.Text.ToUpper)
            ' These totals are provisional. Both branches below overwrite them with sums taken
            ' from the detail rows.
            TplBp.JumlahBruto = FormatPlainNumber(A37.Text, False)
            TplBp.JumlahPPh = FormatPlainNumber(A38.Text, False)
            TplBp.Tanggal = A39.Text
            TplBp.NpwpPemotong = RemoveFormatNpwp(A40.Text)
            TplBp.NamaPemotong = AddQuoteOnSql(A41.Text.ToUpper)

            If EditMode = True Then
                Dim Total1 As Double
                Dim Total2 As Double
                ' Only detail rows already on the stored slip are updated; a type missing from the
                ' stored slip is not added here.
                For Each Dtl As DataTemplate.PPh42.DetilBuktiPotongA In TplBp.DetilBp
                    Select Case Dtl.IdJenisPenghasilan
                        Case 10
                            Dtl.Bruto = FormatPlainNumber(A7.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A8.Text, True)
                            Dtl.PPh = FormatPlainNumber(A9.Text, False)
                        Case 11
                            Dtl.Bruto = FormatPlainNumber(A11.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A12.Text, True)
                            Dtl.PPh = FormatPlainNumber(A13.Text, False)
                    End Select
                    ' The totals include every detail row, including any row of a type the Select
                    ' does not touch.
                    Total1 += Dtl.Bruto
                    Total2 += Dtl.PPh
                Next
                TplBp.JumlahBruto = Total1
                TplBp.JumlahPPh = Total2

                ' Update returning zero means nothing was written, which is reported as a failed
                ' save.
                If dal.UpdateBpA(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
            Else
                TplBp.IdFormulir = IdFormulir
                TplBp.IdLampiran = TplLampiran.Id
                Dim Dtl As DataTemplate.PPh42.DetilBuktiPotongA

                Dim Total1 As Double
                Dim Total2 As Double
                ' The detail list is emptied first, so the new slip carries only the two rows
                ' built below.
                TplBp.DetilBp.Clear()
                For IdJenis As Integer = 10 To 11
                    Dtl = New DataTemplate.PPh42.DetilBuktiPotongA
                    ' The detail rows take the slip's Id as it stands before SimpanBpA runs.
                    Dtl.IdBp = TplBp.Id
                    Dtl.IdJenisPenghasilan = IdJenis

                    Select Case IdJenis
                        Case 10
                            Dtl.Uraian = "Saham Pendiri"
                            Dtl.Bruto = FormatPlainNumber(A7.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A8.Text, True)
                            Dtl.PPh = FormatPlainNumber(A9.Text, False)
                        Case 11
                            Dtl.Uraian = "Bukan Saham Pendiri"
                            Dtl.Bruto = FormatPlainNumber(A11.Text, False)
                            Dtl.Tarif = FormatPlainNumber(A12.Text, True)
                            Dtl.PPh = FormatPlainNumber(A13.Text, False)
                    End Select
                    ' For example, gross amounts of 1,000,000 and 500,000 with taxes of 20,000 and
                    ' 5,000 give header totals of 1,500,000 and 25,000.
                    Total1 += Dtl.Bruto
                    Total2 += Dtl.PPh
                    TplBp.DetilBp.Add(Dtl)
                Next
                TplBp.JumlahBruto = Total1
                TplBp.JumlahPPh = Total2

                If dal.SimpanBpA(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
            End If
        Finally
            dal.Close()
            dal.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' In new-slip mode only, a known NPWP pre-fills name and address from the stored counterparty.
    ''' In edit mode the loaded values are left alone.
    ''' </summary>
    Private Sub A2_Leave(sender As Object, e As System.EventArgs) Handles A2.Leave
        Dim dal As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim Ltr As New DataTemplate.LawanTransaksi
        Try
            dal.Open()
            If EditMode = False Then
                If dal.IsLawanTransaksiExist(RemoveFormatNpwp(sender.Text)) Then
                    Ltr = dal.GetLawanTransaksi(RemoveFormatNpwp(sender.Text))
                    A5.Text = Ltr.Nama
                    A6.Text = Ltr.Alamat
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            dal.Close()
            dal.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Once the address is left and the NPWP passes validation, the counterparty is inserted or
    ''' updated with the current name and address. This happens even if the slip itself is never
    ''' saved.
    ''' </summary>
    Private Sub A6_Leave(sender As Object, e As System.EventArgs) Handles A6.Leave
        If Not IsNPWPValid(Npwp9(A2.Text)) Then Exit Sub
        Dim dal As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim Ltr As New DataTemplate.LawanTransaksi
        Try
            dal.Open()
            Ltr.Npwp = RemoveFormatNpwp(A2.Text)
            Ltr.Nama = AddQuoteOnSql(A5.Text)
            Ltr.Alamat = AddQuoteOnSql(A6.Text)
            If dal.IsLawanTransaksiExist(RemoveFormatNpwp(A2.Text)) Then
                dal.UpdateLawanTransaksi(Ltr)
            Else
                dal.InsertLawanTransaksi(Ltr)
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            dal.Close()
            dal.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Gives an early duplicate-number warning using the same rule as ValidasiInput. Here it only
    ''' warns and refocuses; the save-time check is what blocks the save.
    ''' </summary>
    Private Sub A1_Leave(sender As Object, e As System.EventArgs) Handles A1.Leave
        Dim dal As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            dal.Open()
            If EditMode = False Or (EditMode = True And A1.Text.Trim <> TplBp.Nomor) Then
                If dal.IsNomorBuktiPotongExist(A1.Text.Trim) = True Then
                    ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            dal.Close()
            dal.Dispose()
        End Try
    End Sub
#End Region
End Class
End Namespace
