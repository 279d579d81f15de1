' Runs a modal dialog for entering or editing one BuktiPotongA record: a number (NTPN), NPWP,
' name, address and date, plus detail rows of gross amount and tax. The caller opens it through
' the overloaded ShowDialog, so EditMode and IdBp are set before Load runs. Load either fetches
' the record into TplBp or prefills identity fields from PROFILE_WP. Detail rows are added, edited
' and removed only in TplBp.DetilBp in memory, through Panel1 and DataGridView1. Button1 then
' validates and writes the header and totals through BuktiPotong. TplBp, EditMode, EditModeDetilBp
' and IdDetilBpEdit are the state shared between handlers.
Imports DataAccess.PPh42
Imports DataTemplate.PPh42
Imports System.Data

Namespace PPh42
Public Class Bp12

    ''' <summary>
    ''' Income-type id stamped on every detail row created in Button5_Click.
    ''' </summary>
    Private IdJenisPenghasilan As Integer = 24
    ''' <summary>
    ''' Form id stamped on a record only when it is inserted, not on update.
    ''' </summary>
    Private IdFormulir As Integer = 12
    ''' <summary>
    ''' Id of the record to load in edit mode; it is passed to GetBpA as a string, and defaults to
    ''' -1 when the caller gives none.
    ''' </summary>
    Private IdBp As Double
    ''' <summary>
    ''' Chooses both the Load branch (load from storage or prefill from the profile) and the save
    ''' branch (UpdateBpA or SimpanBpA).
    ''' </summary>
    Private EditMode As Boolean
    ''' <summary>
    ''' In-memory record that the grid, validation and save all read; Load replaces it, so it is
    ''' never read before the form has loaded.
    ''' </summary>
    Private TplBp As BuktiPotongA
    ''' <summary>
    ''' IdDetilBpEdit holds the detail id taken from the selected grid row in Button2_Click, and
    ''' Button5_Click uses it to find the row to overwrite.
    ''' </summary>
    Private IdDetilBpEdit As String
    Private EditModeDetilBp As Boolean = False

    ''' <summary>
    ''' Use this overload instead of the base ShowDialog, because the fields it sets are read in the
    ''' Load handler that the base call triggers.
    ''' </summary>
    Public Overloads Function ShowDialog(isEdit As Boolean, Optional IdDtl As Double = -1) As DialogResult
        EditMode = isEdit
        IdBp = IdDtl
        Return MyBase.ShowDialog()
    End Function

    Private TplLampiran As DataTemplate.PPh42.LampiranSpt
    ''' <summary>
    ''' Must be set before a new record is saved, because InputData reads TplLampiran.Id for the
    ''' insert.
    ''' </summary>
    Public Property LampiranSpt As DataTemplate.PPh42.LampiranSpt
        Get
            Return TplLampiran
        End Get
        Set(value As DataTemplate.PPh42.LampiranSpt)
            TplLampiran = value
        End Set
    End Property

    ''' <summary>
    ''' Pressing Enter moves focus to the next control by sending Tab, and marks the key handled so
    ''' no Enter character reaches the box.
    ''' </summary>
    Private Sub A1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A2.KeyPress
        NumberOnly(e)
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

    Private Sub A39_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles A39.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A40_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        NumberOnly(e)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A41_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        NumberOnly(e)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        NumberOnly(e, False, True)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        NumberOnly(e)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reformats the gross amount and fills the tax box with 5% of it. For example, a plain value
    ''' of 1000000 gives 1000000 * 5 / 100 = 50000, which FormatRupiah formats into TextBox4. If any
    ''' step in the Try throws, TextBox4 keeps its previous text.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As System.EventArgs) Handles TextBox2.Leave
        sender.Text = FormatRupiah(sender.Text)
        Try
            TextBox4.Text = FormatRupiah((FormatPlainNumber(sender.Text) * 5) / 100)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox4_Leave(sender As Object, e As System.EventArgs) Handles TextBox4.Leave
        sender.Text = FormatRupiah(sender.Text)
    End Sub

    Private Sub LoadRefIdentitas()

    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a warning, selects and
    ''' focuses the field, and returns False so Button1_Click does not save.
    ''' </summary>
    Private Function ValidasiInput() As Boolean
        If Utility.SESSION_SPT Is Nothing Then
            ShowWarning("Session Anda sudah habis. Silahkan pilih SPT lagi !")
            Return False
        End If

        'validasi input
        If A1.Text.Trim = "" Then
            ShowWarning("NTPN tidak boleh kosong !")
            A1.SelectAll()
            A1.Focus()
            Return False
        End If
        ' Compares the untrimmed length, so only texts shorter than 16 characters fail here.
        If A1.TextLength < 16 Then
            ShowWarning("NTPN harus 16 digit !")
            A1.SelectAll()
            A1.Focus()
            Return False
        End If
        Dim Access As New BuktiPotong(ACCESS_FILE_PATH)
        Try
            Access.Open()
            ' Runs the duplicate-number check for new records, and in edit mode only when the
            ' number has changed, so a record is not rejected for matching itself.
            If EditMode = False Or (EditMode = True And A1.Text.Trim <> TplBp.Nomor) Then
                If Access.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    ShowWarning("NTPN sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                    Return False
                End If
            End If
        Finally
            ' The Finally closes and disposes the connection even when the duplicate check returns
            ' early.
            Access.Close()
            Access.Dispose()
        End Try
        If RemoveFormatNpwp(A2.Text).Trim = "" Then
            ShowWarning("NPWP tidak boleh kosong !")
            A2.SelectAll()
            A2.Focus()
            Return False
        End If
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
        ' A date text equal to "/" plus the two-digit session period plus "/" plus the session
        ' year has an empty day part. For period 3 that is "/03/" followed by the year.
        If A39.Text.Trim = "/" & SESSION_SPT.MasaPjk.ToString.PadLeft(2, "0") & "/" & SESSION_SPT.ThnPjk Then
            ShowWarning("Tanggal tidak boleh kosong !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If
        ' Anything shorter than the ten characters of dd/mm/yyyy is rejected before the split.
        If A39.Text.Length < 10 Then
            ShowWarning("Tanggal wajib diisi !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If
        ' The day, month and year parts go first to a general date check and then to a check
        ' against the session's period and year.
        Dim tgl() As String = A39.Text.Split("/")
        If Not Utility.ValidasiTanggal(tgl) Then
            ShowWarning("Tanggal SPT tidak valid !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If
        If Not Utility.ValidasiTanggalBp(tgl, SESSION_SPT.MasaPjk, SESSION_SPT.ThnPjk) Then
            ShowWarning("Tanggal SSP tidak valid !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If
        ' Totals are summed from the in-memory detail rows, so a record with no rows fails on a
        ' zero gross.
        Dim JumlahBruto As Double = 0
        Dim JumlahPph As Double = 0
        For Each item As DetilBuktiPotongA In TplBp.DetilBp
            JumlahBruto += item.Bruto
            JumlahPph += item.PPh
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
    ''' Copies the form fields into TplBp, recomputes the totals from the detail rows, then updates
    ''' or inserts on a single open connection.
    ''' </summary>
    Private Sub InputData()
        Dim JumlahBruto As Double
        Dim JumlahPph As Double
        Dim Access As New BuktiPotong(ACCESS_FILE_PATH)
        Try
            Access.Open()
            ' Text fields go through AddQuoteOnSql and upper-casing before storage; NPWP is stored
            ' without its formatting.
            TplBp.Nomor = AddQuoteOnSql(A1.Text)
            TplBp.Npwp = RemoveFormatNpwp(A2.Text)
            TplBp.Nama = AddQuoteOnSql(A5.Text.ToUpper)
            TplBp.Alamat = AddQuoteOnSql(A6.Text.ToUpper)
            TplBp.Tanggal = A39.Text
            For Each item As DetilBuktiPotongA In TplBp.DetilBp
                JumlahBruto += item.Bruto
                JumlahPph += item.PPh
            Next
            TplBp.JumlahBruto = JumlahBruto
            TplBp.JumlahPPh = JumlahPph
            If EditMode Then
                ' A zero return from the data layer is treated as a failed save and thrown, so
                ' Button1_Click shows the error and keeps the dialog open.
                If Access.UpdateBpA(TplBp) = 0 Then
                    Throw New Exception("Gagal Simpan Bukti Potong !")
                End If
            Else
                ' Only new records get the form id and attachment id; an update leaves them as
                ' loaded.
                TplBp.IdFormulir = IdFormulir
                TplBp.IdLampiran = TplLampiran.Id
                If Access.SimpanBpA(TplBp) = 0 Then
                    Throw New Exception("Gagal Simpan Bukti Potong !")
                End If
                ' The new identity is read on the same connection straight after the insert and
                ' stored back into TplBp.Id.
                TplBp.Id = Access.GetIdentity
            End If

        Finally
            Access.Close()
            Access.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Setting DialogResult to OK after a successful save closes the modal dialog and tells the
    ''' caller to refresh. Validation failures and exceptions leave it open.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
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
        TextBox4.Text = ""
    End Sub

    ''' <summary>
    ''' TplBp is created before anything else, so the handlers always have a record to work on. In
    ''' edit mode LoadDataBp then replaces it.
    ''' </summary>
    Private Sub Bp4_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Panel1.Visible = False
            TplBp = New BuktiPotongA
            LoadRefIdentitas()
            If EditMode Then
                LoadDataBp()
            Else
                ' A new record starts with the taxpayer profile's NPWP and name, and with address,
                ' city and postal code joined by spaces.
                A2.Text = PROFILE_WP.Npwp
                A5.Text = PROFILE_WP.Nama
                A6.Text = PROFILE_WP.Alamat & " " & PROFILE_WP.Kota & " " & PROFILE_WP.KodePos
            End If

        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the fields from the stored record and disables the add button when it already has
    ''' detail rows.
    ''' </summary>
    Private Sub LoadDataBp()
        Dim Access As New BuktiPotong(ACCESS_FILE_PATH)
        Try
            Access.Open()
            TplBp = Access.GetBpA(CStr(IdBp))
            A1.Text = TplBp.Nomor
            A2.Text = TplBp.Npwp
            A5.Text = TplBp.Nama
            A6.Text = TplBp.Alamat
            A39.Text = TplBp.Tanggal
            RefreshDataGridDetilBp()
            If TplBp.DetilBp.Count > 0 Then
                Button4.Enabled = False
            End If
        Finally
            Access.Close()
            Access.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the detail rows to the grid. When there are no rows, an empty table still gives
    ''' IdDetilBp, Bruto and PPh columns, so the by-name cell lookups in Button2_Click and
    ''' Button3_Click find those columns.
    ''' </summary>
    Private Sub RefreshDataGridDetilBp()
        Dim dt As DataTable
        If TplBp.DetilBp.Count > 0 Then
            dt = Convert(TplBp.DetilBp)
            ' Removes the columns of the converted table that the grid does not show.
            dt.Columns.Remove("Uraian")
            dt.Columns.Remove("Tarif")
            dt.Columns.Remove("Opsi")
            dt.Columns.Remove("IdBp")
            dt.Columns.Remove("idJenisPenghasilan")
        Else
            dt = New DataTable
            dt.Columns.Add("IdDetilBp")
            dt.Columns.Add("Bruto")
            dt.Columns.Add("PPh")
        End If
        DataGridView1.DataSource = dt
        DataGridView1.Refresh()
    End Sub

    ''' <summary>
    ''' Opens the detail panel in add mode, with empty amount boxes.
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

    ''' <summary>
    ''' Hides the panel and discards whatever was typed in it.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Validates the panel amounts, then either overwrites the detail row being edited or appends a
    ''' new one, and redraws the grid.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Dim detil As New DetilBuktiPotongA
        Try

            If TextBox2.Text.Trim = "" Then
                ShowWarning("Jumlah Bruto tidak boleh kosong !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Return
            End If
            ' These comparisons convert the text to a number implicitly; a conversion error is
            ' caught below and shown through ShowError.
            If TextBox2.Text <= 0 Then
                ShowWarning("Jumlah Bruto tidak boleh 0 !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Return
            End If
            If TextBox4.Text.Trim = "" Then
                ShowWarning("PPh tidak boleh kosong !")
                TextBox4.SelectAll()
                TextBox4.Focus()
                Return
            End If
            If TextBox4.Text <= 0 Then
                ShowWarning("Jumlah PPh tidak boleh 0 !")
                TextBox4.SelectAll()
                TextBox4.Focus()
                Return
            End If
            ' Gross must be at least the tax; for example gross 40000 with tax 50000 is rejected.
            If CDbl(TextBox2.Text) < CDbl(TextBox4.Text) Then
                ShowWarning("Jumlah Bruto tidak boleh lebih kecil dari PPh !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Return
            End If
            ' In edit mode the matching row in TplBp.DetilBp is changed in place, and the new
            ' detil object is not added to the list.
            If EditModeDetilBp Then
                detil.IdDetilBp = IdDetilBpEdit
                For Each item As DetilBuktiPotongA In TplBp.DetilBp
                    If item.IdDetilBp = IdDetilBpEdit Then
                        item.Bruto = FormatPlainNumber(TextBox2.Text)
                        item.PPh = FormatPlainNumber(TextBox4.Text)
                        Exit For
                    End If
                Next
            Else
                ' A new row is linked to the current TplBp.Id and gets a fixed description and the
                ' income-type id from the field.
                detil.IdBp = TplBp.Id
                detil.IdJenisPenghasilan = IdJenisPenghasilan
                detil.Uraian = AddQuoteOnSql("Pengalihan Hak atas Tanah/Bangunan")
                detil.Bruto = FormatPlainNumber(TextBox2.Text)
                detil.PPh = FormatPlainNumber(TextBox4.Text)
                TplBp.DetilBp.Add(detil)
            End If
            Panel1.Visible = False
            RefreshDataGridDetilBp()
            ' While any detail row exists the add button stays disabled, so the user edits the
            ' existing row instead of adding another.
            If TplBp.DetilBp.Count > 0 Then
                Button4.Enabled = False
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Selects the whole row whenever a cell is entered, so SelectedRows is filled for the edit and
    ''' delete buttons.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, _
                                    e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                    Handles DataGridView1.CellEnter
        sender.Rows(e.RowIndex).Selected = True
    End Sub


    ''' <summary>
    ''' Loads the first selected row's id and amounts into the panel and switches it to edit mode
    ''' for Button5_Click.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                EditModeDetilBp = True
                IdDetilBpEdit = DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("IdDetilBp").Value
                Panel1.Visible = True
                TextBox2.Text = FormatRupiah(DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("Bruto").Value)
                TextBox4.Text = FormatRupiah(DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("Pph").Value)
                TextBox2.Focus()
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, removes from TplBp.DetilBp each row whose id matches a selected grid
    ''' row. Nothing is deleted from storage until the record is saved.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                If ShowConfirmYesNo("Anda yakin menghapus data diatas ?") = Windows.Forms.DialogResult.Yes Then
                    For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                        For Each item As DetilBuktiPotongA In TplBp.DetilBp
                            If item.IdDetilBp = DataGridView1.Rows(DataGridView1.SelectedRows.Item(i).Index).Cells("IdDetilBp").Value Then
                                ' Exit For right after Remove matters, because changing the list
                                ' during its For Each would break the enumeration.
                                TplBp.DetilBp.Remove(item)
                                Exit For
                            End If
                        Next
                    Next
                    RefreshDataGridDetilBp()
                End If
            End If
            ' Enables adding again once the last detail row is gone.
            If TplBp.DetilBp.Count < 1 Then
                Button4.Enabled = True
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

End Class
End Namespace
