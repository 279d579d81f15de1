' Runs a modal dialog that creates or edits one Bukti Potong header together with its in-memory
' list of detail lines, all held in the TplBp template. The caller sets LampiranSpt, then calls
' the ShowDialog overload, which fixes the mode and id before the Load handler either starts a
' blank template or reads the stored one. Detail lines are added, edited and removed only in
' TplBp.DetilBp through Panel1 and DataGridView1; nothing touches the database until Button1
' validates and InputData inserts or updates the header. Leaving the NPWP and address fields
' separately reads or upserts the counterparty record in the LawanTransaksi store.
Namespace PPh42
Public Class Bp11

#Region " Variables "

    ''' <summary>
    ''' Fixed value stamped on every detail line created in Button5_Click.
    ''' </summary>
    Dim IdJenisPenghasilan As Integer = 19
    ''' <summary>
    ''' Fixed value stamped on the header only when it is inserted, never on update.
    ''' </summary>
    Dim IdFormulir As Integer = 11
    ''' <summary>
    ''' Id of the stored header to load in edit mode; ShowDialog defaults it to -1 when no id is
    ''' given.
    ''' </summary>
    Dim IdBp As Double
    ''' <summary>
    ''' Read by Load, validation, save and the A1/A2 leave handlers, so it must be set before the
    ''' form loads.
    ''' </summary>
    Dim EditMode As Boolean
    ''' <summary>
    ''' Working copy of the header and its detail lines; replaced by the stored record in edit mode
    ''' and only persisted by InputData.
    ''' </summary>
    Dim TplBp As DataTemplate.PPh42.BuktiPotongA
    ''' <summary>
    ''' Set by Button2 together with EditModeDetilBp so that Button5 updates this detail line
    ''' instead of adding a new one.
    ''' </summary>
    Dim IdDetilBpEdit As String
    Dim EditModeDetilBp As Boolean = False
    Dim TplLampiran As DataTemplate.PPh42.LampiranSpt

#End Region

#Region " Properties "

    ''' <summary>
    ''' Must be assigned before a save in add mode, because InputData reads its Id; if it is
    ''' Nothing, that read raises a NullReferenceException, which Button1 reports.
    ''' </summary>
    Public Property LampiranSpt() As DataTemplate.PPh42.LampiranSpt
        Get
            Return TplLampiran
        End Get
        Set(ByVal value As DataTemplate.PPh42.LampiranSpt)
            TplLampiran = value
        End Set
    End Property

#End Region

#Region " Show Dialog "

    ''' <summary>
    ''' Stores the mode and id before calling the base ShowDialog, because the base call raises
    ''' Load, which reads both values.
    ''' </summary>
    Overloads Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal IdDtl As Double = -1) As DialogResult
        EditMode = isEdit
        IdBp = IdDtl
        Return MyBase.ShowDialog()
    End Function

#End Region

#Region " Key Press "

    Private Sub A1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A1.KeyPress
        ' Enter moves focus to the next control; marking the key handled stops the Enter character
        ' from reaching the text box.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A2.KeyPress
        ' NumberOnly runs before the Enter test, so its filtering applies to every key, and Enter
        ' still advances focus afterwards.
        NumberOnly(e, False, False)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A5.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A6.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A39_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A39.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A40_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A40.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A41_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A41.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Same filter as the other amount boxes, but with the third argument set to True for the
        ' rate field.
        NumberOnly(e, False, True)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

#End Region

#Region " Leave "

    ''' <summary>
    ''' Derives PPh as bruto times rate divided by 100; for example, bruto 1,000,000 at rate 10
    ''' gives 100,000. Any parse or format exception is swallowed, leaving TextBox4 as it was.
    ''' </summary>
    Private Sub HitungOtomatis()
        Try
            TextBox4.Text = FormatRupiah((FormatPlainNumber(TextBox2.Text, False) * FormatPlainNumber(TextBox3.Text, True)) / 100, False)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        ' Reformats first, so the recalculation reads the formatted text that FormatPlainNumber
        ' then parses.
        sender.Text = FormatRupiah(sender.Text, False)
        HitungOtomatis()
    End Sub

    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        HitungOtomatis()
    End Sub

    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        ' Only reformats and does not recalculate, so a PPh typed by hand stays until TextBox2 or
        ' TextBox3 is left again.
        sender.Text = FormatRupiah(sender.Text, False)
    End Sub

#End Region

#Region " Load Reference "

    Private Sub LoadRefIdentitas()
    End Sub

#End Region

