' Dialog form for entering or editing one Bukti Potong record and its income detail rows, stored
' through the BuktiPotong data-access class. ShowDialog records the mode and record id before the
' form loads. The Load handler then either reads the saved record or prefills the date and
' withholder fields for a new one. Detail rows live in an in-memory list on TplBp, are edited
' through a hidden panel, and are shown in a grid that is rebuilt after each change. Nothing is
' written until Button1 runs ValidasiInput and then InputData. Leaving certain fields also checks
' the slip number for reuse and reads or stores the counterparty's name and address by NPWP.
Imports DataTemplate.PPh42
Imports DataAccess.PPh42
Imports DataAccess
Imports DataTemplate

Namespace PPh42
Public Class Bp7
    ''' <summary>
    ''' Copied into each new detail row's IdJenisPenghasilan in Button5_Click.
    ''' </summary>
    Private IdJenisPenghasilan As Integer = 12
    ''' <summary>
    ''' Stamped on the record only on insert; an update keeps the stored value.
    ''' </summary>
    Private IdFormulir As Integer = 7
    ''' <summary>
    ''' Id of the record to load in edit mode, set by ShowDialog; it stays -1 when the caller omits
    ''' IdDtl.
    ''' </summary>
    Private IdBp As Double
    Private EditMode As Boolean
    ''' <summary>
    ''' The working record for the whole dialog. Load creates a fresh one, LoadDataBp replaces it in
    ''' edit mode, the detail buttons change its DetilBp list, and InputData copies the field values
    ''' into it before saving.
    ''' </summary>
    Private TplBp As BuktiPotongA

    Private TplLampiran As DataTemplate.PPh42.LampiranSpt

    ''' <summary>
    ''' Must be assigned before saving a new record, because InputData reads its Id as the parent
    ''' lampiran; edits never read it.
    ''' </summary>
    Property LampiranSpt() As DataTemplate.PPh42.LampiranSpt
        Get
            Return TplLampiran
        End Get

        Set(ByVal value As DataTemplate.PPh42.LampiranSpt)
            TplLampiran = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the mode and id before calling the base ShowDialog, because the Load handler runs
    ''' inside that call and reads both. Setting them afterwards would load the wrong mode.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal IdDtl As Double = -1) As DialogResult
        EditMode = isEdit
        IdBp = IdDtl
        Return MyBase.ShowDialog
    End Function
    ''' <summary>
    ''' Enter moves focus to the next control like Tab and is marked handled so the text box does
    ''' not process it; most fields below repeat this pattern.
    ''' </summary>
    Private Sub A1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A2.KeyPress
        ' NumberOnly filters the keystroke before the Enter check; its third argument is True only
        ' for the rate field TextBox3, matching the True flag passed to FormatRupiah and
        ' FormatPlainNumber for rates.
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A3_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A4_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A5.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A6.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A39_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A39.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A40_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A40.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A41_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A41.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Derives PPh as bruto times rate divided by 100, e.g. bruto 1,000,000 at rate 10 gives
    ''' 100,000, then formats it into TextBox4. Any parse or format exception is swallowed, so
    ''' TextBox4 keeps its previous text.
    ''' </summary>
    Private Sub HitungOtomatis()
        Try
            TextBox4.Text = FormatRupiah(FormatPlainNumber(TextBox2.Text, False) * FormatPlainNumber(TextBox3.Text, True) / 100, False)

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reformats the bruto text and recalculates PPh, so the amount follows every edit of bruto or
    ''' rate.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        HitungOtomatis()
    End Sub
    Private Sub TextBox3_Leave(sender As Object, e As EventArgs) Handles TextBox3.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        HitungOtomatis()
    End Sub
    ''' <summary>
    ''' Only reformats, so a PPh typed by hand stays until bruto or rate is left again.
    ''' </summary>
    Private Sub TextBox4_Leave(sender As Object, e As EventArgs) Handles TextBox4.Leave
        sender.Text = FormatRupiah(sender.Text, False)
    End Sub

    Private Sub A10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A10.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A8.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub LoadRefIdentitas()
    End Sub

    ''' <summary>
    ''' Checks fields in screen order and stops at the first failure, selecting and focusing the
    ''' offending control so the user lands on it. It returns True only when every check passes,
    ''' including the detail totals.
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
            Dim Bp As New BuktiPotong(ACCESS_FILE_PATH)
            Try
                Bp.Open()
                ' In edit mode the uniqueness check is skipped when the number still equals the
                ' one loaded from storage, so re-saving a record does not collide with itself.
                If (Not EditMode) Or (EditMode And A1.Text.Trim <> TplBp.Nomor) Then

                    If Bp.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                        ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                        A1.SelectAll()
                        A1.Focus()
                        Return False
                    End If
                End If
            Finally
                Bp.Close()
                Bp.Dispose()
            End Try
        End If
        If RemoveFormatNpwp(A2.Text).Trim = "" Then
            ShowWarning("NPWP tidak boleh kosong !")
            A2.SelectAll()
            A2.Focus()
            Return False
        Else
            If Not IsNPWPValid(Npwp9(A2.Text), "", "") Then
                ShowWarning("NPWP tidak valid !")
                A2.SelectAll()
                A2.Focus()
                Return False
            End If
            'cek NPWP sama
            If PROFILE_WP.Npwp = RemoveFormatNpwp(A2.Text).Trim Then
                ShowWarning("NPWP yang dipotong tidak boleh sama dengan NPWP pemotong !")
                A2.SelectAll()
                A2.Focus()
                Return False
            End If

        End If
        If A5.Text.Trim = "" Then
            ShowWarning("Nama tidak boleh kosong !")
            A5.SelectAll()
            A5.Focus()
            Return False
        End If
        If Trim(RemoveFormatNpwp(A10.Text.Trim())) = "" Then
            ShowWarning("NOP tidak boleh kosong !")
            A10.SelectAll()
            A10.Focus()
            Return False
        End If
        If A8.Text.Trim = "" Then
            ShowWarning("Lokasi tidak boleh kosong !")
            A8.SelectAll()
            A8.Focus()
            Return False
        End If
        ' Text consisting only of the separators counts as an empty date; anything shorter than
        ' ten characters fails the dd/mm/yyyy length check below.
        If A39.Text.Trim = "/  /" Then
            ShowWarning("Tanggal tidak boleh kosong !")
            A39.SelectAll()
            A39.Focus()
            Return False
        Else
            If A39.Text.Length < 10 Then
                ShowWarning("Tanggal wajib diisi !")
                A39.SelectAll()
                A39.Focus()
                Return False
            End If
            Dim Dt As String() = A39.Text.Split("/")
            If Not ValidasiTanggal(Dt) Then
                ShowWarning("Tanggal tidak valid !")
                A39.SelectAll()
                A39.Focus()
                Return False
            End If
            ' With the facility box ticked, a date for which ValidasiTanggalCov returns True for
            ' the session's period is rejected.
            If cbx1.Checked And ValidasiTanggalCov(Dt, SESSION_SPT.MasaPjk, SESSION_SPT.ThnPjk) Then
                ShowWarning("Fasilitas tidak dapat digunakan setelah 31 Desember 2021, Diperbarui sesuai Peraturan Menteri Keuangan Republik Indonesia Nomor 83/PMK.03/2021")
                A39.SelectAll()
                A39.Focus()
                Return False
            End If

        End If

        If RemoveFormatNpwp(A40.Text).Trim = "" Then
            ShowWarning("NPWP Pemotong tidak boleh kosong !")
            A40.SelectAll()
            A40.Focus()
            Return False
        Else
            If Not IsNPWPValid(Npwp9(A40.Text), "", "") Then
                ShowWarning("NPWP Pemotong tidak valid !")
                A40.SelectAll()
                A40.Focus()
                Return False
            End If

        End If

        If A41.Text.Trim = "" Then
            ShowWarning("Nama Pemotong tidak boleh kosong !")
            A41.SelectAll()
            A41.Focus()
            Return False
        End If

        Dim _JumlahBruto As Double = 0
        Dim _JumlahPPh As Double = 0

        ' Totals come from the in-memory detail rows, not the entry panel, so a row still open in
        ' the panel does not count.
        For Each vDetil As DetilBuktiPotongA In TplBp.DetilBp
            _JumlahBruto += vDetil.Bruto
            _JumlahPPh += vDetil.PPh
        Next

        If _JumlahBruto = 0 Then
            ShowWarning("Jumlah Bruto tidak boleh kosong !")
            Return False
        End If
        ' A zero PPh total is accepted only when cbx1 is ticked; a zero bruto total is always
        ' rejected.
        If Not cbx1.Checked Then
            If _JumlahPPh = 0 Then
                ShowWarning("Jumlah PPh tidak boleh kosong ")
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Copies the form into TplBp, recomputes totals from the detail rows and writes the record on
    ''' one open connection. Text fields go through AddQuoteOnSql and NPWPs through
    ''' RemoveFormatNpwp. A write that reports 0 rows throws, and Button1_Click shows that error
    ''' while the dialog stays open.
    ''' </summary>
    Private Sub InputData()
        Dim Bp As New BuktiPotong(ACCESS_FILE_PATH)

        Try
            Bp.Open()
            TplBp.Nomor = AddQuoteOnSql(A1.Text)
            TplBp.Npwp = RemoveFormatNpwp(A2.Text)
            TplBp.Nama = AddQuoteOnSql(A5.Text.ToUpper)
            TplBp.Alamat = AddQuoteOnSql(A6.Text.ToUpper)
            TplBp.Tanggal = A39.Text
            TplBp.NpwpPemotong = RemoveFormatNpwp(A40.Text)
            TplBp.NamaPemotong = AddQuoteOnSql(A41.Text.ToUpper)
            TplBp.Nop = AddQuoteOnSql(A10.Text.Trim())
            TplBp.Lokasi = AddQuoteOnSql(A8.Text.ToUpper)
            ' The checkbox is stored as 1 or 0.
            TplBp.FasilitasCovid = If(cbx1.Checked, 1, 0)

            Dim _JumlahBruto As Double = 0
            Dim _JumlahPPh As Double = 0

            For Each vDetil As DetilBuktiPotongA In TplBp.DetilBp
                _JumlahBruto += vDetil.Bruto
                _JumlahPPh += vDetil.PPh
            Next

            TplBp.JumlahBruto = _JumlahBruto
            TplBp.JumlahPPh = _JumlahPPh

            If EditMode Then
                If Bp.UpdateBpA(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
            Else
                ' Only inserts set the parent lampiran and form id; updates leave them as loaded.
                TplBp.IdLampiran = TplLampiran.Id
                TplBp.IdFormulir = IdFormulir
                If Bp.SimpanBpA(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
                ' Reads the new id back before the Finally block closes the connection, since
                ' GetIdentity is called on the same open Bp instance.
                TplBp.Id = Bp.GetIdentity
            End If
        Finally
            Bp.Close()
            Bp.Dispose()
        End Try

    End Sub


    ''' <summary>
    ''' Sets DialogResult to OK only after a successful save, which closes the modal dialog; a
    ''' validation failure or exception leaves it open.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If ValidasiInput() Then
                InputData()
                ShowInfo("Data berhasil disimpan.")
                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub
    Private Sub ClearDetilInputan()
        TextBox2.Text = ""
        ' Each new detail row starts with the TARIF42.SewaTanah rate formatted as a rate, while
        ' bruto and PPh start blank.
        TextBox3.Text = FormatRupiah(TARIF42.SewaTanah, True)
        TextBox4.Text = ""
    End Sub

    ''' <summary>
    ''' The first branch hides cbx1 for periods before the earliest tax year and month tested. The
    ''' second branch enables and unticks it for the range named in its condition. Any later period
    ''' shows it disabled. TplBp is recreated here so every opening of the form starts with an empty
    ''' detail list.
    ''' </summary>
    Private Sub Bp4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Panel1.Visible = False
            If SESSION_SPT.ThnPjk < 2020 Or (SESSION_SPT.MasaPjk < 3 And SESSION_SPT.ThnPjk = 2020) Then

                cbx1.Visible = False
            Else
                If (SESSION_SPT.MasaPjk >= 3 And SESSION_SPT.MasaPjk <= 12 And SESSION_SPT.ThnPjk = 2020) Or (SESSION_SPT.ThnPjk = 2021) Then
                    cbx1.Enabled = True
                    cbx1.Checked = False
                Else
                    cbx1.Enabled = False
                End If
            End If

            TplBp = New BuktiPotongA
            LoadRefIdentitas()
            If EditMode Then
                LoadDataBp()
            Else
                ' A new record's date defaults to the first day of the session's tax month, with
                ' the month padded to two digits, e.g. month 3 gives "01/03/" followed by the
                ' year.
                A39.Text = "01/" & SESSION_SPT.MasaPjk.ToString.PadLeft(2, "0") & "/" & SESSION_SPT.ThnPjk
                A40.Text = PROFILE_WP.NpwpBp
                A41.Text = PROFILE_WP.NamaBp
            End If
            A41.SelectAll()
            A41.Focus()
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces TplBp with the stored record and fills the controls from it. Values are assigned as
    ''' stored, without the formatting InputData applies on save.
    ''' </summary>
    Private Sub LoadDataBp()
        Dim Bp As New BuktiPotong(ACCESS_FILE_PATH)
        Dim Dt As New DataTable

        Try
            Bp.Open()
            TplBp = Bp.GetBpA(IdBp)
            A1.Text = TplBp.Nomor
            A2.Text = TplBp.Npwp
            A5.Text = TplBp.Nama
            A6.Text = TplBp.Alamat
            A10.Text = TplBp.Nop
            A8.Text = TplBp.Lokasi
            A39.Text = TplBp.Tanggal
            A40.Text = TplBp.NpwpPemotong
            A41.Text = TplBp.NamaPemotong
            cbx1.Checked = TplBp.FasilitasCovid
            RefreshDataGridDetilBp()
            ' The add button stays disabled while a detail row exists; Button3_Click re-enables it
            ' once the list is empty.
            If TplBp.DetilBp.Count > 0 Then
                Button4.Enabled = False
            End If
        Finally
            Bp.Close()
            Bp.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from TplBp.DetilBp on every call. Convert's table loses four columns not
    ''' shown in the grid, and an empty list gets a table with IdDetilBp, Bruto, Tarif and PPh
    ''' columns so the grid keeps its headers.
    ''' </summary>
    Private Sub RefreshDataGridDetilBp()
        Dim Dt As DataTable
        If TplBp.DetilBp.Count > 0 Then
            Dt = Convert(TplBp.DetilBp)
            Dt.Columns.Remove("Uraian")
            Dt.Columns.Remove("Opsi")
            Dt.Columns.Remove("IdBp")
            Dt.Columns.Remove("idJenisPenghasilan")
        Else
            Dt = New DataTable
            Dt.Columns.Add("IdDetilBp")
            Dt.Columns.Add("Bruto")
            Dt.Columns.Add("Tarif")
            Dt.Columns.Add("PPh")
        End If
        DataGridView1.DataSource = Dt
        DataGridView1.Refresh()

    End Sub

    ''' <summary>
    ''' Tells Button5_Click whether the panel is updating an existing row, chosen through Button2,
    ''' or adding a new one through Button4.
    ''' </summary>
    Private EditModeDetilBp As Boolean = False
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            EditModeDetilBp = False
            ClearDetilInputan()
            Panel1.Visible = True
            TextBox2.Focus()

        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the entry panel and discards its contents without touching TplBp.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Panel1.Visible = False
    End Sub
    ''' <summary>
    ''' IdDetilBp of the row opened by Button2; Button5 matches detail rows against it.
    ''' </summary>
    Private IdDetilBpEdit As String
    ''' <summary>
    ''' Validates the panel, then either updates the matching detail row in place or appends a new
    ''' one, and redraws the grid. Every exit path before the update leaves TplBp.DetilBp unchanged.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim NewDtl As New DetilBuktiPotongA
        Try
            If TextBox2.Text.Trim = "" Then
                ShowWarning("Jumlah Bruto tidak boleh kosong !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            End If
            If CDbl(TextBox2.Text) <= 0 Then
                ShowWarning("Jumlah Bruto tidak boleh 0 !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            End If
            If TextBox3.Text.Trim = "" Then
                ShowWarning("Tarif tidak boleh kosong !")
                TextBox3.SelectAll()
                TextBox3.Focus()
                Exit Sub
            End If
            If TextBox4.Text.Trim = "" Then
                ShowWarning("PPh tidak boleh kosong !")
                TextBox4.SelectAll()
                TextBox4.Focus()
                Exit Sub
            End If
            ' Rejects a row whose PPh exceeds its bruto, e.g. bruto 100 with PPh 150.
            If CDbl(TextBox2.Text) < CDbl(TextBox4.Text) Then
                ShowWarning("Jumlah Bruto tidak boleh lebih kecil dari PPh !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            End If


            If EditModeDetilBp Then
                NewDtl.IdDetilBp = IdDetilBpEdit
                ' Stops at the first detail whose IdDetilBp matches, so only one row is updated
                ' per save.
                For Each vDetil As DetilBuktiPotongA In TplBp.DetilBp
                    If vDetil.IdDetilBp = IdDetilBpEdit Then
                        vDetil.Uraian = AddQuoteOnSql("Penghasilan dari persewaan tanah bangunan")
                        vDetil.Bruto = FormatPlainNumber(TextBox2.Text, False)
                        vDetil.Tarif = FormatPlainNumber(TextBox3.Text, True)
                        vDetil.PPh = FormatPlainNumber(TextBox4.Text, False)
                        Exit For
                    End If
                Next
            Else
                NewDtl.IdBp = TplBp.Id
                NewDtl.IdJenisPenghasilan = IdJenisPenghasilan
                NewDtl.Uraian = AddQuoteOnSql("Penghasilan dari persewaan tanah bangunan")
                NewDtl.Bruto = FormatPlainNumber(TextBox2.Text, False)
                NewDtl.Tarif = FormatPlainNumber(TextBox3.Text, True)
                NewDtl.PPh = FormatPlainNumber(TextBox4.Text, False)

                TplBp.DetilBp.Add(NewDtl)
            End If
            Panel1.Visible = False
            RefreshDataGridDetilBp()
            If TplBp.DetilBp.Count > 0 Then
                Button4.Enabled = False
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Selects the whole row on any cell entry, so SelectedRows is populated for Button2 and
    ''' Button3.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        sender.Rows(e.RowIndex).Selected = True
    End Sub

    ''' <summary>
    ''' Opens the first selected grid row in the panel for editing, reformatting its values the same
    ''' way the Leave handlers do.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                EditModeDetilBp = True
                IdDetilBpEdit = DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("IdDetilBp").Value
                Panel1.Visible = True
                TextBox2.Text = FormatRupiah(DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("Bruto").Value, False)
                TextBox3.Text = FormatRupiah(DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("Tarif").Value, True)
                TextBox4.Text = FormatRupiah(DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("Pph").Value, False)
                TextBox2.Focus()
            End If

        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                If ShowConfirmYesNo("Anda yakin menghapus data diatas ?") = DialogResult.Yes Then
                    ' For each selected grid row, removes the first detail with the same
                    ' IdDetilBp. Exit For follows the removal immediately, so the list being
                    ' enumerated is not touched again after it changes.
                    For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                        For Each vDetil As DetilBuktiPotongA In TplBp.DetilBp
                            If vDetil.IdDetilBp = DataGridView1.Rows(DataGridView1.SelectedRows.Item(i).Index).Cells("IdDetilBp").Value Then
                                TplBp.DetilBp.Remove(vDetil)
                                Exit For
                            End If
                        Next
                    Next
                    RefreshDataGridDetilBp()
                End If
            End If
            ' Runs whether or not anything was deleted, re-enabling the add button whenever the
            ' list is empty.
            If TplBp.DetilBp.Count < 1 Then
                Button4.Enabled = True
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Only for a new record, fills name and address from a stored counterparty with the same
    ''' stripped NPWP; edit mode never overwrites loaded values.
    ''' </summary>
    Private Sub A2_Leave(sender As Object, e As EventArgs) Handles A2.Leave
        Dim lwn As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim tplLawan As New DataTemplate.LawanTransaksi

        Try
            lwn.Open()
            If Not EditMode Then
                If lwn.IsLawanTransaksiExist(RemoveFormatNpwp(sender.Text)) Then
                    tplLawan = lwn.GetLawanTransaksi(RemoveFormatNpwp(sender.Text))
                    A5.Text = tplLawan.Nama
                    A6.Text = tplLawan.Alamat
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            lwn.Close()
            lwn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts or updates the counterparty record as soon as the address field is left with a valid
    ''' NPWP, whether or not the slip is saved later.
    ''' </summary>
    Private Sub A6_Leave(sender As Object, e As EventArgs) Handles A6.Leave
        If Not IsNPWPValid(Npwp9(A2.Text)) Then Exit Sub
        Dim lwn As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim tplLawan As New DataTemplate.LawanTransaksi

        Try
            lwn.Open()
            tplLawan.Npwp = RemoveFormatNpwp(A2.Text)
            tplLawan.Nama = AddQuoteOnSql(A5.Text)
            tplLawan.Alamat = AddQuoteOnSql(A6.Text)

            ' Stored counterparty rows are looked up by the stripped NPWP, so one NPWP maps to one
            ' stored name and address.
            If lwn.IsLawanTransaksiExist(RemoveFormatNpwp(A2.Text)) Then
                lwn.UpdateLawanTransaksi(tplLawan)
            Else
                lwn.InsertLawanTransaksi(tplLawan)
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            lwn.Close()
            lwn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the slip-number reuse check from ValidasiInput on focus loss, but only warns and
    ''' refocuses; the save path checks again.
    ''' </summary>
    Private Sub A1_Leave(sender As Object, e As EventArgs) Handles A1.Leave
        Dim Bp As New BuktiPotong(ACCESS_FILE_PATH)
        Try
            Bp.Open()
            If (Not EditMode) Or (EditMode And A1.Text.Trim <> TplBp.Nomor) Then

                If Bp.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            Bp.Close()
            Bp.Dispose()
        End Try
    End Sub
End Class
End Namespace
