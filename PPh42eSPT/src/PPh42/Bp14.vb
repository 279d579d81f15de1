' A modal dialog for entering or editing one BuktiPotongA record, holding header fields plus a
' list of DetilBuktiPotongA rows with gross (Bruto) and tax (PPh) amounts. A caller sets
' LampiranSpt and then calls the shadowed ShowDialog, which stores EditMode and IdBp so the Load
' handler can read the record from the database or prefill from PROFILE_WP. Detail rows are added,
' edited and deleted only in the in-memory TplBp.DetilBp list through Panel1 and DataGridView1.
' Button1 runs ValidasiInput and then InputData, which opens a BuktiPotong connection and inserts
' or updates the header with recomputed totals. Button4 is disabled whenever the list has a row,
' so the add path yields at most one detail row.
Imports System.Windows.Forms
Imports DataTemplate.PPh42
Imports DataAccess.PPh42

Namespace PPh42
Public Class Bp14
    ''' <summary>
    ''' Stamped on every detail row created in Button5_Click.
    ''' </summary>
    Private IdJenisPenghasilan As Integer = 20
    ''' <summary>
    ''' Stamped on the header only when a new record is inserted.
    ''' </summary>
    Private IdFormulir As Integer = 14

    ''' <summary>
    ''' Key of the record to load in edit mode; set by ShowDialog, -1 when no id is passed.
    ''' </summary>
    Private IdBp As Double
    Private EditMode As Boolean
    ''' <summary>
    ''' The record being built or edited; replaced in Load, filled from the controls by InputData,
    ''' and its DetilBp list backs the grid.
    ''' </summary>
    Private TplBp As BuktiPotongA
    ''' <summary>
    ''' Holds the grid's IdDetilBp cell value for the row being edited; Button5_Click compares it
    ''' with each detail's IdDetilBp.
    ''' </summary>
    Private IdDetilBpEdit As String
    ''' <summary>
    ''' Chooses in Button5_Click between updating an existing detail in place and appending a new
    ''' one.
    ''' </summary>
    Private EditModeDetilBp As Boolean = False

    Private TplLampiran As DataTemplate.PPh42.LampiranSpt
    ''' <summary>
    ''' Must be set before saving a new record, because InputData reads its Id for IdLampiran; an
    ''' unset value makes the insert throw, and Button1_Click shows the error.
    ''' </summary>
    Public Property LampiranSpt() As DataTemplate.PPh42.LampiranSpt
        Get
            Return TplLampiran
        End Get
        Set(ByVal value As DataTemplate.PPh42.LampiranSpt)
            TplLampiran = value
        End Set
    End Property

    ''' <summary>
    ''' Use this overload rather than the base ShowDialog: EditMode and IdBp must be set before Load
    ''' runs, otherwise the form always opens empty as a new record.
    ''' </summary>
    Public Shadows Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal IdDtl As Double = -1) As DialogResult
        Me.EditMode = isEdit
        Me.IdBp = IdDtl
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Enter acts as Tab: SendKeys moves focus to the next control, and Handled stops the Enter
    ''' character from reaching the box.
    ''' </summary>
    Private Sub A1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Utility.NumberOnly filters the key first, then Enter is turned into Tab as in the other
    ''' handlers.
    ''' </summary>
    Private Sub A2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A2.KeyPress
        Utility.NumberOnly(e)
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

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Utility.NumberOnly(e)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Utility.NumberOnly(e, , True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        Utility.NumberOnly(e)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reformats the gross amount, then derives the tax from it: a gross of 5,000,000 and a
    ''' SewaTanah rate of r give 50,000 × r in TextBox4.
    ''' </summary>
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        sender.Text = Utility.FormatRupiah(sender.Text)
        Try
            ' If the text cannot be converted, the exception is swallowed and TextBox4 keeps its
            ' previous value.
            Me.TextBox4.Text = Utility.FormatRupiah(Utility.FormatPlainNumber(sender.Text) * TARIF42.SewaTanah / 100)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        sender.Text = Utility.FormatRupiah(sender.Text)
    End Sub

    Private Sub A10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A10.KeyPress
        Utility.NumberOnly(e)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A8.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub LoadRefIdentitas()

    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure; most failures focus and select the
    ''' offending control so the user can retype.
    ''' </summary>
    Private Function ValidasiInput() As Boolean
        If SESSION_SPT Is Nothing Then
            ShowWarning("Session Anda sudah habis. Silahkan pilih SPT lagi !")
            Return False
        End If

        If A1.Text.Trim = "" Then
            ShowWarning("NTPN tidak boleh kosong !")
            A1.SelectAll()
            A1.Focus()
            Return False
        End If

        ' Counts characters rather than digits, so any text of 16 or more characters passes this
        ' check.
        If A1.TextLength < 16 Then
            ShowWarning("NTPN harus 16 digit !")
            A1.SelectAll()
            A1.Focus()
            Return False
        End If

        ' The connection is closed and disposed in Finally, even when the duplicate check returns
        ' early.
        Dim DB As New BuktiPotong(ACCESS_FILE_PATH)
        Try
            DB.Open()
            ' The number is looked up for new records, or when an edit changes it: editing a
            ' record numbered X and keeping X skips the lookup, so a record does not clash with
            ' itself.
            If Not (EditMode) Or (EditMode And A1.Text.Trim <> TplBp.Nomor) Then
                If DB.IsNomorBuktiPotongExist(A1.Text.Trim) = True Then
                    ShowWarning("NTPN sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                    Return False
                End If
            End If
        Finally
            DB.Close()
            DB.Dispose()
        End Try

        If RemoveFormatNpwp(A2.Text).Trim = "" Then
            ShowWarning("NPWP tidak boleh kosong !")
            A2.SelectAll()
            A2.Focus()
            Return False
        End If

        ' Npwp9 reduces the formatted A2 text before IsNPWPValid checks it.
        If IsNPWPValid(Npwp9(A2.Text)) = False Then
            ShowWarning("NPWP tidak valid !")
            A2.SelectAll()
            A2.Focus()
            Return False
        End If

        If A5.Text.Trim = "" Then
            ShowWarning("Nama tidak boleh kosong !")
            A5.SelectAll()
            A5.Focus()
            Return False
        End If

        ' RemoveFormatNpwp strips formatting from A10 too, so text made only of separators counts
        ' as empty.
        If Trim(RemoveFormatNpwp(A10.Text.Trim)) = "" Then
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

        ' A date box holding only its separators trims to "/  /" and is treated as empty; a partly
        ' filled date is caught by the length check below.
        If A39.Text.Trim = "/  /" Then
            ShowWarning("Tanggal tidak boleh kosong !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        If A39.Text.Length < 10 Then
            ShowWarning("Tanggal wajib diisi !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        ' The day, month and year parts are checked on their own first, and then against the
        ' session's MasaPjk and ThnPjk.
        Dim s() As String = A39.Text.Split("/")
        If ValidasiTanggal(s) = False Then
            ShowWarning("Tanggal SPT tidak valid !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        If ValidasiTanggalBp(s, SESSION_SPT.MasaPjk, SESSION_SPT.ThnPjk) = False Then
            ShowWarning("Tanggal SSP tidak valid !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        Dim JumlahBruto As Double = 0
        Dim JumlahPph As Double = 0

        ' Button5_Click refuses zero or negative amounts, so a zero total here in practice means
        ' the detail list is empty.
        For Each dtl As DetilBuktiPotongA In TplBp.DetilBp
            JumlahBruto = JumlahBruto + dtl.Bruto
            JumlahPph = JumlahPph + dtl.PPh
        Next

        If JumlahBruto = 0 Then
            ShowWarning("Jumlah Bruto tidak boleh kosong !")
            Return False
        End If

        If JumlahPph = 0 Then
            ShowWarning("Jumlah PPh tidak boleh kosong ")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Called only after ValidasiInput succeeds; it relies on TplBp already holding the detail
    ''' rows.
    ''' </summary>
    Private Sub InputData()
        Dim DB As New BuktiPotong(ACCESS_FILE_PATH)
        Try
            DB.Open()
            ' Text fields pass through AddQuoteOnSql, and names and places are upper-cased; the
            ' NPWP is stored without formatting, and the date is stored as typed.
            TplBp.Nomor = AddQuoteOnSql(A1.Text)
            TplBp.Npwp = RemoveFormatNpwp(A2.Text)
            TplBp.Nama = AddQuoteOnSql(A5.Text.ToUpper)
            TplBp.Alamat = AddQuoteOnSql(A6.Text.ToUpper)
            TplBp.Tanggal = A39.Text
            TplBp.Nop = AddQuoteOnSql(A10.Text.Trim)
            TplBp.Lokasi = AddQuoteOnSql(A8.Text.ToUpper)

            Dim JumlahBruto As Double = 0
            Dim JumlahPph As Double = 0

            For Each dtl As DetilBuktiPotongA In TplBp.DetilBp
                JumlahBruto = JumlahBruto + dtl.Bruto
                JumlahPph = JumlahPph + dtl.PPh
            Next

            ' Totals are recomputed from DetilBp at save time, so the header always matches the
            ' current list.
            TplBp.JumlahBruto = JumlahBruto
            TplBp.JumlahPPh = JumlahPph

            ' A zero return from UpdateBpA or SimpanBpA is raised as an exception; Button1_Click
            ' catches it, shows it, and leaves the dialog open.
            If EditMode = True Then
                If DB.UpdateBpA(TplBp) = 0 Then
                    Throw New Exception("Gagal Simpan Bukti Potong !")
                End If
            Else
                TplBp.IdFormulir = Me.IdFormulir
                TplBp.IdLampiran = TplLampiran.Id
                If DB.SimpanBpA(TplBp) = 0 Then
                    Throw New Exception("Gagal Simpan Bukti Potong !")
                End If
                ' GetIdentity is read on the same open connection, right after the insert, so
                ' TplBp gets the new key.
                TplBp.Id = DB.GetIdentity
            End If
        Finally
            DB.Close()
            DB.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' DialogResult is set only after a successful save; setting it closes the modal dialog with
    ''' OK.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ValidasiInput() = False Then
                Exit Sub
            End If

            InputData()
            ShowInfo("Data berhasil disimpan.")
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the detail panel before a new row is entered.
    ''' </summary>
    Private Sub ClearDetilInputan()
        Me.TextBox2.Text = ""
        Me.TextBox4.Text = ""
    End Sub

    ''' <summary>
    ''' Panel1 starts hidden, and TplBp is recreated on each load so an earlier record never leaks
    ''' into this one.
    ''' </summary>
    Private Sub Bp4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Panel1.Visible = False
            TplBp = New BuktiPotongA
            LoadRefIdentitas()
            If EditMode = True Then
                LoadDataBp()
            Else
                A2.Text = PROFILE_WP.Npwp
                A5.Text = PROFILE_WP.Nama
                ' A new record is prefilled from the taxpayer profile, joining address, city and
                ' postal code with spaces.
                A6.Text = PROFILE_WP.Alamat & " " & PROFILE_WP.Kota & " " & PROFILE_WP.KodePos
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the record by IdBp, copies its fields into the controls, and fills the grid from its
    ''' detail list.
    ''' </summary>
    Private Sub LoadDataBp()
        Dim DB As New BuktiPotong(ACCESS_FILE_PATH)
        Try
            DB.Open()
            TplBp = DB.GetBpA(IdBp)

            A1.Text = TplBp.Nomor
            A2.Text = TplBp.Npwp
            A5.Text = TplBp.Nama
            A6.Text = TplBp.Alamat
            A10.Text = TplBp.Nop
            A8.Text = TplBp.Lokasi
            A39.Text = TplBp.Tanggal

            RefreshDataGridDetilBp()

            ' A loaded record that already has details cannot get another added.
            If TplBp.DetilBp.Count > 0 Then
                Button4.Enabled = False
            End If
        Finally
            DB.Close()
            DB.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the grid from TplBp.DetilBp, dropping five columns from the converted table; an
    ''' empty list gets a table with the same IdDetilBp, Bruto and PPh columns, so Button2 and
    ''' Button3 can still look up cells by name.
    ''' </summary>
    Private Sub RefreshDataGridDetilBp()
        Dim ds As DataTable
        If TplBp.DetilBp.Count > 0 Then
            ds = Utility.Convert(TplBp.DetilBp)
            ds.Columns.Remove("Uraian")
            ds.Columns.Remove("Tarif")
            ds.Columns.Remove("Opsi")
            ds.Columns.Remove("IdBp")
            ds.Columns.Remove("idJenisPenghasilan")
        Else
            ds = New DataTable
            ds.Columns.Add("IdDetilBp")
            ds.Columns.Add("Bruto")
            ds.Columns.Add("PPh")
        End If
        DataGridView1.DataSource = ds
        DataGridView1.Refresh()
    End Sub

    ''' <summary>
    ''' Starts a new detail entry: clears edit mode so Button5 appends rather than updates.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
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
    ''' Cancels detail entry without changing the list.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the panel's values into TplBp.DetilBp in memory only; nothing is written to the
    ''' database until Button1.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim dtl As New DetilBuktiPotongA
        Try
            If TextBox2.Text.Trim = "" Then
                ShowWarning("Jumlah Bruto tidak boleh kosong !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            End If

            ' The formatted text is compared with 0 through VB's implicit conversion; text that
            ' cannot be converted throws and is reported by the Catch.
            If TextBox2.Text <= 0 Then
                ShowWarning("Jumlah Bruto tidak boleh 0 !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            End If

            If TextBox4.Text.Trim = "" Then
                ShowWarning("PPh tidak boleh kosong !")
                TextBox4.SelectAll()
                TextBox4.Focus()
                Exit Sub
            End If

            If TextBox4.Text <= 0 Then
                ShowWarning("Jumlah PPh tidak boleh 0 !")
                TextBox4.SelectAll()
                TextBox4.Focus()
                Exit Sub
            End If

            ' Gross must be at least the tax: a gross of 1,000,000 with a tax of 1,500,000 is
            ' rejected.
            If CDbl(TextBox2.Text) < CDbl(TextBox4.Text) Then
                ShowWarning("Jumlah Bruto tidak boleh lebih kecil dari PPh !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            End If

            ' In edit mode, the matching list item is updated in place by IdDetilBp and dtl is not
            ' added.
            If EditModeDetilBp = True Then
                dtl.IdDetilBp = CInt(IdDetilBpEdit)
                For Each detil As DetilBuktiPotongA In TplBp.DetilBp
                    If detil.IdDetilBp = IdDetilBpEdit Then
                        detil.Bruto = FormatPlainNumber(TextBox2.Text)
                        detil.PPh = FormatPlainNumber(TextBox4.Text)
                        Exit For
                    End If
                Next
            Else
                ' A new row takes the header's current Id, the fixed income-type id and a fixed
                ' description.
                dtl.IdBp = CInt(TplBp.Id)
                dtl.IdJenisPenghasilan = Me.IdJenisPenghasilan
                dtl.Uraian = AddQuoteOnSql("Persewaan Tanah/Bangunan")
                dtl.Bruto = FormatPlainNumber(TextBox2.Text)
                dtl.PPh = FormatPlainNumber(TextBox4.Text)
                TplBp.DetilBp.Add(dtl)
            End If

            Panel1.Visible = False
            RefreshDataGridDetilBp()

            ' Adding a row disables Button4, limiting the add path to a single detail row.
            If TplBp.DetilBp.Count > 0 Then
                Button4.Enabled = False
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the whole row on cell entry keeps SelectedRows filled for Button2 and Button3.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        sender.Rows(e.RowIndex).Selected = True
    End Sub

    ''' <summary>
    ''' Copies the first selected row into the panel and switches Button5 to update mode for that
    ''' IdDetilBp.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                EditModeDetilBp = True
                IdDetilBpEdit = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("IdDetilBp").Value
                Panel1.Visible = True
                TextBox2.Text = Utility.FormatRupiah(DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("Bruto").Value)
                TextBox4.Text = Utility.FormatRupiah(DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("Pph").Value)
                TextBox2.Focus()
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After a Yes confirmation, each selected row's IdDetilBp removes the first matching item from
    ''' the list, and then the grid is rebound.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                If ShowConfirmYesNo("Anda yakin menghapus data diatas ?") = Windows.Forms.DialogResult.Yes Then
                    For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                        For Each dtl As DetilBuktiPotongA In TplBp.DetilBp
                            If dtl.IdDetilBp = DataGridView1.Rows(DataGridView1.SelectedRows(i).Index).Cells("IdDetilBp").Value Then
                                TplBp.DetilBp.Remove(dtl)
                                Exit For
                            End If
                        Next
                    Next
                    RefreshDataGridDetilBp()
                End If
            End If

            ' Once the list is empty, Button4 is enabled again so a new detail can be added.
            If TplBp.DetilBp.Count < 1 Then
                Button4.Enabled = True
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub
End Class
End Namespace
