' Runs a modal form for entering or editing one withholding slip record (TplBp) and its detail
' rows, each detail carrying a gross amount, a percentage rate and a tax amount. The caller sets
' LampiranSpt and calls ShowDialog, which fixes EditMode and IdBp before Load runs. Load then
' either fills the fields from the database or presets defaults. Detail rows are added, edited and
' removed only in the in-memory TplBp.DetilBp list, with the grid rebuilt from that list after
' each change. Button1 validates the whole form, writes the totals and saves the header, and the
' NPWP and address fields also read and upsert a counterparty table when focus leaves them.
Imports DataTemplate.PPh42

Namespace PPh42
Public Class Bp10
    ''' <summary>
    ''' Stamped onto every new detail row in Button5_Click.
    ''' </summary>
    Private IdJenisPenghasilan As Integer = 18
    ''' <summary>
    ''' Written as text into TplBp.IdFormulir, only when a new slip is inserted.
    ''' </summary>
    Private IdFormulir As Integer = 10

    ''' <summary>
    ''' Id of the slip to load in edit mode, passed in through ShowDialog; it is turned into a
    ''' string for GetBpA.
    ''' </summary>
    Private IdBp As Double
    Private EditMode As Boolean
    Private TplBp As BuktiPotongA
    ''' <summary>
    ''' Grid IdDetilBp of the row chosen by Button2, kept as a string until Button5 matches it
    ''' against the list.
    ''' </summary>
    Private IdDetilBpEdit As String
    Private EditModeDetilBp As Boolean = False
    ''' <summary>
    ''' Backing field for LampiranSpt; InputData reads its Id when inserting, so a caller must set
    ''' it before a new slip is saved.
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

    ''' <summary>
    ''' Both fields are set before MyBase.ShowDialog because the Load handler reads them while the
    ''' dialog opens; the default IdDtl of -1 goes with isEdit False, where IdBp is never read.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal IdDtl As Double = -1) As DialogResult
        EditMode = isEdit
        IdBp = IdDtl
        Return MyBase.ShowDialog()
    End Function

    Private Sub A1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A1.KeyPress
        ' Enter is turned into a Tab keystroke so the user can move field to field with Enter, and
        ' Handled stops the Enter itself from reaching the box; the other KeyPress handlers follow
        ' the same pattern.
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A2.KeyPress
        ' The filter runs before the Enter test, so Enter still moves focus after NumberOnly has
        ' seen the key.
        Utility.NumberOnly(e, False, False)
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

    Private Sub A39_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A39.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A40_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A40.KeyPress
        Utility.NumberOnly(e, False, False)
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

    '================ DEKLARASI DAN INPUT =====================
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Utility.NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' The rate box passes True as the last flag, the same flag pattern used for the rate in
        ' FormatRupiah and FormatPlainNumber, while the amount boxes pass False.
        Utility.NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        Utility.NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the tax from gross times a percentage rate. A gross of 1,000,000 with a rate of 10
    ''' gives 1,000,000 * 10 / 100 = 100,000, which is then formatted. If either box cannot be
    ''' parsed, the exception is swallowed and TextBox4 keeps its previous text.
    ''' </summary>
    Private Sub HitungOtomatis()
        Try
            TextBox4.Text = Utility.FormatRupiah(CStr(CDbl(Utility.FormatPlainNumber(TextBox2.Text, False)) * CDbl(Utility.FormatPlainNumber(TextBox3.Text, True)) / 100), False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        ' The text is reformatted first so the recalculation reads the normalised value;
        ' TextBox3_Leave does the same with the rate flag set.
        sender.Text = Utility.FormatRupiah(CStr(sender.Text), False)
        HitungOtomatis()
    End Sub

    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        sender.Text = Utility.FormatRupiah(CStr(sender.Text), True)
        HitungOtomatis()
    End Sub

    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        ' Only reformats, with no recalculation, so a hand-typed tax stays until the gross or rate
        ' box is left again.
        sender.Text = Utility.FormatRupiah(CStr(sender.Text), False)
    End Sub

    Private Sub LoadRefIdentitas()
    End Sub

    '================ BUTTON BP =====================
    'Validasi Bp
    Private Function ValidasiInput() As Boolean
        ' Checked first because the date checks further down read MasaPjk and ThnPjk from
        ' SESSION_SPT.
        If Utility.SESSION_SPT Is Nothing Then
            Utility.ShowWarning("Session Anda sudah habis. Silahkan pilih SPT lagi !")
            Return False
        End If

        If A1.Text.Trim = "" Then
            Utility.ShowWarning("Nomor Bukti Potong tidak boleh kosong !")
            A1.SelectAll() : A1.Focus()
            Return False
        End If

        Dim db As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
        ' The Finally closes and disposes the connection even when the duplicate check returns
        ' False early.
        Try
            db.Open()
            'Validasi duplikasi Nomor Bukti Potong
            If (Not EditMode) Or (EditMode And A1.Text.Trim <> TplBp.Nomor) Then
                If db.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    Utility.ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                    A1.SelectAll() : A1.Focus()
                    Return False
                End If
            End If
        Finally
            db.Close()
            db.Dispose()
        End Try

        'NPWP
        If Utility.RemoveFormatNpwp(A2.Text).Trim = "" Then
            Utility.ShowWarning("NPWP tidak boleh kosong !")
            A2.SelectAll() : A2.Focus()
            Return False
        End If
        ' Npwp9 gives the form of the number that IsNPWPValid checks here, while the emptiness and
        ' self-comparison tests use the unformatted full number.
        If Not Utility.IsNPWPValid(Utility.Npwp9(A2.Text), "", "") Then
            Utility.ShowWarning("NPWP tidak valid !")
            A2.SelectAll() : A2.Focus()
            Return False
        End If
        If Utility.PROFILE_WP.Npwp = Utility.RemoveFormatNpwp(A2.Text).Trim Then
            Utility.ShowWarning("NPWP yang dipotong tidak boleh sama dengan NPWP pemotong !")
            A2.SelectAll() : A2.Focus()
            Return False
        End If
        'Nama
        If (A5.Text.Trim = "") Then
            Utility.ShowWarning("Nama tidak boleh kosong !")
            A5.SelectAll() : A5.Focus()
            Return False
        End If
        'Tanggal
        If A39.Text.Trim = "/  /" Then
            Utility.ShowWarning("Tanggal tidak boleh kosong !")
            A39.SelectAll() : A39.Focus()
            Return False
        End If
        ' Anything shorter than ten characters cannot fill the dd/MM/yyyy mask, so a partly typed
        ' date is refused before the split.
        If (A39.Text.Length < 10) Then
            Utility.ShowWarning("Tanggal wajib diisi !")
            A39.SelectAll() : A39.Focus()
            Return False
        End If
        Dim tgl() As String = A39.Text.Split("/"c)
        If (Not Utility.ValidasiTanggal(tgl)) Then
            Utility.ShowWarning("Tanggal tidak valid !")
            A39.SelectAll() : A39.Focus()
            Return False
        End If
        ' Beyond being a real calendar date, the date must also fit the tax period and year of the
        ' current session.
        If (Not Utility.ValidasiTanggalBp(tgl, Utility.SESSION_SPT.MasaPjk, Utility.SESSION_SPT.ThnPjk)) Then
            Utility.ShowWarning("Tanggal Pemungutan / Pemotongan tidak valid !")
            A39.SelectAll() : A39.Focus()
            Return False
        End If
        'NPWP Pemotong
        If Utility.RemoveFormatNpwp(A40.Text).Trim = "" Then
            Utility.ShowWarning("NPWP Pemotong tidak boleh kosong !")
            A40.SelectAll() : A40.Focus()
            Return False
        End If
        If (Not Utility.IsNPWPValid(Utility.Npwp9(A40.Text), "", "")) Then
            Utility.ShowWarning("NPWP Pemotong tidak valid !")
            A40.SelectAll() : A40.Focus()
            Return False
        End If
        'Nama Pemotong
        If (A41.Text.Trim = "") Then
            Utility.ShowWarning("Nama Pemotong tidak boleh kosong !")
            A41.SelectAll() : A41.Focus()
            Return False
        End If

        'Jumlah Bruto dan PPh tidak boleh kosong jika inputan detil kosong
        Dim BrutoTemp As Double = 0
        Dim PPhTemp As Double = 0
        ' Totals come only from the detail list, so a slip with no details sums to zero and is
        ' refused by the checks below; the fields themselves hold no total.
        For Each DetilBp As DetilBuktiPotongA In TplBp.DetilBp
            BrutoTemp += DetilBp.Bruto
            PPhTemp += DetilBp.PPh
        Next
        If BrutoTemp = 0 Then
            Utility.ShowWarning("Jumlah Bruto tidak boleh kosong !")
            Return False
        End If
        If PPhTemp = 0 Then
            Utility.ShowWarning("Jumlah PPh tidak boleh kosong ")
            Return False
        End If

        Return True
    End Function

    Private Sub InputData()
        Dim db As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
        Try
            db.Open()

            'Collect Data
            TplBp.Nomor = Utility.AddQuoteOnSql(A1.Text)
            TplBp.Npwp = Utility.RemoveFormatNpwp(A2.Text)
            TplBp.Nama = Utility.AddQuoteOnSql(A5.Text.ToUpper)
            TplBp.Alamat = Utility.AddQuoteOnSql(A6.Text.ToUpper)
            TplBp.Tanggal = A39.Text
            TplBp.NpwpPemotong = Utility.RemoveFormatNpwp(A40.Text)
            TplBp.NamaPemotong = Utility.AddQuoteOnSql(A41.Text.ToUpper)
            'Jumlah Bruto dan PPh
            Dim BrutoTemp As Double = 0
            Dim PPhTemp As Double = 0
            ' The same summing as in ValidasiInput, repeated so that the totals written into TplBp
            ' match the details at save time.
            For Each DetilBp As DetilBuktiPotongA In TplBp.DetilBp
                BrutoTemp += DetilBp.Bruto
                PPhTemp += DetilBp.PPh
            Next
            TplBp.JumlahBruto = BrutoTemp
            TplBp.JumlahPPh = PPhTemp

            'Save Data
            If EditMode Then
                'UPDATE
                If db.UpdateBpA(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
            Else
                'INSERT BP
                TplBp.IdLampiran = TplLampiran.Id
                ' IdLampiran and IdFormulir are set only on insert; an update keeps what GetBpA
                ' loaded.
                TplBp.IdFormulir = CStr(IdFormulir)
                If db.SimpanBpA(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
                ' Read while the connection is still open, straight after the insert, so that the
                ' new Id belongs to this row; it must stay before the Finally closes the
                ' connection.
                TplBp.Id = CStr(db.GetIdentity())
            End If
        Finally
            db.Close()
            db.Dispose()
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' On a failed check the dialog stays open with focus already on the bad field.
            ' DialogResult is set only after InputData succeeds, so an exception while saving also
            ' keeps the form open.
            If Not ValidasiInput() Then
                Exit Sub
            End If
            InputData()
            Utility.ShowInfo("Data berhasil disimpan.")
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub


    '================== DETIL =======================
    Private Sub ClearDetilInputan()
        TextBox2.Text = "" 'Jmlh Bruto
        ' The rate box is preset from TARIF42.Koperasi, formatted as a rate, rather than left
        ' empty.
        TextBox3.Text = Utility.FormatRupiah(CStr(Utility.TARIF42.Koperasi), True) 'Tarif
        TextBox4.Text = "" 'PPh
    End Sub


    Private Sub Bp4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Panel1.Visible = False
            ' A fresh object is created even in edit mode so that TplBp is never Nothing;
            ' LoadDataBp then replaces it with the stored slip.
            TplBp = New BuktiPotongA
            LoadRefIdentitas()
            If EditMode = True Then
                LoadDataBp()
            Else
                ' A new slip starts on the first day of the session's period; a MasaPjk of 3 is
                ' padded to "03", giving "01/03/" followed by the year.
                A39.Text = "01/" & Utility.SESSION_SPT.MasaPjk.ToString().PadLeft(2, "0"c) & "/" & CStr(Utility.SESSION_SPT.ThnPjk)

                A40.Text = Utility.PROFILE_WP.NpwpBp
                A41.Text = Utility.PROFILE_WP.NamaBp
            End If
            A41.SelectAll() : A41.Focus()
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    Private Sub LoadDataBp()
        Dim db = New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
        Dim tbl = New DataTable
        Try
            db.Open()

            ' The loaded object replaces TplBp entirely, so its Nomor is the value the duplicate
            ' checks later compare against.
            TplBp = db.GetBpA(CStr(IdBp))

            A1.Text = TplBp.Nomor
            A2.Text = TplBp.Npwp
            A5.Text = TplBp.Nama
            A6.Text = TplBp.Alamat
            A39.Text = TplBp.Tanggal
            A40.Text = TplBp.NpwpPemotong
            A41.Text = TplBp.NamaPemotong

            RefreshDataGridDetilBp()

            'disbale button buat tambah detil yang udah ada detilnya
            If (TplBp.DetilBp.Count > 0) Then
                Button4.Enabled = False

            End If
        Finally
            db.Close()
            db.Dispose()
        End Try
    End Sub

    '------------------ Grid Detil ----------------------

    Private Sub RefreshDataGridDetilBp()
        Dim tbl As DataTable
        ' Converting the list gives every property as a column, and the four removed ones leave
        ' IdDetilBp, Bruto, Tarif and PPh for display.
        If TplBp.DetilBp.Count > 0 Then
            tbl = Utility.Convert(TplBp.DetilBp)
            tbl.Columns.Remove("Uraian")
            tbl.Columns.Remove("Opsi")
            tbl.Columns.Remove("IdBp")
            tbl.Columns.Remove("idJenisPenghasilan")
        Else
            ' An empty list still gets a table with the same four column names, because Button2
            ' and Button3 look up cells by those names.
            tbl = New DataTable
            tbl.Columns.Add("IdDetilBp")
            tbl.Columns.Add("Bruto")
            tbl.Columns.Add("Tarif")
            tbl.Columns.Add("PPh")
        End If

        DataGridView1.DataSource = tbl
        DataGridView1.Refresh()
    End Sub

    '----------- Button Tambah Detil -----------
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' Clearing the flag makes the next Button5 click append a new row instead of editing
            ' the one last chosen by Button2.
            EditModeDetilBp = False
            ClearDetilInputan()
            Panel1.Visible = True
            TextBox2.Focus()
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    '-------- Button Tutup Detil --------
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Panel1.Visible = False
    End Sub

    '-------------- Button Simpan Detil ----------------
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim DetilBpTemp As New DetilBuktiPotongA

        Try
            'Validasi
            If TextBox2.Text.Trim = "" Then
                Utility.ShowWarning("Jumlah Bruto tidak boleh kosong !")
                TextBox2.SelectAll() : TextBox2.Focus()
                Exit Sub
            End If
            ' CDbl is applied to the formatted text. Text that cannot be converted throws into the
            ' Catch below and is shown as an error rather than as a warning.
            If CDbl(TextBox2.Text) <= 0 Then
                Utility.ShowWarning("Jumlah Bruto tidak boleh 0 !")
                TextBox2.SelectAll() : TextBox2.Focus()
                Exit Sub
            End If

            If TextBox3.Text.Trim = "" Then
                Utility.ShowWarning("Tarif tidak boleh kosong !")
                TextBox3.SelectAll() : TextBox3.Focus()
                Exit Sub
            End If

            If TextBox4.Text.Trim = "" Then
                Utility.ShowWarning("PPh tidak boleh kosong !")
                TextBox4.SelectAll() : TextBox4.Focus()
                Exit Sub
            End If
            ' Refuses a tax larger than the gross; equal values pass.
            If CDbl(TextBox2.Text) < CDbl(TextBox4.Text) Then
                Utility.ShowWarning("Jumlah Bruto tidak boleh lebih kecil dari PPh !")
                TextBox2.SelectAll() : TextBox2.Focus()
                Exit Sub
            End If

            'Save detil di tabel DetilBp
            'cek edit detil atau tambah
            If EditModeDetilBp = True Then
                ' In edit mode the change is written into the list item whose IdDetilBp matches,
                ' and DetilBpTemp is not added to the list.
                DetilBpTemp.IdDetilBp = CInt(IdDetilBpEdit)
                For Each DetilBp As DetilBuktiPotongA In TplBp.DetilBp
                    If DetilBp.IdDetilBp = CDbl(IdDetilBpEdit) Then
                        DetilBp.Bruto = CDbl(Utility.FormatPlainNumber(TextBox2.Text, False))
                        DetilBp.Tarif = CDbl(Utility.FormatPlainNumber(TextBox3.Text, True))
                        DetilBp.PPh = CDbl(Utility.FormatPlainNumber(TextBox4.Text, False))
                        Exit For
                    End If
                Next
            Else
                ' A new row takes its parent Id from TplBp.Id, the fixed income-type Id and a
                ' fixed description; its rate is stored as the plain percentage number.
                DetilBpTemp.IdBp = CInt(TplBp.Id)
                DetilBpTemp.IdJenisPenghasilan = IdJenisPenghasilan
                DetilBpTemp.Uraian = "Bunga Simpanan Anggota Koperasi"
                DetilBpTemp.Bruto = CDbl(Utility.FormatPlainNumber(TextBox2.Text, False))
                DetilBpTemp.Tarif = CDbl(Utility.FormatPlainNumber(TextBox3.Text, True))
                DetilBpTemp.PPh = CDbl(Utility.FormatPlainNumber(TextBox4.Text, False))

                TplBp.DetilBp.Add(DetilBpTemp)
            End If

            ' The panel is hidden and the grid rebuilt only after the list has changed, because
            ' the grid is a copy of the list.
            Panel1.Visible = False
            RefreshDataGridDetilBp()


            If TplBp.DetilBp.Count > 0 Then
                Button4.Enabled = False
            End If

        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Selecting the whole row on any cell entry fills SelectedRows, which the edit and delete
        ' buttons depend on.
        sender.Rows(e.RowIndex).Selected = True
    End Sub

    '------------------ Button Edit Detil ---------------------

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                EditModeDetilBp = True
                ' Only the first selected row is edited. Its values are formatted back into the
                ' same boxes Button5 reads, so saving parses them exactly as it would new input.
                IdDetilBpEdit = CStr(DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("IdDetilBp").Value)
                Panel1.Visible = True
                TextBox2.Text = Utility.FormatRupiah(CStr(DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("Bruto").Value), False) 'Jmlh Bruto
                TextBox3.Text = Utility.FormatRupiah(CStr(DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("Tarif").Value), True) 'Tarif
                TextBox4.Text = Utility.FormatRupiah(CStr(DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("Pph").Value), False) 'PPh
                TextBox2.Focus()
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    '------------------- Button Hapus Detil -----------------------------

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                If Utility.ShowConfirmYesNo("Anda yakin menghapus data diatas ?") = Windows.Forms.DialogResult.Yes Then
                    ' For each selected grid row, the first list item with the same IdDetilBp is
                    ' removed. The inner loop exits right after Remove because going on through a
                    ' For Each over a list that has just changed would throw.
                    For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                        For Each DetilBpTemp As DetilBuktiPotongA In TplBp.DetilBp
                            If DetilBpTemp.IdDetilBp = DataGridView1.Rows(DataGridView1.SelectedRows(i).Index).Cells("IdDetilBp").Value Then
                                TplBp.DetilBp.Remove(DetilBpTemp)
                                Exit For
                            End If
                        Next
                    Next

                    ' The grid is rebuilt once, after all removals, so the selected rows still
                    ' point at the old table while the loop reads them.
                    RefreshDataGridDetilBp()
                End If
            End If

            ' Once the list is empty the add button is turned back on, keeping the rule that
            ' adding is open only with no details.
            If TplBp.DetilBp.Count < 1 Then
                Button4.Enabled = True
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    '================ REFERENSI =====================
    Private Sub A2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A2.Leave

        Dim db As New DataAccess.LawanTransaksi(Utility.ACCESS_FILE_PATH)
        Dim tplLawan As New DataTemplate.LawanTransaksi
        Try
            db.Open()

            ' Only a new slip is prefilled, so leaving the NPWP box while editing never overwrites
            ' a stored name and address. The lookup uses the unformatted NPWP, the same key
            ' A6_Leave saves under.
            If EditMode = False Then
                If db.IsLawanTransaksiExist(Utility.RemoveFormatNpwp(CStr(sender.Text))) Then
                    tplLawan = db.GetLawanTransaksi(Utility.RemoveFormatNpwp(CStr(sender.Text)))
                    A5.Text = tplLawan.Nama
                    A6.Text = tplLawan.Alamat
                End If
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        Finally
            db.Close()
            db.Dispose()
        End Try

    End Sub

    Private Sub A6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A6.Leave
        ' Nothing is written to the counterparty table unless the NPWP passes validation; this
        ' uses the one-argument form of IsNPWPValid.
        If Not Utility.IsNPWPValid(Utility.Npwp9(A2.Text)) Then Exit Sub

        Dim db As New DataAccess.LawanTransaksi(Utility.ACCESS_FILE_PATH)
        Dim tplLawan As New DataTemplate.LawanTransaksi
        Try
            db.Open()
            tplLawan.Npwp = Utility.RemoveFormatNpwp(A2.Text)
            tplLawan.Nama = Utility.AddQuoteOnSql(A5.Text)
            tplLawan.Alamat = Utility.AddQuoteOnSql(A6.Text)

            ' Upserts the counterparty keyed by unformatted NPWP, so the name and address typed
            ' here are offered by A2_Leave the next time that NPWP is entered.
            If db.IsLawanTransaksiExist(Utility.RemoveFormatNpwp(A2.Text)) Then
                db.UpdateLawanTransaksi(tplLawan)
            Else
                db.InsertLawanTransaksi(tplLawan)
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        Finally
            db.Close()
            db.Dispose()
        End Try

    End Sub

    Private Sub A1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A1.Leave
        Dim db As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
        Try
            db.Open()

            'Validasi duplikasi Nomor Bukti Potong
            If (Not EditMode) Or (EditMode And A1.Text.Trim <> TplBp.Nomor) Then
                If db.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    Utility.ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                    A1.SelectAll() : A1.Focus()
                End If
            End If

        Catch ex As Exception
            Utility.ShowError(ex)
        Finally
            db.Close()
            db.Dispose()
        End Try
    End Sub

End Class
End Namespace
