' Dialog for entering or editing one bukti potong record held in TplBp, together with its detail
' rows. The caller sets LampiranSpt and calls ShowDialog(isEdit, id). The Load handler then either
' reads the stored record through LoadDataBp or prefills the date and withholder fields. Detail
' rows are typed into Panel1 (TextBox2 to TextBox4), kept only in TplBp.DetilBp and shown in
' DataGridView1. Nothing is written to the database until Button1 runs ValidasiInput and then
' InputData. Leaving A1, A2 or A6 also queries the database: A1 checks for a duplicate number, and
' A2 and A6 read or write a counterparty keyed by NPWP.
Imports DataTemplate.PPh42
Imports DataAccess.PPh42
Imports DataTemplate
Imports DataAccess


Namespace PPh42
Public Class Bp19
    ''' <summary>
    ''' Stamped onto every new detail row in Button5_Click.
    ''' </summary>
    Private IdJenisPenghasilan As Integer = 34
    ''' <summary>
    ''' Copied onto the record only when a new record is saved; an update leaves the stored value
    ''' alone.
    ''' </summary>
    Private IdFormulir As Integer = 19

    ''' <summary>
    ''' Comes from ShowDialog and is -1 when no id is given. Only LoadDataBp reads it, and only in
    ''' edit mode.
    ''' </summary>
    Private IdBp As Double
    Private EditMode As Boolean
    ''' <summary>
    ''' In-memory record. Load creates it fresh, and LoadDataBp replaces it with the stored one in
    ''' edit mode. Its DetilBp list is what validation sums and what save totals.
    ''' </summary>
    Private TplBp As DataTemplate.PPh42.BuktiPotongA

    ''' <summary>
    ''' Set by Button2 and read by Button5 while EditModeDetilBp is True, to find the row being
    ''' changed.
    ''' </summary>
    Private IdDetilBpEdit As String
    Private EditModeDetilBp As Boolean = False

    ''' <summary>
    ''' Must be assigned before a new record is saved, because InputData reads its Id.
    ''' </summary>
    Private TplLampiran As DataTemplate.PPh42.LampiranSpt

    Public Property LampiranSpt() As DataTemplate.PPh42.LampiranSpt
        Get
            Return TplLampiran
        End Get
        Set(ByVal value As DataTemplate.PPh42.LampiranSpt)
            TplLampiran = value
        End Set
    End Property

    ''' <summary>
    ''' Mode and id are stored before calling the base ShowDialog because the Load handler runs
    ''' inside that call and reads them.
    ''' </summary>
    Public Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal IdDtl As Double = -1) As System.Windows.Forms.DialogResult
        EditMode = isEdit
        IdBp = IdDtl
        Return MyBase.ShowDialog()
    End Function

