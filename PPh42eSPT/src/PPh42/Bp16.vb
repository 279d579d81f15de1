Namespace PPh42
Public Class Bp16

    '1. NTPN
    '2. NPWP
    '3. Nama
    '4. Alamat
    '5. Tanggal Pembayaran

    Dim IdJenisPenghasilan As Integer = 25
    ''' <summary>
    ''' Stored on the record only when a new one is inserted in InputData; an update leaves the
    ''' record's existing form id in place.
    ''' </summary>
    Dim IdFormulir As Integer = 16

    'fields
    Dim IdBp As Double
    ''' <summary>
    ''' Set by ShowDialog before the form loads. True makes Load read an existing record and makes
    ''' InputData update instead of insert.
    ''' </summary>
    Dim EditMode As Boolean

    ''' <summary>
    ''' The record being built or edited, along with its detail list. Load always creates or loads
    ''' it before any handler reads it.
    ''' </summary>
    Dim TplBp As DataTemplate.PPh42.BuktiPotongA
    ''' <summary>
    ''' The detail id taken from the selected grid row by Button2_Click. Button5_Click uses it to
    ''' find the item to change when EditModeDetilBp is True.
    ''' </summary>
    Dim IdDetilBpEdit As String
    ''' <summary>
    ''' Chooses whether Button5_Click adds a new detail item (False, set by Button4) or changes the
    ''' one named by IdDetilBpEdit (True, set by Button2).
    ''' </summary>
    Dim EditModeDetilBp As Boolean = False

    ''' <summary>
    ''' Supplies the Id that a newly inserted record is linked to. The caller must set LampiranSpt
    ''' before a save in add mode, or InputData reads Id from Nothing.
    ''' </summary>
    Dim TplLampiran As DataTemplate.PPh42.LampiranSpt
    Property LampiranSpt() As DataTemplate.PPh42.LampiranSpt
        Get
            Return TplLampiran
        End Get
        Set(ByVal value As DataTemplate.PPh42.LampiranSpt)
            TplLampiran = value
        End Set
    End Property

    ''' <summary>
    ''' The mode and id are stored before MyBase.ShowDialog runs, so Bp16_Load sees them. The
    ''' default of -1 applies only when isEdit is False; in edit mode the id is passed to GetBpA.
    ''' </summary>
    Overloads Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal IdDtl As Double = -1) As DialogResult
        EditMode = isEdit
        IdBp = IdDtl
        Return MyBase.ShowDialog()
    End Function