#Region " Input Data "

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, focusing the offending field. The
    ''' session check comes first because the later date checks read SESSION_SPT.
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
            Dim da As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
            Try
                da.Open()
                ' Uniqueness is checked for every new slip, and in edit mode only when the number
                ' differs from the loaded one, so an unchanged number does not collide with its
                ' own record. Or/And do not short-circuit, so TplBp is read in both modes; Load
                ' always creates it first.
                If Not EditMode Or (EditMode And (A1.Text.Trim <> TplBp.Nomor)) Then
                    If da.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                        ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                        A1.SelectAll()
                        A1.Focus()
                        Return False
                    End If
                End If
            Finally
                ' The Finally closes the connection on both the duplicate return and the normal
                ' path.
                da.Close()
                da.Dispose()
            End Try
        End If
        If RemoveFormatNpwp(A2.Text).Trim = "" Then
            ShowWarning("NPWP tidak boleh kosong !")
            A2.SelectAll()
            A2.Focus()
            Return False
        ElseIf Not IsNPWPValid(Npwp9(A2.Text), "", "") Then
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
        End If
        ' A complete dd/mm/yyyy value has 10 characters, so anything shorter is rejected before it
        ' is split and parsed.
        If A39.Text.Length < 10 Then
            ShowWarning("Tanggal wajib diisi !")
            A39.SelectAll()
            A39.Focus()
            Return False
        ElseIf Not ValidasiTanggal(A39.Text.Split("/")) Then
            ShowWarning("Tanggal tidak valid !")
            A39.SelectAll()
            A39.Focus()
            Return False
        ElseIf Not ValidasiTanggalBp(A39.Text.Split("/"), SESSION_SPT.MasaPjk, SESSION_SPT.ThnPjk) Then
            ShowWarning("Tanggal Pemungutan / Pemotongan tidak valid !")
            A39.SelectAll()
            A39.Focus()
            Return False
        ElseIf RemoveFormatNpwp(A40.Text).Trim = "" Then
            ShowWarning("NPWP Pemotong tidak boleh kosong !")
            A40.SelectAll()
            A40.Focus()
            Return False
        ElseIf Not IsNPWPValid(Npwp9(A40.Text), "", "") Then
            ShowWarning("NPWP Pemotong tidak valid !")
            A40.SelectAll()
            A40.Focus()
            Return False
        ElseIf A41.Text.Trim = "" Then
            ShowWarning("Nama Pemotong tidak boleh kosong !")
            A41.SelectAll()
            A41.Focus()
            Return False
        Else
            ' Totals come from the in-memory detail lines, so an empty list gives 0 and fails the
            ' bruto check below.
            Dim totalBruto As Double = 0
            Dim totalPph As Double = 0
            For Each detilBp As DataTemplate.PPh42.DetilBuktiPotongA In TplBp.DetilBp
                totalBruto += detilBp.Bruto
                totalPph += detilBp.PPh
            Next
            If totalBruto = 0 Then
                ShowWarning("Jumlah Bruto tidak boleh kosong !")
                Return False
            End If
            If totalPph = 0 Then
                ShowWarning("Jumlah PPh tidak boleh kosong ")
                Return False
            End If
            Return True
        End If

    End Function

    ''' <summary>
    ''' Copies form fields into TplBp and writes it in one connection. A zero affected-row count
    ''' becomes an exception, which Button1 catches, so the dialog stays open with no success
    ''' message.
    ''' </summary>
    Private Sub InputData()

        Dim da As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            da.Open()

            ' Free-text fields pass through AddQuoteOnSql, and names and addresses are upper-cased
            ' before storage; NPWPs are stored without formatting.
            TplBp.Nomor = AddQuoteOnSql(A1.Text)
            TplBp.Npwp = RemoveFormatNpwp(A2.Text)
            TplBp.Nama = AddQuoteOnSql(A5.Text.ToUpper())
            TplBp.Alamat = AddQuoteOnSql(A6.Text.ToUpper())
            TplBp.Tanggal = A39.Text
            TplBp.NpwpPemotong = RemoveFormatNpwp(A40.Text)
            TplBp.NamaPemotong = AddQuoteOnSql(A41.Text.ToUpper())
            ' Header totals are recomputed from the detail lines at each save instead of being
            ' kept in step during editing.
            Dim jmlBruto As Double = 0
            Dim jmlPph As Double = 0
            For Each detilBp As DataTemplate.PPh42.DetilBuktiPotongA In TplBp.DetilBp
                jmlBruto += detilBp.Bruto
                jmlPph += detilBp.PPh
            Next
            TplBp.JumlahBruto = jmlBruto
            TplBp.JumlahPPh = jmlPph

            If EditMode Then
                If da.UpdateBpA(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
            Else
                TplBp.IdFormulir = IdFormulir
                TplBp.IdLampiran = TplLampiran.Id
                If da.SimpanBpA(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
                ' After an insert, the new identity is read back into TplBp.Id on the same open
                ' connection.
                TplBp.Id = da.GetIdentity()
            End If


        Finally
            da.Close()
            da.Dispose()
        End Try

    End Sub

#End Region

#Region " Buttons "

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            ' DialogResult is set to OK only after a successful save, which closes the modal form;
            ' on failure the form remains for correction.
            If ValidasiInput() Then
                InputData()
                ShowInfo("Data berhasil disimpan.")
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub ClearDetilInputan()
        TextBox2.Text = ""
        ' Resets the rate to the TARIF42.Deviden default while clearing bruto and PPh, ready for a
        ' new line.
        TextBox3.Text = FormatRupiah(TARIF42.Deviden, True)
        TextBox4.Text = ""
    End Sub

#End Region

#Region " Load Data "

    Private Sub Bp4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Panel1.Visible = False

            ' TplBp is created before anything else because the detail and validation handlers
            ' dereference it even in add mode; edit mode then replaces it with the stored record.
            TplBp = New DataTemplate.PPh42.BuktiPotongA
            LoadRefIdentitas()

            If EditMode Then
                LoadDataBp()
            Else
                ' Add mode defaults the date to day 01 of the session's tax month, padded to two
                ' digits (month 3 becomes "03"), and prefills the cutter fields from the profile.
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
    ''' Fills the header fields from the stored record and shows its detail lines. Button4 is
    ''' disabled once any detail exists, so a new line can only be started while the list is empty.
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
            A39.Text = TplBp.Tanggal
            A40.Text = TplBp.NpwpPemotong
            A41.Text = TplBp.NamaPemotong

            RefreshDataGridDetilBp()

            If TplBp.DetilBp.Count > 0 Then
                Button4.Enabled = False
            End If
        Finally
            dal.Close()
            dal.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' The converted table drops four columns so the grid shows the same IdDetilBp, Bruto, Tarif
    ''' and PPh columns that the empty-case table builds. Button2 and Button3 look up cells by those
    ''' column names.
    ''' </summary>
    Private Sub RefreshDataGridDetilBp()
        Dim dtDetilBp As DataTable
        If TplBp.DetilBp.Count > 0 Then
            dtDetilBp = Convert(TplBp.DetilBp)
            dtDetilBp.Columns.Remove("Uraian")
            dtDetilBp.Columns.Remove("Opsi")
            dtDetilBp.Columns.Remove("IdBp")
            dtDetilBp.Columns.Remove("idJenisPenghasilan")
        Else
            dtDetilBp = New DataTable
            dtDetilBp.Columns.Add("IdDetilBp")
            dtDetilBp.Columns.Add("Bruto")
            dtDetilBp.Columns.Add("Tarif")
            dtDetilBp.Columns.Add("PPh")
        End If
        DataGridView1.DataSource = dtDetilBp
        DataGridView1.Refresh()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' Clears any pending edit target so that Button5 appends a new line.
            EditModeDetilBp = False
            ClearDetilInputan()
            Panel1.Visible = True
            TextBox2.Focus()
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Validates the panel fields, then either updates the line chosen in Button2 in place or
    ''' appends a new one. Either way the grid is rebuilt and Button4 is disabled while any line
    ''' exists.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim dtlBp As New DataTemplate.PPh42.DetilBuktiPotongA
        Try

            If TextBox2.Text.Trim = "" Then
                ShowWarning("Jumlah Bruto tidak boleh kosong !")
                TextBox2.SelectAll()
                TextBox2.Focus()
            ElseIf TextBox2.Text <= 0 Then
                ShowWarning("Jumlah Bruto tidak boleh 0 !")
                TextBox2.SelectAll()
                TextBox2.Focus()
            ElseIf TextBox3.Text.Trim = "" Then
                ShowWarning("Tarif tidak boleh kosong !")
                TextBox3.SelectAll()
                TextBox3.Focus()
            ElseIf TextBox4.Text.Trim = "" Then
                ShowWarning("PPh tidak boleh kosong !")
                TextBox4.SelectAll()
                TextBox4.Focus()
            ElseIf CDbl(TextBox2.Text) < CDbl(TextBox4.Text) Then
                ShowWarning("Jumlah Bruto tidak boleh lebih kecil dari PPh !")
                TextBox2.SelectAll()
                TextBox2.Focus()
            Else

                If EditModeDetilBp Then
                    dtlBp.IdDetilBp = IdDetilBpEdit
                    ' Lines are matched by IdDetilBp and changed in place inside TplBp.DetilBp, so
                    ' the change is only kept when the header is saved.
                    For Each detilBp As DataTemplate.PPh42.DetilBuktiPotongA In TplBp.DetilBp
                        If detilBp.IdDetilBp = IdDetilBpEdit Then
                            detilBp.Bruto = FormatPlainNumber(TextBox2.Text, False)
                            detilBp.Tarif = FormatPlainNumber(TextBox3.Text, True)
                            detilBp.PPh = FormatPlainNumber(TextBox4.Text, False)
                            Exit For
                        End If
                    Next
                Else
                    ' The new line takes the header's current Id and the fixed income-type id from
                    ' the fields.
                    dtlBp.IdBp = TplBp.Id
                    dtlBp.IdJenisPenghasilan = IdJenisPenghasilan
                    dtlBp.Uraian = AddQuoteOnSql("Deviden Dalam Negeri")
                    dtlBp.Bruto = FormatPlainNumber(TextBox2.Text, False)
                    dtlBp.Tarif = FormatPlainNumber(TextBox3.Text, True)
                    dtlBp.PPh = FormatPlainNumber(TextBox4.Text, False)
                    TplBp.DetilBp.Add(dtlBp)
                End If
                Panel1.Visible = False
                RefreshDataGridDetilBp()

                If TplBp.DetilBp.Count > 0 Then
                    Button4.Enabled = False
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Selects the whole row on any cell entry so that SelectedRows is filled for Button2 and
        ' Button3.
        sender.Rows(e.RowIndex).Selected = True
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                EditModeDetilBp = True
                ' Only the first selected row is edited, and its id is kept in IdDetilBpEdit for
                ' Button5.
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

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                If ShowConfirmYesNo("Anda yakin menghapus data diatas ?") = DialogResult.Yes Then
                    ' For each selected row, removes the first detail line with the same
                    ' IdDetilBp. Leaving the inner loop right after Remove avoids continuing an
                    ' enumeration over a collection that has just changed.
                    For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                        For Each detilBp As DataTemplate.PPh42.DetilBuktiPotongA In TplBp.DetilBp
                            If detilBp.IdDetilBp = DataGridView1.Rows(DataGridView1.SelectedRows.Item(i).Index).Cells("IdDetilBp").Value Then
                                TplBp.DetilBp.Remove(detilBp)
                                Exit For
                            End If
                        Next
                    Next
                    RefreshDataGridDetilBp()
                End If
            End If
            ' Runs even if the user declines, re-enabling Button4 whenever the list is empty.
            If TplBp.DetilBp.Count < 1 Then
                Button4.Enabled = True
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only in add mode, a known counterparty NPWP fills the name and address from the stored
    ''' record; lookup errors are shown and the connection is still closed.
    ''' </summary>
    Private Sub A2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A2.Leave
        Dim da As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim t As New DataTemplate.LawanTransaksi
        Try
            da.Open()
            If Not EditMode Then
                If da.IsLawanTransaksiExist(RemoveFormatNpwp(sender.Text)) Then
                    t = da.GetLawanTransaksi(RemoveFormatNpwp(sender.Text))
                    A5.Text = t.Nama
                    A6.Text = t.Alamat
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            da.Close()
            da.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' On every exit from A6 with a valid NPWP, inserts or updates the counterparty with the
    ''' current name and address, in both add and edit mode.
    ''' </summary>
    Private Sub A6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A6.Leave
        If Not IsNPWPValid(Npwp9(A2.Text)) Then Exit Sub
        Dim da As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim t As New DataTemplate.LawanTransaksi
        Try
            da.Open()
            t.Npwp = RemoveFormatNpwp(A2.Text)
            t.Nama = AddQuoteOnSql(A5.Text)
            t.Alamat = AddQuoteOnSql(A6.Text)
            If da.IsLawanTransaksiExist(RemoveFormatNpwp(A2.Text)) Then
                da.UpdateLawanTransaksi(t)
            Else
                da.InsertLawanTransaksi(t)
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            da.Close()
            da.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Gives early feedback with the same duplicate test as ValidasiInput, but only warns; the
    ''' save-time check is the one that blocks.
    ''' </summary>
    Private Sub A1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A1.Leave
        Dim da As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            da.Open()
            If Not EditMode Or (EditMode And (A1.Text.Trim <> TplBp.Nomor)) Then
                If da.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            da.Close()
            da.Dispose()
        End Try
    End Sub
#End Region

End Class
End Namespace
