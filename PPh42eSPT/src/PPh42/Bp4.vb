' Implements a modal dialog for entering or editing one bukti potong record and its detail lines
' (description, bruto, tarif, PPh). The ShowDialog overload sets the mode and record id before the
' Load handler either builds an empty template or loads the stored one into TplBp. Detail lines
' are added, edited and removed only in the in-memory TplBp.DetilBp list through the hidden Panel1
' editor, and the grid is rebuilt from that list after each change. Button1 validates the whole
' form, recomputes the totals from the detail lines and writes the record. Leaving the NPWP and
' address fields reads or upserts the counterparty in a separate table.
Imports DataTemplate.PPh42
Imports DataAccess.PPh42

Namespace PPh42
Public Class Bp4

    ''' <summary>
    ''' Stamped onto every newly added detail line in Button5_Click.
    ''' </summary>
    Private IdJenisPenghasilan As Integer = 1
    ''' <summary>
    ''' Written onto the record only when a new bukti potong is inserted.
    ''' </summary>
    Private IdFormulir As Integer = 4
    ''' <summary>
    ''' Id of the record that LoadDataBp fetches in edit mode; it stays -1 when the overload's
    ''' default is used for a new record.
    ''' </summary>
    Private IdBp As Double
    ''' <summary>
    ''' Selects loading versus defaults in Load, update versus insert in InputData, and whether the
    ''' number-uniqueness check may skip the record's own number.
    ''' </summary>
    Private EditMode As Boolean
    ''' <summary>
    ''' Working copy of the record. Load replaces it with a fresh instance, LoadDataBp replaces it
    ''' with the stored one, and the grid and the totals are always derived from its DetilBp list.
    ''' </summary>
    Private TplBp As BuktiPotongA
    ''' <summary>
    ''' Grid value of the detail line opened by Button2. Button5 matches it against DetilBp entries
    ''' to find the line to overwrite.
    ''' </summary>
    Private IdDetilBpEdit As String
    ''' <summary>
    ''' Set by Button2 and cleared by Button4, so Button5 knows whether to update an existing line
    ''' or append a new one.
    ''' </summary>
    Private EditModeDetilBp As Boolean = False
    Private TplLampiran As DataTemplate.PPh42.LampiranSpt
    ''' <summary>
    ''' Temporary ids for unsaved detail lines, decremented after each add (-1, -2, -3 ...). Each
    ''' new line therefore has a distinct key that edit and delete can match in DetilBp.
    ''' </summary>
    Private idNew As Integer = -1

    ''' <summary>
    ''' Use this overload instead of the plain ShowDialog, because Load reads EditMode and IdBp, and
    ''' they must be set before the form is shown.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal IdDtl As Double = -1) As DialogResult
        EditMode = isEdit
        IdBp = IdDtl
        Return Me.ShowDialog()
    End Function

    ''' <summary>
    ''' Must be set by the caller before a new record is saved, because InputData copies
    ''' TplLampiran.Id into the record on insert.
    ''' </summary>
    Public Property LampiranSpt() As DataTemplate.PPh42.LampiranSpt
        Get
            Return TplLampiran
        End Get
        Set(ByVal Value As DataTemplate.PPh42.LampiranSpt)
            TplLampiran = Value
        End Set
    End Property

    ''' <summary>
    ''' Pressing Enter sends a TAB keystroke, so Enter moves focus to the next field. Setting
    ''' Handled stops the Enter character from reaching the box.
    ''' </summary>
    Private Sub A1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' NumberOnly filters the keystroke before the Enter handling runs; the same pattern is used on
    ''' the other numeric boxes.
    ''' </summary>
    Private Sub A2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A2.KeyPress
        Utility.NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A5.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A6.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A39_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A39.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A40_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A40.KeyPress
        Utility.NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A41_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A41.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Utility.NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The tarif box passes True as the last flag, the same flag the tarif field gets in
    ''' FormatRupiah and FormatPlainNumber.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        Utility.NumberOnly(e, False, True)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        Utility.NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Computes PPh as bruto times tarif divided by 100. For example, 1000000 and 25 give 250000.
    ''' Any parse failure is swallowed, so incomplete input simply leaves TextBox4 as it was.
    ''' </summary>
    Private Sub HitungOtomatis()
        Try
            TextBox4.Text = Utility.FormatRupiah(Utility.FormatPlainNumber(TextBox2.Text, False) * Utility.FormatPlainNumber(TextBox3.Text, True) / 100, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The value is reformatted first, and then PPh is recalculated from the reformatted text.
    ''' </summary>
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, False)
        HitungOtomatis()
    End Sub

    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungOtomatis()
    End Sub

    ''' <summary>
    ''' Only reformats the value, so a hand-typed PPh is kept until bruto or tarif is left again and
    ''' HitungOtomatis overwrites it.
    ''' </summary>
    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        sender.Text = Utility.FormatRupiah(sender.Text, False)
    End Sub


    Private Sub LoadRefIdentitas()

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which selects and focuses the
    ''' offending field. The session check comes first because the date check later reads
    ''' SESSION_SPT.
    ''' </summary>
    Private Function ValidasiInput() As Boolean
        If Utility.SESSION_SPT Is Nothing Then
            Utility.ShowWarning("Session Anda sudah habis. Silahkan pilih SPT lagi !")
            Return False
        End If

        If A1.Text.Trim = "" Then
            Utility.ShowWarning("Nomor Bukti Potong tidak boleh kosong !")
            A1.SelectAll()
            A1.Focus()
            Return False
        End If

        ' The Finally block closes and disposes the connection even when the duplicate branch
        ' returns early.
        Dim bts As New BuktiPotong(Utility.ACCESS_FILE_PATH)
        Try
            bts.Open()
            ' In edit mode the lookup runs only if the number was changed, so an unchanged record
            ' is not reported as a duplicate of itself.
            If Not EditMode Or (EditMode And A1.Text.Trim <> TplBp.Nomor) Then
                If bts.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    Utility.ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                    Return False
                End If
            End If
        Finally
            bts.Close()
            bts.Dispose()
        End Try

        ' Formatting is stripped before the emptiness test, so a box holding only separator
        ' characters counts as empty.
        If Utility.RemoveFormatNpwp(A2.Text).Trim = "" Then
            Utility.ShowWarning("NPWP tidak boleh kosong !")
            A2.SelectAll()
            A2.Focus()
            Return False
        End If

        If Not Utility.IsNPWPValid(Utility.Npwp9(A2.Text), "", "") Then
            Utility.ShowWarning("NPWP tidak valid !")
            A2.SelectAll()
            A2.Focus()
            Return False
        End If

        ' The counterparty NPWP is compared with the profile's own NPWP, because the withheld
        ' party must differ from the withholder.
        If Utility.PROFILE_WP.Npwp = Utility.RemoveFormatNpwp(A2.Text).Trim Then
            Utility.ShowWarning("NPWP yang dipotong tidak boleh sama dengan NPWP pemotong !")
            A2.SelectAll()
            A2.Focus()
            Return False
        End If

        If A5.Text.Trim = "" Then
            Utility.ShowWarning("Nama tidak boleh kosong !")
            A5.SelectAll()
            A5.Focus()
            Return False
        End If

        ' "/  /" is what the date box holds when only its separators are present, so this catches
        ' a date that was never typed.
        If A39.Text.Trim = "/  /" Then
            Utility.ShowWarning("Tanggal tidak boleh kosong !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If
        ' A partly typed date such as "01/02/" is shorter than the full 10 characters and is
        ' rejected here before splitting.
        If A39.Text.Length < 10 Then
            Utility.ShowWarning("Tanggal wajib diisi !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If
        ' Splitting on "/" yields the day, month and year parts that both date validators receive.
        ' ValidasiTanggalBp also checks them against the session's MasaPjk and ThnPjk.
        Dim tgl() As String = A39.Text.Split("/")
        If Not Utility.ValidasiTanggal(tgl) Then
            Utility.ShowWarning("Tanggal tidak valid !")
            A39.SelectAll()
            A39.Focus
            Return False
        End If
        If Not Utility.ValidasiTanggalBp(tgl, Utility.SESSION_SPT.MasaPjk, Utility.SESSION_SPT.ThnPjk) Then
            Utility.ShowWarning("Tanggal Pemungutan / Pemotongan tidak valid !")
            A39.SelectAll()
            A39.Focus
            Return False
        End If

        If Utility.RemoveFormatNpwp(A40.Text).Trim = "" Then
            Utility.ShowWarning("NPWP Pemotong tidak boleh kosong !")
            A40.SelectAll()
            A40.Focus()
            Return False
        End If

        If Not Utility.IsNPWPValid(Utility.Npwp9(A40.Text), "", "") Then
            Utility.ShowWarning("NPWP Pemotong tidak valid !")
            A40.SelectAll()
            A40.Focus()
            Return False
        End If

        If A41.Text.Trim = "" Then
            Utility.ShowWarning("Nama Pemotong tidak boleh kosong !")
            A41.SelectAll()
            A41.Focus()
            Return False
        End If

        ' Totals come from the detail list, so at least one line is required. An empty list leaves
        ' both sums at 0 and fails the bruto check.
        Dim btb As Double = 0
        Dim ptb As Double = 0
        For Each dtl As DetilBuktiPotongA In TplBp.DetilBp
            btb += dtl.Bruto
            ptb += dtl.PPh
        Next
        If btb = 0 Then
            Utility.ShowWarning("Jumlah Bruto tidak boleh kosong !")
            Return False
        End If

        If ptb = 0 Then
            Utility.ShowWarning("Jumlah PPh tidak boleh kosong ")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Copies the form into TplBp, passing the text fields through AddQuoteOnSql and upper-casing
    ''' names and the address. It then recomputes the totals and updates or inserts the record. A
    ''' zero return from either call becomes an exception, which Button1_Click shows while the
    ''' dialog stays open.
    ''' </summary>
    Private Sub InputData()
        Dim bts As New BuktiPotong(Utility.ACCESS_FILE_PATH)
        Try
            bts.Open()

            TplBp.Nomor = Utility.AddQuoteOnSql(A1.Text)
            TplBp.Npwp = Utility.RemoveFormatNpwp(A2.Text)
            TplBp.Nama = Utility.AddQuoteOnSql(A5.Text.ToUpper)
            TplBp.Alamat = Utility.AddQuoteOnSql(A6.Text.ToUpper)
            TplBp.Tanggal = A39.Text
            TplBp.NpwpPemotong = Utility.RemoveFormatNpwp(A40.Text)
            TplBp.NamaPemotong = Utility.AddQuoteOnSql(A41.Text.ToUpper)

            ' The totals are rebuilt here rather than taken from ValidasiInput, so the saved sums
            ' always match the current list.
            Dim ptb, btb As Double
            For Each dtl As DetilBuktiPotongA In TplBp.DetilBp
                btb += dtl.Bruto
                ptb += dtl.PPh
            Next

            TplBp.JumlahBruto = btb
            TplBp.JumlahPPh = ptb

            If EditMode Then
                If bts.UpdateBpA(TplBp) = 0 Then
                    Throw New Exception("Gagal Simpan Bukti Potong !")
                End If

            Else
                ' Only a new record gets the lampiran and form ids. GetIdentity then stores the
                ' generated key back into TplBp.Id.
                TplBp.IdLampiran = TplLampiran.Id
                TplBp.IdFormulir = IdFormulir
                If bts.SimpanBpA(TplBp) = 0 Then
                    Throw New Exception("Gagal Simpan Bukti Potong !")
                Else
                    TplBp.Id = bts.GetIdentity
                End If
            End If

        Finally
            bts.Close()
            bts.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' DialogResult is set to OK only after a successful save, which closes the modal dialog. A
    ''' validation failure or an exception keeps it open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ValidasiInput() Then
                InputData()
                Utility.ShowInfo("Data berhasil disimpan.")
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    Private Sub ClearDetilInputan()
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' The tarif box is prefilled with Utility.TARIF42.Undian, so HitungOtomatis can compute
        ' PPh as soon as bruto is entered.
        TextBox3.Text = Utility.FormatRupiah(Utility.TARIF42.Undian, True)
        TextBox4.Text = ""
    End Sub


    ''' <summary>
    ''' The template is created before anything else reads TplBp. A new record's date defaults to
    ''' the first day of the session period, so month 3 gives "01/03/" followed by the year. The
    ''' withholder fields are filled from the profile.
    ''' </summary>
    Private Sub Bp4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Panel1.Visible = False
            TplBp = New BuktiPotongA
            LoadRefIdentitas()
            If EditMode Then
                LoadDataBp()
            Else
                A39.Text = "01/" & Utility.SESSION_SPT.MasaPjk.ToString.PadLeft(2, "0"c) & "/" & CStr(Utility.SESSION_SPT.ThnPjk)
                A40.Text = Utility.PROFILE_WP.NpwpBp
                A41.Text = Utility.PROFILE_WP.NamaBp
            End If
            A41.SelectAll()
            A41.Focus()
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the header fields from the stored record and refreshes the grid. It applies the same
    ''' line limit that Button5 enforces.
    ''' </summary>
    Private Sub LoadDataBp()
        Dim bps As New BuktiPotong(Utility.ACCESS_FILE_PATH)
        Try
            bps.Open()
            TplBp = bps.GetBpA(IdBp)
            A1.Text = TplBp.Nomor
            A2.Text = TplBp.Npwp
            A5.Text = TplBp.Nama
            A6.Text = TplBp.Alamat
            A39.Text = TplBp.Tanggal
            A40.Text = TplBp.NpwpPemotong
            A41.Text = TplBp.NamaPemotong
            RefreshDataGridDetilBp()
            ' The add button is disabled once the list holds more than five lines, that is from
            ' six lines on.
            If TplBp.DetilBp.Count > 5 Then
                Me.Button4.Enabled = False
            End If
        Finally
            bps.Close()
            bps.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid source from DetilBp and drops the internal columns. When the list is
    ''' empty, a table with the same visible column names is built instead, so the headers stay and
    ''' the cells that Button2 and Button3 read by name keep existing.
    ''' </summary>
    Private Sub RefreshDataGridDetilBp()
        Dim dt As DataTable
        If TplBp.DetilBp.Count > 0 Then
            dt = Utility.Convert(TplBp.DetilBp)
            dt.Columns.Remove("Opsi")
            dt.Columns.Remove("IdBp")
            dt.Columns.Remove("idJenisPenghasilan")
        Else
            dt = New DataTable
            dt.Columns.Add("IdDetilBp")
            dt.Columns.Add("Uraian")
            dt.Columns.Add("Bruto")
            dt.Columns.Add("Tarif")
            dt.Columns.Add("PPh")
        End If
        DataGridView1.DataSource = dt
        DataGridView1.Refresh()
    End Sub

    ''' <summary>
    ''' The count guard repeats the button's disabled state. The edit flag is cleared so Button5
    ''' appends instead of overwriting.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If TplBp.DetilBp.Count > 5 Then
            Exit Sub
        End If

        Try
            EditModeDetilBp = False
            ClearDetilInputan()
            Panel1.Visible = True
            TextBox1.Focus()
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Validates the panel fields and then either overwrites the matching list entry in place or
    ''' appends a new line with a temporary negative id. Nothing is saved to the database until
    ''' Button1.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim det As New DetilBuktiPotongA
        Try
            If TextBox1.Text.Trim = "" Then
                Utility.ShowWarning("Jenis Hadiah Undian tidak boleh kosong !")
                TextBox1.SelectAll()
                TextBox1.Focus()
                Exit Sub
            End If

            If TextBox2.Text.Trim = "" Then
                Utility.ShowWarning("Jumlah Bruto tidak boleh kosong !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            ElseIf TextBox2.Text <= 0 Then
                Utility.ShowWarning("Jumlah Bruto tidak boleh 0 !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            End If

            If TextBox3.Text.Trim = "" Then
                Utility.ShowWarning("Tarif tidak boleh kosong !")
                TextBox3.SelectAll()
                TextBox3.Focus()
                Exit Sub
            End If

            If TextBox4.Text.Trim = "" Then
                Utility.ShowWarning("PPh tidak boleh kosong !")
                TextBox4.SelectAll()
                TextBox4.Focus()
                Exit Sub
            End If

            ' Rejects a line whose PPh exceeds its bruto, for example bruto 100 with PPh 150.
            If CDbl(TextBox2.Text) < CDbl(TextBox4.Text) Then
                Utility.ShowWarning("Jumlah Bruto tidak boleh lebih kecil dari PPh !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            End If

            ' In edit mode the matching entry is modified in place, and det is only given the id
            ' and never added to the list.
            If EditModeDetilBp Then
                det.IdDetilBp = IdDetilBpEdit
                For Each dtl As DetilBuktiPotongA In TplBp.DetilBp
                    If dtl.IdDetilBp = IdDetilBpEdit Then
                        dtl.Uraian = Utility.AddQuoteOnSql(TextBox1.Text.ToUpper)
                        dtl.Bruto = Utility.FormatPlainNumber(TextBox2.Text, False)
                        dtl.Tarif = Utility.FormatPlainNumber(TextBox3.Text, True)
                        dtl.PPh = Utility.FormatPlainNumber(TextBox4.Text, False)
                        Exit For
                    End If
                Next
            Else
                det.IdDetilBp = idNew
                det.IdBp = TplBp.Id
                det.IdJenisPenghasilan = IdJenisPenghasilan
                det.Uraian = Utility.AddQuoteOnSql(TextBox1.Text.ToUpper)
                det.Bruto = Utility.FormatPlainNumber(TextBox2.Text, False)
                det.Tarif = Utility.FormatPlainNumber(TextBox3.Text, True)
                det.PPh = Utility.FormatPlainNumber(TextBox4.Text, False)
                TplBp.DetilBp.Add(det)
                idNew = idNew - 1
            End If

            ' Both paths close the panel, rebuild the grid from the list and apply the six-line
            ' limit again.
            Panel1.Visible = False
            RefreshDataGridDetilBp()
            If TplBp.DetilBp.Count > 5 Then
                Me.Button4.Enabled = False
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Entering any cell selects its whole row, so SelectedRows follows the current cell for
    ''' Button2 and Button3.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        sender.Rows(e.RowIndex).Selected = True
    End Sub

    ''' <summary>
    ''' Copies the first selected row into the panel and reformats the numeric values. It sets
    ''' EditModeDetilBp so that Button5 overwrites that line instead of appending.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                EditModeDetilBp = True
                IdDetilBpEdit = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("IdDetilBp").Value
                Panel1.Visible = True

                TextBox1.Text = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("Uraian").Value
                TextBox2.Text = Utility.FormatRupiah(DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("Bruto").Value, False)
                TextBox3.Text = Utility.FormatRupiah(DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("Tarif").Value, True)
                TextBox4.Text = Utility.FormatRupiah(DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("Pph").Value, False)

                TextBox1.Focus()
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' For each selected row, removes the list entry with the same IdDetilBp and rebuilds the grid
    ''' afterwards. The add button is re-enabled once fewer than six lines remain.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                If Utility.ShowConfirmYesNo("Anda yakin menghapus data diatas ?") = DialogResult.Yes Then
                    For q As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                        For Each dtl As DetilBuktiPotongA In TplBp.DetilBp
                            If dtl.IdDetilBp = DataGridView1.Rows(DataGridView1.SelectedRows(q).Index).Cells("IdDetilBp").Value Then
                                ' Leaving the For Each right after Remove is required, because
                                ' continuing to enumerate a list that has just been changed would
                                ' throw.
                                TplBp.DetilBp.Remove(dtl)
                                Exit For
                            End If
                        Next
                    Next
                    RefreshDataGridDetilBp()
                End If
            End If

            If TplBp.DetilBp.Count < 6 Then
                Button4.Enabled = True
            End If

        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only for a new record, this fills name and address from the stored counterparty with the
    ''' same NPWP. In edit mode the loaded values are left untouched.
    ''' </summary>
    Private Sub A2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A2.Leave
        Dim lwn As New DataAccess.LawanTransaksi(Utility.ACCESS_FILE_PATH)
        Dim lwnTransaksi As New DataTemplate.LawanTransaksi
        Try
            lwn.Open()

            If Not EditMode Then
                If lwn.IsLawanTransaksiExist(Utility.RemoveFormatNpwp(sender.Text)) Then
                    lwnTransaksi = lwn.GetLawanTransaksi(Utility.RemoveFormatNpwp(sender.Text))
                    A5.Text = lwnTransaksi.Nama
                    A6.Text = lwnTransaksi.Alamat
                End If
            End If
            
        Catch ex As Exception
            Utility.ShowError(ex)
        Finally
            lwn.Close()
            lwn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' When the NPWP is valid, this inserts or updates the counterparty with the current NPWP, name
    ''' and address. The write happens on leaving the address box, independently of whether the
    ''' record is later saved.
    ''' </summary>
    Private Sub A6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A6.Leave
        If Not Utility.IsNPWPValid(Utility.Npwp9(A2.Text)) Then Exit Sub
        Dim lwn As New DataAccess.LawanTransaksi(Utility.ACCESS_FILE_PATH)
        Dim lwnTransaksi As New DataTemplate.LawanTransaksi
        Try
            lwn.Open()
            lwnTransaksi.Npwp = Utility.RemoveFormatNpwp(A2.Text)
            lwnTransaksi.Nama = Utility.AddQuoteOnSql(A5.Text)
            lwnTransaksi.Alamat = Utility.AddQuoteOnSql(A6.Text)

            If lwn.IsLawanTransaksiExist(Utility.RemoveFormatNpwp(A2.Text)) Then
                lwn.UpdateLawanTransaksi(lwnTransaksi)
            Else
                lwn.InsertLawanTransaksi(lwnTransaksi)
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        Finally
            lwn.Close()
            lwn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same duplicate-number check as ValidasiInput but only warns. Saving is still
    ''' blocked later by ValidasiInput.
    ''' </summary>
    Private Sub A1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A1.Leave
        Dim bts As New BuktiPotong(Utility.ACCESS_FILE_PATH)
        Try
            bts.Open()
            If Not EditMode Or (EditMode And A1.Text.Trim <> TplBp.Nomor) Then
                If bts.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    Utility.ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                End If
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        Finally
            bts.Close()
            bts.Dispose()
        End Try
    End Sub

End Class
End Namespace