#Region "KeyPress Event"
    ''' <summary>
    ''' Enter is turned into a Tab key press and then discarded, so pressing Enter moves focus to
    ''' the next control instead of reaching the box. The other KeyPress handlers below do the same.
    ''' </summary>
    Private Sub A1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A2.KeyPress
        ' NumberOnly runs before the Enter test, so whatever it does to e happens first; the
        ' Enter-to-Tab step still runs afterwards.
        Utility.NumberOnly(e)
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

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Utility.NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        Utility.NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Computes the tax as bruto times the plain PP 23 rate divided by 100. For example, a rate of
    ''' 2 and a bruto of 1,000,000 give 20,000 before formatting. Any exception is swallowed, so
    ''' text that cannot be parsed leaves TextBox4 unchanged.
    ''' </summary>
    Private Sub HitungOtomatis()
        Try
            TextBox4.Text = Utility.FormatRupiah(Utility.FormatPlainNumber(TextBox2.Text) * Utility.FormatPlainNumber(Utility.TARIF42.Pp23, True) / 100)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        ' sender is typed as Object, so .Text is resolved at run time. The amount is reformatted
        ' before HitungOtomatis reads it back through FormatPlainNumber.
        sender.Text = Utility.FormatRupiah(sender.Text)
        HitungOtomatis()
    End Sub

    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        ' Only reformats the text; a PPh typed by hand is not recomputed or checked against the
        ' rate here.
        sender.Text = Utility.FormatRupiah(sender.Text)
    End Sub

    ''' <summary>
    ''' The checks run in screen order and stop at the first failure. A failure shows a warning,
    ''' focuses the offending box where there is one, and returns False. The detail sums at the end
    ''' read TplBp, so Load must already have created TplBp.
    ''' </summary>
    Private Function ValidasiInput() As Boolean
        'validasi session
        If Utility.SESSION_SPT Is Nothing Then
            Utility.ShowWarning("Session Anda sudah habis. Silahkan pilih SPT lagi !")
            Return False
        End If

        If A1.Text.Trim = "" Then
            Utility.ShowWarning("NTPN tidak boleh kosong !")
            A1.SelectAll()
            A1.Focus()
            Return False
        End If

        ' Only a lower bound is checked here; any maximum length comes from the control itself.
        If A1.TextLength < 16 Then
            Utility.ShowWarning("NTPN harus 16 digit !")
            A1.SelectAll()
            A1.Focus()
            Return False
        End If

        'validasi nomor bukti potong
        Dim da As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
        Try
            da.Open()
            ' A new record is always checked for a duplicate. An edited record is checked only
            ' when its number has changed, so it is not flagged as a duplicate of itself.
            If ((Not EditMode) Or (EditMode And A1.Text.Trim <> TplBp.Nomor)) Then
                If da.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    Utility.ShowWarning("NTPN sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                    Return False
                End If
            End If
        Finally
            ' The Finally block also runs on the early Return False above, so the connection is
            ' closed on every path.
            da.Close()
            da.Dispose()
        End Try

        If (Utility.RemoveFormatNpwp(A2.Text).Trim = "") Then
            Utility.ShowWarning("NPWP tidak boleh kosong !")
            A2.SelectAll()
            A2.Focus()
            Return False
        End If

        ' The formatted NPWP is reduced by Npwp9 before IsNPWPValid checks it. The empty check
        ' just above runs first, so a blank box gets its own message.
        If Utility.IsNPWPValid(Utility.Npwp9(A2.Text)) = False Then
            Utility.ShowWarning("NPWP tidak valid !")
            A2.SelectAll()
            A2.Focus()
            Return False
        End If

        'validasi npwp tidak sama dengan profile
        If Utility.PROFILE_WP.Npwp = Utility.RemoveFormatNpwp(A2.Text).Trim Then
            Utility.ShowWarning("NPWP yang dipotong tidak boleh sama dengan NPWP pemotong !")
            A2.SelectAll()
            A2.Focus()
            Return False
        End If

        'validasi nama
        If A5.Text.Trim = "" Then
            Utility.ShowWarning("Nama tidak boleh kosong !")
            A5.SelectAll()
            A5.Focus()
            Return False
        End If

        'validasi tanggal pembayaran
        If A39.Text.Trim = "/  /" Then
            Utility.ShowWarning("Tanggal tidak boleh kosong !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        ' A full dd/MM/yyyy value has 10 characters; anything shorter is a date that was only
        ' partly typed.
        If A39.Text.Length < 10 Then
            Utility.ShowWarning("Tanggal wajib diisi !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        ' Splitting on "/" yields the day, month and year parts. ValidasiTanggal checks them, and
        ' then ValidasiTanggalBp compares them with the session's tax month and year.
        Dim tanggal() As String = A39.Text.Split("/")
        If Utility.ValidasiTanggal(tanggal) = False Then
            Utility.ShowWarning("Tanggal tidak valid !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        If Utility.ValidasiTanggalBp(tanggal, Utility.SESSION_SPT.MasaPjk, Utility.SESSION_SPT.ThnPjk) = False Then
            Utility.ShowWarning("Tanggal Pemungutan / Pemotongan tidak valid !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        ' The totals come from the detail list, not from the entry boxes, so the panel must have
        ' been saved with Button5 first. Button5 rejects a bruto of 0 or less, but it accepts a
        ' PPh of 0, and the jlPph check catches that case.
        Dim jlBruto As Double = 0
        Dim jlPph As Double = 0
        For Each item As DataTemplate.PPh42.DetilBuktiPotongA In TplBp.DetilBp
            jlBruto += item.Bruto
            jlPph += item.PPh
        Next

        If jlBruto = 0 Then
            Utility.ShowWarning("Jumlah Bruto tidak boleh kosong !")
            Return False
        End If

        If jlPph = 0 Then
            Utility.ShowWarning("Jumlah PPh tidak boleh kosong ")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Copies the screen values into TplBp and recalculates the totals from the details. It then
    ''' updates or inserts depending on EditMode. A zero return from the data layer becomes an
    ''' exception, which Button1_Click shows, and the dialog stays open.
    ''' </summary>
    Private Sub InputData()
        Dim da As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
        Try
            da.Open()
            TplBp.Nomor = Utility.AddQuoteOnSql(A1.Text)
            TplBp.Npwp = Utility.RemoveFormatNpwp(A2.Text)
            TplBp.Nama = Utility.AddQuoteOnSql(A5.Text.ToUpper)
            TplBp.Alamat = Utility.AddQuoteOnSql(A6.Text.ToUpper)
            ' The date is stored exactly as typed in the dd/MM/yyyy form that ValidasiInput
            ' checked.
            TplBp.Tanggal = A39.Text

            Dim JlBruto As Double = 0
            Dim JlPPh As Double = 0
            For Each item As DataTemplate.PPh42.DetilBuktiPotongA In TplBp.DetilBp
                JlBruto += item.Bruto
                JlPPh += item.PPh
            Next
            TplBp.JumlahBruto = JlBruto
            TplBp.JumlahPPh = JlPPh

            If EditMode Then
                If da.UpdateBpA(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
            Else
                TplBp.IdFormulir = IdFormulir
                TplBp.IdLampiran = TplLampiran.Id
                If da.SimpanBpA(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
                ' GetIdentity is read on the same open connection right after the insert, which
                ' gives TplBp the id of the new row.
                TplBp.Id = da.GetIdentity
            End If
        Finally
            da.Close()
            da.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' DialogResult is set only after both validation and the save succeed. That closes the modal
    ''' form with OK; any failure leaves it open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ValidasiInput() Then
                InputData()
                Utility.ShowInfo("Data berhasil disimpan.")
                DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    Private Sub ClearDetilInputan()
        TextBox2.Text = ""
        TextBox4.Text = ""
    End Sub

    ''' <summary>
    ''' TplBp is always created first, so the validation and grid code never see Nothing. In edit
    ''' mode LoadDataBp then replaces it. In add mode the date starts at the first day of the
    ''' session month; for month 3 the text is "01/03/" followed by the year.
    ''' </summary>
    Private Sub Bp16_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Panel1.Visible = False
            TplBp = New DataTemplate.PPh42.BuktiPotongA
            If EditMode Then
                LoadDataBp()
            Else
                A39.Text = "01/" & Utility.SESSION_SPT.MasaPjk.ToString.PadLeft(2, "0"c) & "/" & Utility.SESSION_SPT.ThnPjk
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the boxes from the stored record and shows its details. The Add button is disabled
    ''' when at least one detail exists, so only one detail row can be entered at a time.
    ''' </summary>
    Private Sub LoadDataBp()
        Dim da As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
        Try
            da.Open()
            TplBp = da.GetBpA(IdBp)
            A1.Text = TplBp.Nomor
            A2.Text = TplBp.Npwp
            A5.Text = TplBp.Nama
            A6.Text = TplBp.Alamat
            A39.Text = TplBp.Tanggal

            RefreshDataGridDetilBp()
            If TplBp.DetilBp.Count > 0 Then Button4.Enabled = False
        Finally
            da.Close()
            da.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The grid always shows a table with IdDetilBp, Bruto and PPh columns, because the edit and
    ''' delete handlers look up cells by these names. The removed columns are the detail fields that
    ''' are not shown. An empty list gets a table with just these three columns.
    ''' </summary>
    Private Sub RefreshDataGridDetilBp()
        Dim dt As DataTable
        If TplBp.DetilBp.Count > 0 Then
            dt = Utility.Convert(TplBp.DetilBp)
            dt.Columns.Remove("Opsi")
            dt.Columns.Remove("IdBp")
            dt.Columns.Remove("idJenisPenghasilan")
            dt.Columns.Remove("Tarif")
            dt.Columns.Remove("Uraian")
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
    ''' Clearing EditModeDetilBp makes the next Button5 click add a new detail item instead of
    ''' changing one.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            EditModeDetilBp = False
            ClearDetilInputan()
            Panel1.Visible = True
            TextBox2.Focus()
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Validates the panel and then either updates the matched detail item or appends a new one
    ''' with the PP 23 rate. Afterwards it hides the panel, rebuilds the grid and disables Add while
    ''' any detail exists.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim dtl As New DataTemplate.PPh42.DetilBuktiPotongA
        Try
            If TextBox2.Text.Trim = "" Then
                Utility.ShowWarning("Jumlah Bruto tidak boleh kosong !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            End If

            ' The text is compared with 0 through Visual Basic's string-to-number conversion. Text
            ' that cannot be converted raises an exception, which the Catch below shows.
            If TextBox2.Text <= 0 Then
                Utility.ShowWarning("Jumlah Bruto tidak boleh 0 !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            End If

            If TextBox4.Text.Trim = "" Then
                Utility.ShowWarning("PPh tidak boleh kosong !")
                TextBox4.SelectAll()
                TextBox4.Focus()
                Exit Sub
            End If

            ' Both amounts are read with CDbl as they are displayed. For example, a bruto of 100
            ' and a PPh of 150 are rejected.
            If CDbl(TextBox2.Text) < CDbl(TextBox4.Text) Then
                Utility.ShowWarning("Jumlah Bruto tidak boleh lebih kecil dari PPh !")
                TextBox2.SelectAll()
                TextBox2.Focus()
                Exit Sub
            End If

            If EditModeDetilBp Then
                dtl.IdDetilBp = IdDetilBpEdit
                ' Changes are made to the item in the list, not to dtl. Only the first item whose
                ' IdDetilBp matches is changed.
                For Each itm As DataTemplate.PPh42.DetilBuktiPotongA In TplBp.DetilBp
                    If itm.IdDetilBp = IdDetilBpEdit Then
                        itm.Bruto = Utility.FormatPlainNumber(TextBox2.Text)
                        itm.PPh = Utility.FormatPlainNumber(TextBox4.Text)
                        Exit For
                    End If
                Next
            Else
                dtl.IdBp = TplBp.Id
                dtl.IdJenisPenghasilan = IdJenisPenghasilan
                dtl.Uraian = Utility.AddQuoteOnSql("PP 23")
                dtl.Bruto = Utility.FormatPlainNumber(TextBox2.Text)
                dtl.Tarif = Utility.FormatPlainNumber(Utility.TARIF42.Pp23, True)
                dtl.PPh = Utility.FormatPlainNumber(TextBox4.Text)
                TplBp.DetilBp.Add(dtl)
            End If
            Panel1.Visible = False
            RefreshDataGridDetilBp()
            If TplBp.DetilBp.Count > 0 Then Button4.Enabled = False
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

#Region "DataGrid Event"
    ''' <summary>
    ''' Selecting the whole row on entry makes SelectedRows follow the current cell, which the edit
    ''' and delete buttons rely on.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        sender.Rows(e.RowIndex).Selected() = True
    End Sub

    ''' <summary>
    ''' Copies the selected row's id and amounts into the panel and switches Button5 to update mode.
    ''' Nothing happens if no row is selected.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                EditModeDetilBp = True
                IdDetilBpEdit = DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("IdDetilBp").Value
                Panel1.Visible = True
                TextBox2.Text = Utility.FormatRupiah(CType(DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("Bruto").Value, String))
                TextBox4.Text = Utility.FormatRupiah(CType(DataGridView1.Rows(DataGridView1.SelectedRows.Item(0).Index).Cells("Pph").Value, String))
                TextBox2.Focus()
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, each selected grid row removes the first detail item with the same
    ''' IdDetilBp. When the list becomes empty, the Add button is enabled again.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                If Utility.ShowConfirmYesNo("Anda yakin menghapus data diatas ?") = DialogResult.Yes Then
                    For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                        For Each item As DataTemplate.PPh42.DetilBuktiPotongA In TplBp.DetilBp
                            If item.IdDetilBp = DataGridView1.Rows(DataGridView1.SelectedRows.Item(i).Index).Cells("IdDetilBp").Value Then
                                ' The loop is left right after Remove, so the For Each does not
                                ' keep enumerating the list it has just changed.
                                TplBp.DetilBp.Remove(item)
                                Exit For
                            End If
                        Next
                    Next
                    RefreshDataGridDetilBp()
                End If
            End If
            If TplBp.DetilBp.Count < 1 Then Button4.Enabled = True
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub
#End Region

#Region "Leave Event"
    ''' <summary>
    ''' Only in add mode: when the typed NPWP already has a stored counterpart, its name and address
    ''' fill A5 and A6. In edit mode the loaded values are left untouched.
    ''' </summary>
    Private Sub A2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A2.Leave
        Dim da As New DataAccess.LawanTransaksi(Utility.ACCESS_FILE_PATH)
        Dim tpl As New DataTemplate.LawanTransaksi
        Try
            da.Open()
            If (Not EditMode) Then
                If da.IsLawanTransaksiExist(Utility.RemoveFormatNpwp(sender.Text)) Then
                    tpl = da.GetLawanTransaksi(Utility.RemoveFormatNpwp(sender.Text))
                    A5.Text = tpl.Nama
                    A6.Text = tpl.Alamat
                End If
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        Finally
            da.Close()
            da.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' When the NPWP is valid, the current NPWP, name and address are saved to the counterpart
    ''' table, updating an existing entry or inserting a new one. The Exit Sub sits inside the Try,
    ''' so Finally still closes the connection.
    ''' </summary>
    Private Sub A6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A6.Leave
        Dim da As New DataAccess.LawanTransaksi(Utility.ACCESS_FILE_PATH)
        Dim tpl As New DataTemplate.LawanTransaksi
        Try
            da.Open()
            If Not Utility.IsNPWPValid(Utility.Npwp9(A2.Text)) Then Exit Sub
            tpl.Npwp = Utility.RemoveFormatNpwp(A2.Text)
            tpl.Nama = Utility.AddQuoteOnSql(A5.Text)
            tpl.Alamat = Utility.AddQuoteOnSql(A6.Text)
            If da.IsLawanTransaksiExist(Utility.RemoveFormatNpwp(A2.Text)) Then
                da.UpdateLawanTransaksi(tpl)
            Else
                da.InsertLawanTransaksi(tpl)
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        Finally
            da.Close()
            da.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same duplicate check as ValidasiInput but only warns the user. Saving stays blocked
    ''' because ValidasiInput repeats the check.
    ''' </summary>
    Private Sub A1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A1.Leave
        Dim da As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
        Try
            da.Open()
            If ((Not EditMode) Or (EditMode And A1.Text.Trim <> TplBp.Nomor)) Then
                If da.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    Utility.ShowWarning("NTPN sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                End If
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        Finally
            da.Close()
            da.Dispose()
        End Try
    End Sub
#End Region

End Class
End Namespace