#Region "Input Validation"

    ''' <summary>
    ''' Enter moves focus to the next control by sending Tab. Marking the key handled stops the
    ''' textbox from processing Enter itself. The other KeyPress handlers repeat this pattern.
    ''' </summary>
    Private Sub A1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A2.KeyPress
        ' NumberOnly filters the keystroke before the Enter check runs.
        NumberOnly(e)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A3_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A4_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A5.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A6.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A39_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A39.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A40_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A40.KeyPress
        NumberOnly(e)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A41_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A41.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        NumberOnly(e)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Passes True as the third argument, the same flag this tariff field uses with
        ' FormatRupiah and FormatPlainNumber.
        NumberOnly(e, , True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        NumberOnly(e)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' PPh is computed as bruto times tariff divided by 100. For example, bruto 2000000 and tariff
    ''' 10 give 200000 before FormatRupiah formats it. A parse failure is swallowed, which leaves
    ''' TextBox4 unchanged.
    ''' </summary>
    Private Sub HitungOtomatis()
        Try
            Dim Jumlah_Bruto As Double = FormatPlainNumber(TextBox2.Text)
            Dim Tarif As Double = FormatPlainNumber(TextBox3.Text, True)
            TextBox4.Text = FormatRupiah(Jumlah_Bruto * Tarif / 100)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reformats the bruto field and then recomputes PPh from the current bruto and tariff.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As System.EventArgs) Handles TextBox2.Leave
        sender.Text = FormatRupiah(sender.Text)
        HitungOtomatis()
    End Sub

    Private Sub TextBox3_Leave(sender As Object, e As System.EventArgs) Handles TextBox3.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        HitungOtomatis()
    End Sub

    ''' <summary>
    ''' Only reformats, so a hand-typed PPh stays until bruto or tariff is left again and recomputes
    ''' it.
    ''' </summary>
    Private Sub TextBox4_Leave(sender As Object, e As System.EventArgs) Handles TextBox4.Leave
        sender.Text = FormatRupiah(sender.Text)
    End Sub

#End Region

    Private Sub LoadRefIdentitas()
    End Sub

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure. It shows a warning, focuses the
    ''' offending field and returns False. It returns True only when every check passes.
    ''' </summary>
    Private Function ValidasiInput() As Boolean
        If SESSION_SPT Is Nothing Then
            ShowWarning("Session Anda sudah habis. Silahkan pilih SPT lagi !")
            Return False
        End If

        If (A1.Text.Trim = "") Then
            ShowWarning("Nomor Bukti Potong tidak boleh kosong !")
            A1.SelectAll()
            A1.Focus()
            Return False
        End If

        Dim msDataAccess = New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            msDataAccess.Open()
            ' In edit mode an unchanged number skips the duplicate check, so a record can be saved
            ' under its own number. The Finally block closes the connection even when the Return
            ' inside runs.
            If Not EditMode Or (EditMode And A1.Text.Trim <> TplBp.Nomor) Then
                If msDataAccess.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                    Return False
                End If
            End If
        Finally
            msDataAccess.Close()
            msDataAccess.Dispose()
        End Try

        If (RemoveFormatNpwp(A2.Text).Trim = "") Then
            ShowWarning("NPWP tidak boleh kosong !")
            A2.SelectAll()
            A2.Focus()
            Return False
        End If

        If Not IsNPWPValid(Npwp9(A2.Text)) Then
            ShowWarning("NPWP tidak valid !")
            A2.SelectAll()
            A2.Focus()
            Return False
        End If

        ' A bukti potong cannot be issued to the withholder's own NPWP (PROFILE_WP.Npwp), compared
        ' after formatting is removed.
        If (PROFILE_WP.Npwp = RemoveFormatNpwp(A2.Text).Trim) Then
            ShowWarning("NPWP yang dipotong tidak boleh sama dengan NPWP pemotong !")
            A2.SelectAll()
            A2.Focus()
            Return False
        End If

        If (A5.Text.Trim = "") Then
            ShowWarning("Nama tidak boleh kosong !")
            A5.SelectAll()
            A5.Focus()
            Return False
        End If

        ' Catches a date field that holds only its separators.
        If (A39.Text.Trim = "/  /") Then
            ShowWarning("Tanggal tidak boleh kosong !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        ' A complete date has the dd/mm/yyyy form that Load prefills, which is 10 characters.
        ' Anything shorter is a partly typed date.
        If (A39.Text.Length < 10) Then
            ShowWarning("Tanggal wajib diisi !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        ' The day, month and year parts are passed to ValidasiTanggal and, if the checkbox is
        ' ticked, to ValidasiTanggalCov.
        Dim ListDate As String() = A39.Text.Split(New Char() {"/"c})
        If (ValidasiTanggal(ListDate) = False) Then
            ShowWarning("Tanggal tidak valid !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        ' When cbx1 is ticked, a True result from ValidasiTanggalCov for this date and the
        ' session's period blocks the save.
        If (cbx1.Checked And ValidasiTanggalCov(ListDate, SESSION_SPT.MasaPjk, SESSION_SPT.ThnPjk)) Then
            ShowWarning("Fasilitas tidak dapat digunakan setelah 31 Desember 2021, Diperbarui sesuai Peraturan Menteri Keuangan Republik Indonesia Nomor 83/PMK.03/2021")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        If (RemoveFormatNpwp(A40.Text).Trim = "") Then
            ShowWarning("NPWP Pemotong tidak boleh kosong !")
            A40.SelectAll()
            A40.Focus()
            Return False
        End If

        If Not IsNPWPValid(Npwp9(A40.Text)) Then
            ShowWarning("NPWP Pemotong tidak valid !")
            A40.SelectAll()
            A40.Focus()
            Return False
        End If

        If (A41.Text.Trim = "") Then
            ShowWarning("Nama Pemotong tidak boleh kosong !")
            A41.SelectAll()
            A41.Focus()
            Return False
        End If

        ' The totals come from the in-memory detail rows. With no rows the bruto total is 0 and
        ' the record is rejected, so at least one row with a nonzero bruto is required.
        Dim Jumlah_Bruto As Double = 0
        Dim Jumlah_Pph As Double = 0
        For Each x In TplBp.DetilBp
            Jumlah_Bruto += x.Bruto
            Jumlah_Pph += x.PPh
        Next

        If Jumlah_Bruto = 0 Then
            ShowWarning("Jumlah Bruto tidak boleh kosong !")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Copies the form into TplBp. Text fields pass through AddQuoteOnSql and names are uppercased.
    ''' NPWP values are stored without formatting, and the totals are recomputed from the detail
    ''' rows.
    ''' </summary>
    Private Sub InputData()
        Dim msDataAccess = New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            msDataAccess.Open()

            TplBp.Nomor = AddQuoteOnSql(A1.Text)
            TplBp.Npwp = RemoveFormatNpwp(A2.Text)
            TplBp.Nama = AddQuoteOnSql(A5.Text.ToUpper)
            TplBp.Alamat = AddQuoteOnSql(A6.Text.ToUpper)
            TplBp.Tanggal = A39.Text
            TplBp.NpwpPemotong = RemoveFormatNpwp(A40.Text)
            TplBp.NamaPemotong = AddQuoteOnSql(A41.Text.ToUpper)
            TplBp.FasilitasCovid = CByte(If(cbx1.Checked, 1, 0))

            Dim Jumlah_Bruto As Double = 0
            Dim Jumlah_Pph As Double = 0
            For Each x In TplBp.DetilBp
                Jumlah_Bruto += x.Bruto
                Jumlah_Pph += x.PPh
            Next
            TplBp.JumlahBruto = Jumlah_Bruto
            TplBp.JumlahPPh = Jumlah_Pph

            ' Edit mode updates the existing record. A new record first gets the lampiran id and
            ' form id, is then inserted, and takes its new key from GetIdentity. A zero row count
            ' in either path throws, and Button1_Click shows the error while the dialog stays
            ' open.
            If EditMode Then
                If msDataAccess.UpdateBpA(TplBp) = 0 Then
                    Throw New Exception("Gagal Simpan Bukti Potong !")
                End If
            Else
                TplBp.IdLampiran = TplLampiran.Id
                TplBp.IdFormulir = IdFormulir

                If msDataAccess.SimpanBpA(TplBp) = 0 Then
                    Throw New Exception("Gagal Simpan Bukti Potong !")
                Else
                    TplBp.Id = msDataAccess.GetIdentity
                End If
            End If

        Finally
            msDataAccess.Close()
            msDataAccess.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' DialogResult is set to OK, which closes the modal dialog, only after validation and save
    ''' both succeed.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            If (ValidasiInput() = True) Then
                InputData()
                ShowInfo("Data berhasil disimpan.")
                DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

#Region "Event Listener"

    ''' <summary>
    ''' Resets the panel for a new row, putting the default TARIF42.SewakhususCovid rate into the
    ''' tariff field.
    ''' </summary>
    Private Sub ClearDetilInputan()
        TextBox2.Text = ""
        TextBox3.Text = FormatRupiah(TARIF42.SewakhususCovid, True)
        TextBox4.Text = ""
    End Sub

    ''' <summary>
    ''' Panel1 starts hidden, and TplBp is created before anything reads its DetilBp list. Any
    ''' failure, such as a missing session, is shown through ShowError.
    ''' </summary>
    Private Sub Bp4_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Panel1.Visible = False
            TplBp = New DataTemplate.PPh42.BuktiPotongA
            LoadRefIdentitas()

            If EditMode Then
                LoadDataBp()
            Else
                ' The date defaults to the first day of the session's tax period. For example,
                ' MasaPjk 3 gives "01/03/" followed by ThnPjk.
                A39.Text = "01/" & SESSION_SPT.MasaPjk.ToString.PadLeft(2, "0"c) & "/" & SESSION_SPT.ThnPjk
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
    ''' Fills the form from the stored record. When the record already has detail rows, Button4 is
    ''' disabled, so the form accepts at most one added row at a time.
    ''' </summary>
    Private Sub LoadDataBp()
        Dim msDataAccess = New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Dim dt As New DataTable
        Try
            msDataAccess.Open()
            TplBp = msDataAccess.GetBpA(IdBp)

            A1.Text = TplBp.Nomor
            A2.Text = TplBp.Npwp
            A5.Text = TplBp.Nama
            A6.Text = TplBp.Alamat
            A39.Text = TplBp.Tanggal
            A40.Text = TplBp.NpwpPemotong
            A41.Text = TplBp.NamaPemotong
            cbx1.Checked = If(TplBp.FasilitasCovid = 0, False, True)

            RefreshDataGridDetilBp()
            If TplBp.DetilBp.Count > 0 Then
                Button4.Enabled = False
            End If
        Finally
            msDataAccess.Close()
            msDataAccess.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the detail list to the grid with the hidden columns removed. An empty list gets a
    ''' table with the same four visible columns, so the grid keeps its headings.
    ''' </summary>
    Private Sub RefreshDataGridDetilBp()
        Dim dt As DataTable
        If TplBp.DetilBp.Count > 0 Then
            dt = Convert(TplBp.DetilBp)
            dt.Columns.Remove("Uraian")
            dt.Columns.Remove("Opsi")
            dt.Columns.Remove("IdBp")
            dt.Columns.Remove("idJenisPenghasilan")
        Else
            dt = New DataTable
            dt.Columns.Add("IdDetilBp")
            dt.Columns.Add("Bruto")
            dt.Columns.Add("Tarif")
            dt.Columns.Add("PPh")
        End If
        DataGridView1.DataSource = dt
        DataGridView1.Refresh()
    End Sub
    ''' <summary>
    ''' Opens the panel in add mode with cleared inputs.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Try
            EditModeDetilBp = False
            ClearDetilInputan()
            Panel1.Visible = True
            TextBox2.Focus()
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Validates the panel fields, then either updates the matching row in place or appends a new
    ''' one. The comparisons convert the text implicitly, so text that cannot be read as a number
    ''' throws and is shown by the Catch.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Dim detil = New DataTemplate.PPh42.DetilBuktiPotongA
        Try
            If TextBox2.Text.Trim = "" Then
                ShowWarning("Jumlah Bruto tidak boleh kosong !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            End If
            If TextBox2.Text <= 0 Then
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
            ' Rejects a row whose PPh exceeds its bruto. For example, bruto 100 with PPh 150 stops
            ' here.
            If (CDbl(TextBox2.Text) < CDbl(TextBox4.Text)) Then
                ShowWarning("Jumlah Bruto tidak boleh lebih kecil dari PPh !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            End If

            ' In edit mode the row is found by IdDetilBpEdit and its values are overwritten. The
            ' fixed description is reapplied as well.
            If EditModeDetilBp Then
                detil.IdDetilBp = IdDetilBpEdit
                For Each x In TplBp.DetilBp
                    If (x.IdDetilBp = IdDetilBpEdit) Then
                        x.Uraian = AddQuoteOnSql("Penghasilan Dari Persewaan dan Penghasilan Lain Sehubungan dengan Penggunaan Harta selain Sewa Tanah dan/atau Bangunan")
                        x.Bruto = FormatPlainNumber(TextBox2.Text)
                        x.Tarif = FormatPlainNumber(TextBox3.Text, True)
                        x.PPh = FormatPlainNumber(TextBox4.Text)
                        Exit For
                    End If
                Next
            Else
                detil.IdBp = TplBp.Id
                detil.IdJenisPenghasilan = IdJenisPenghasilan
                detil.Uraian = AddQuoteOnSql("Penghasilan Dari Persewaan dan Penghasilan Lain Sehubungan dengan Penggunaan Harta selain Sewa Tanah dan/atau Bangunan")
                detil.Bruto = FormatPlainNumber(TextBox2.Text)
                detil.Tarif = FormatPlainNumber(TextBox3.Text, True)
                detil.PPh = FormatPlainNumber(TextBox4.Text)
                TplBp.DetilBp.Add(detil)
            End If

            ' After any change the panel closes and the grid is rebuilt. Button4 is disabled while
            ' at least one row exists.
            Panel1.Visible = False
            RefreshDataGridDetilBp()
            If TplBp.DetilBp.Count > 0 Then
                Button4.Enabled = False
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Entering any cell selects its whole row, so Button2 and Button3 always see a selected row.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        sender.Rows(e.RowIndex).Selected = True
    End Sub

    ''' <summary>
    ''' Loads the selected grid row into the panel and switches Button5 to edit mode for that row's
    ''' IdDetilBp.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                EditModeDetilBp = True
                IdDetilBpEdit = DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("IdDetilBp").Value
                Panel1.Visible = True
                TextBox2.Text = FormatRupiah(DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("Bruto").Value)
                TextBox3.Text = FormatRupiah(DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("Tarif").Value, True)
                TextBox4.Text = FormatRupiah(DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("Pph").Value)
                TextBox2.Focus()
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every selected row from TplBp.DetilBp after confirmation. Exit For is needed because
    ''' removing from the list while the For Each continues would make the enumerator throw. Once
    ''' the list is empty, Button4 is enabled again.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                If (ShowConfirmYesNo("Anda yakin menghapus data diatas ?") = Windows.Forms.DialogResult.Yes) Then
                    For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                        For Each x In TplBp.DetilBp
                            If (x.IdDetilBp = DataGridView1.Rows(DataGridView1.SelectedRows.Item(i).Index).Cells("IdDetilBp").Value) Then
                                TplBp.DetilBp.Remove(x)
                                Exit For
                            End If
                        Next
                    Next
                    RefreshDataGridDetilBp()
                End If
            End If
            If TplBp.DetilBp.Count < 1 Then
                Button4.Enabled = True
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' For new records only, fills the name and address from a stored counterparty with the same
    ''' unformatted NPWP, if one exists.
    ''' </summary>
    Private Sub A2_Leave(sender As System.Object, e As System.EventArgs) Handles A2.Leave
        Dim msDataAccess = New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim dataLawan As New DataTemplate.LawanTransaksi
        Try
            msDataAccess.Open()
            If Not EditMode Then
                If msDataAccess.IsLawanTransaksiExist(RemoveFormatNpwp(sender.Text)) Then
                    dataLawan = msDataAccess.GetLawanTransaksi(RemoveFormatNpwp(sender.Text))
                    A5.Text = dataLawan.Nama
                    A6.Text = dataLawan.Alamat
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            msDataAccess.Close()
            msDataAccess.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the address field saves the counterparty: it updates an existing NPWP or inserts a
    ''' new one. This runs in edit mode too, and is skipped when the NPWP is invalid.
    ''' </summary>
    Private Sub A6_Leave(sender As System.Object, e As System.EventArgs) Handles A6.Leave
        If Not IsNPWPValid(Npwp9(A2.Text)) Then Exit Sub
        Dim msDataAccess = New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim dataLawan As New DataTemplate.LawanTransaksi
        Try
            msDataAccess.Open()
            dataLawan.Npwp = RemoveFormatNpwp(A2.Text)
            dataLawan.Nama = AddQuoteOnSql(A5.Text)
            dataLawan.Alamat = AddQuoteOnSql(A6.Text)
            If msDataAccess.IsLawanTransaksiExist(RemoveFormatNpwp(A2.Text)) Then
                msDataAccess.UpdateLawanTransaksi(dataLawan)
            Else
                msDataAccess.InsertLawanTransaksi(dataLawan)
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            msDataAccess.Close()
            msDataAccess.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same duplicate rule as ValidasiInput but only warns. The save checks again
    ''' before writing.
    ''' </summary>
    Private Sub A1_Leave(sender As System.Object, e As System.EventArgs) Handles A1.Leave
        Dim msDataAccess = New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            msDataAccess.Open()
            If Not EditMode Or (EditMode And A1.Text.Trim <> TplBp.Nomor) Then
                If msDataAccess.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            msDataAccess.Close()
            msDataAccess.Dispose()
        End Try
    End Sub

#End Region

End Class
End Namespace
