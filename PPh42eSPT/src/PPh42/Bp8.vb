' A modal form that enters or edits one withholding slip with five fixed detail rows, identified
' by income-type ids 13 to 17. Each row multiplies an amount field by a rate field to get its tax,
' and two summary fields hold the column totals. The caller sets LampiranSpt and calls the
' ShowDialog overload; the Load handler then fills the form from the database or from defaults. On
' save, ValidasiInput guards and InputData writes through DataAccess.PPh42.BuktiPotong. Leave
' handlers also look up and store counterparty records by NPWP.
Namespace PPh42
Public Class Bp8

    ''' <summary>
    ''' Written into TplBp.IdFormulir only when a new slip is saved; edits keep whatever form id the
    ''' loaded record already had.
    ''' </summary>
    Private IdFormulir As Integer = 8
    ''' <summary>
    ''' Record key passed to GetBpA in edit mode; stays at the ShowDialog default of -1 for a new
    ''' slip, where it is never read.
    ''' </summary>
    Private IdBp As Double
    ''' <summary>
    ''' Chooses the load path in Bp8_Load, the save path in InputData, and whether the
    ''' duplicate-number check and the counterparty prefill in A2_Leave run.
    ''' </summary>
    Private EditMode As Boolean
    ''' <summary>
    ''' Created empty on load and replaced by the stored slip in edit mode, so ValidasiInput can
    ''' compare the typed number with the original and InputData can update the existing detail rows
    ''' in place.
    ''' </summary>
    Private TplBp As DataTemplate.PPh42.BuktiPotongA
    Private TplLampiran As DataTemplate.PPh42.LampiranSpt

    ''' <summary>
    ''' Must be set before a new slip is saved, because InputData reads its Id for IdLampiran; edit
    ''' mode never touches it.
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
    ''' Stores the mode and key before calling the base ShowDialog, because the Load event fires
    ''' inside that call and reads both fields. Pass isEdit True with a real IdDtl to edit; omit
    ''' IdDtl for a new slip.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal IdDtl As Double = -1) As DialogResult
        EditMode = isEdit
        IdBp = IdDtl
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Enter is turned into a Tab keystroke so focus moves to the next control in tab order, and
    ''' marking the event handled stops the Enter character from reaching the box. Most KeyPress
    ''' handlers below repeat this pattern, some after a NumberOnly filter.
    ''' </summary>
    Private Sub A1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A1.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A2.KeyPress
        NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A5.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A6.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A7.KeyPress
        NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A9.KeyPress
        NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A11.KeyPress
        NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A13.KeyPress
        NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A15.KeyPress
        NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A17.KeyPress
        NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A19.KeyPress
        NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A21.KeyPress
        NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A22.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A23.KeyPress
        NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A25.KeyPress
        NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This one breaks the Tab pattern: Enter jumps straight to A39 and selects its text so typing
    ''' replaces it.
    ''' </summary>
    Private Sub A26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A26.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            A39.SelectAll()
            A39.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub A39_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A39.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A8.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A12.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A16.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A20_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A20.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A24.KeyPress
        NumberOnly(e, False, True)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Row tax equals amount times rate divided by 100. For example, 1,000,000 with a rate of 2
    ''' gives 20,000 before FormatRupiah formats it. Any exception, such as text that will not
    ''' convert, is swallowed and A9 keeps its previous text.
    ''' </summary>
    Private Sub Hitung1()
        Try
            A9.Text = FormatRupiah(FormatPlainNumber(A7.Text) * FormatPlainNumber(A8.Text, True) / 100)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same formula for the second row: A11 times A12 divided by 100 into A13.
    ''' </summary>
    Private Sub Hitung2()
        Try
            A13.Text = FormatRupiah(FormatPlainNumber(A11.Text) * FormatPlainNumber(A12.Text, True) / 100)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Third row: A15 times A16 divided by 100 into A17.
    ''' </summary>
    Private Sub Hitung3()
        Try
            A17.Text = FormatRupiah(FormatPlainNumber(A15.Text) * FormatPlainNumber(A16.Text, True) / 100)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fourth row: A19 times A20 divided by 100 into A21.
    ''' </summary>
    Private Sub Hitung4()
        Try
            A21.Text = FormatRupiah(FormatPlainNumber(A19.Text) * FormatPlainNumber(A20.Text, True) / 100)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fifth row: A23 times A24 divided by 100 into A25.
    ''' </summary>
    Private Sub Hitung5()
        Try
            A25.Text = FormatRupiah(FormatPlainNumber(A23.Text) * FormatPlainNumber(A24.Text, True) / 100)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A37 receives the sum of the five amount fields and A38 the sum of the five tax fields, so it
    ''' must run after any Hitung call that changed a tax field. If any conversion throws, both
    ''' totals keep their old text.
    ''' </summary>
    Private Sub HitungJumlah()
        Try
            A37.Text = FormatRupiah(CDbl(FormatPlainNumber(A7.Text)) + CDbl(FormatPlainNumber(A11.Text, True)) + CDbl(FormatPlainNumber(A15.Text, True)) + CDbl(FormatPlainNumber(A19.Text, True)) + CDbl(FormatPlainNumber(A23.Text, True)))
            A38.Text = FormatRupiah(CDbl(FormatPlainNumber(A9.Text)) + CDbl(FormatPlainNumber(A13.Text, True)) + CDbl(FormatPlainNumber(A17.Text, True)) + CDbl(FormatPlainNumber(A21.Text, True)) + CDbl(FormatPlainNumber(A25.Text, True)))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reformats the amount, then recomputes its own row before the totals, because HitungJumlah
    ''' reads the tax field that Hitung1 just wrote. sender is typed Object, so .Text is resolved at
    ''' run time.
    ''' </summary>
    Private Sub A7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A7.Leave
        sender.Text = FormatRupiah(sender.Text)
        Hitung1()
        HitungJumlah()
    End Sub

    ''' <summary>
    ''' A tax field can be typed over by hand, and leaving it refreshes only the totals. The manual
    ''' value stays until the row's amount or rate is left again and Hitung overwrites it.
    ''' </summary>
    Private Sub A9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A9.Leave
        sender.Text = FormatRupiah(sender.Text)
        HitungJumlah()
    End Sub

    Private Sub A11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A11.Leave
        sender.Text = FormatRupiah(sender.Text)
        Hitung2()
        HitungJumlah()
    End Sub

    Private Sub A13_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A13.Leave
        sender.Text = FormatRupiah(sender.Text)
        HitungJumlah()
    End Sub

    Private Sub A15_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A15.Leave
        sender.Text = FormatRupiah(sender.Text)
        Hitung3()
        HitungJumlah()
    End Sub

    Private Sub A17_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A17.Leave
        sender.Text = FormatRupiah(sender.Text)
        HitungJumlah()
    End Sub

    Private Sub A19_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A19.Leave
        sender.Text = FormatRupiah(sender.Text)
        Hitung4()
        HitungJumlah()
    End Sub

    Private Sub A21_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A21.Leave
        sender.Text = FormatRupiah(sender.Text)
        HitungJumlah()
    End Sub

    Private Sub A23_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A23.Leave
        sender.Text = FormatRupiah(sender.Text)
        Hitung5()
        HitungJumlah()
    End Sub

    Private Sub A25_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A25.Leave
        sender.Text = FormatRupiah(sender.Text)
        HitungJumlah()
    End Sub

    ''' <summary>
    ''' Rate fields use FormatRupiah with the True flag, matching the True passed to
    ''' FormatPlainNumber when rates are read back in Hitung and InputData.
    ''' </summary>
    Private Sub A8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A8.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung1()
        HitungJumlah()
    End Sub

    Private Sub A12_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A12.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung2()
        HitungJumlah()
    End Sub

    Private Sub A16_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A16.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung3()
        HitungJumlah()
    End Sub

    Private Sub A20_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A20.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung4()
        HitungJumlah()
    End Sub

    Private Sub A24_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A24.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        Hitung5()
        HitungJumlah()
    End Sub

    Private Sub A40_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A40.KeyPress
        NumberOnly(e)
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A41_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A41.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' TplBp is created first so the save path always has an object, even though edit mode then
    ''' replaces it. A new slip gets the five default rates, the first choice in both option lists,
    ''' and the first day of the session period as its date; a period of 3 is padded to "03", giving
    ''' text that starts "01/03/". Both modes end with focus on A41, and load errors are shown while
    ''' the form still opens.
    ''' </summary>
    Private Sub Bp8_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            TplBp = New DataTemplate.PPh42.BuktiPotongA
            LoadRefIdentitas()
            If EditMode Then
                LoadDataBp()
            Else
                A8.Text = FormatRupiah(Utility.TARIF42.JaskonPelaksanaKecil, True)
                A12.Text = FormatRupiah(Utility.TARIF42.JaskonPelaksanaNonKualifikasi, True)
                A16.Text = FormatRupiah(Utility.TARIF42.JaskonPelaksanaLainnya, True)
                A20.Text = FormatRupiah(Utility.TARIF42.JaskonPerencana, True)
                A24.Text = FormatRupiah(Utility.TARIF42.JaskonPerencanaNonKualifikasi, True)
                A22.SelectedIndex = 0
                A26.SelectedIndex = 0
                A39.Text = "01/" & SESSION_SPT.MasaPjk.ToString.PadLeft(2, "0") & "/" & SESSION_SPT.ThnPjk
                A40.Text = PROFILE_WP.NpwpBp
                A41.Text = PROFILE_WP.NamaBp
            End If
            A41.SelectAll()
            A41.Focus()
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    Private Sub LoadRefIdentitas()
    End Sub


    ''' <summary>
    ''' Opens the database, fetches the slip by IdBp, and copies the header and stored totals into
    ''' the form without recalculating them. The Finally block closes and disposes the access object
    ''' whether or not loading fails.
    ''' </summary>
    Private Sub LoadDataBp()
        With New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
            Try
                .Open()
                TplBp = .GetBpA(IdBp)
                A1.Text = TplBp.Nomor
                A2.Text = TplBp.Npwp
                A5.Text = TplBp.Nama
                A6.Text = TplBp.Alamat

                A37.Text = FormatRupiah(TplBp.JumlahBruto)
                A38.Text = FormatRupiah(TplBp.JumlahPPh)

                A39.Text = TplBp.Tanggal

                A40.Text = TplBp.NpwpPemotong
                A41.Text = TplBp.NamaPemotong

                ' Each detail row goes into its field group by income-type id. Ids outside 13 to
                ' 17 are ignored, and a missing id leaves its group as the designer set it, since
                ' no defaults are loaded in edit mode.
                For Each obj As DataTemplate.PPh42.DetilBuktiPotongA In TplBp.DetilBp
                    Select Case obj.IdJenisPenghasilan
                        Case 13
                            A7.Text = FormatRupiah(obj.Bruto)
                            A8.Text = FormatRupiah(obj.Tarif, True)
                            A9.Text = FormatRupiah(obj.PPh)
                        Case 14
                            A11.Text = FormatRupiah(obj.Bruto)
                            A12.Text = FormatRupiah(obj.Tarif, True)
                            A13.Text = FormatRupiah(obj.PPh)
                        Case 15
                            A15.Text = FormatRupiah(obj.Bruto)
                            A16.Text = FormatRupiah(obj.Tarif, True)
                            A17.Text = FormatRupiah(obj.PPh)
                        Case 16
                            A19.Text = FormatRupiah(obj.Bruto)
                            A20.Text = FormatRupiah(obj.Tarif, True)
                            A21.Text = FormatRupiah(obj.PPh)
                            ' Only the exact text "Perencanaan" selects index 0; every other
                            ' stored value, including an empty one, selects index 1.
                            A22.SelectedIndex = IIf(obj.Opsi = "Perencanaan", 0, 1)
                        Case 17
                            A23.Text = FormatRupiah(obj.Bruto)
                            A24.Text = FormatRupiah(obj.Tarif, True)
                            A25.Text = FormatRupiah(obj.PPh)
                            A26.SelectedIndex = IIf(obj.Opsi = "Perencanaan", 0, 1)
                    End Select
                Next
            Finally
                .Close()
                .Dispose()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Saves only after every check passes; setting DialogResult to OK then closes the modal form.
    ''' Exceptions from validation or saving, including failed conversions, are shown and the form
    ''' stays open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ValidasiInput() Then
                InputData()
                ShowInfo("Data berhasil disimpan.")
                DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure, which focuses the offending
    ''' control. The session check comes first because later steps read SESSION_SPT.MasaPjk and
    ''' ThnPjk.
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
        End If

        Dim obj As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            obj.Open()
            ' The duplicate check is skipped only when editing and the number is unchanged, so a
            ' slip can keep its own number. The comparison uses TplBp.Nomor as loaded, which
            ' InputData stores after AddQuoteOnSql.
            If Not EditMode Or (EditMode And Not A1.Text.Trim = TplBp.Nomor) Then
                If obj.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                    Return False
                End If
            End If
        Finally
            obj.Close()
            obj.Dispose()
        End Try

        If RemoveFormatNpwp(A2.Text).Trim = "" Then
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

        ' Compares the unformatted NPWP in A2 with the profile NPWP, so the same number typed with
        ' or without formatting is caught.
        If PROFILE_WP.Npwp = RemoveFormatNpwp(A2.Text).Trim Then
            ShowWarning("NPWP yang dipotong tidak boleh sama dengan NPWP pemotong !")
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

        ' Catches text made only of the two slashes with blanks between them, as opposed to a
        ' missing date.
        If A39.Text.Trim = "/  /" Then
            ShowWarning("Tanggal tidak boleh kosong !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        ' Requires at least ten characters, for example a two-digit day, a two-digit month, a
        ' four-digit year and two slashes, before the text is split on "/" for the two date
        ' validators.
        If A39.Text.Length < 10 Then
            ShowWarning("Tanggal wajib diisi !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        Dim tanggal() As String = A39.Text.Split("/")
        If Not ValidasiTanggal(tanggal) Then
            ShowWarning("Tanggal tidak valid !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        ' Beyond being a real date, the slip date must pass ValidasiTanggalBp against the
        ' session's tax month and year.
        If Not ValidasiTanggalBp(tanggal, SESSION_SPT.MasaPjk, SESSION_SPT.ThnPjk) Then
            ShowWarning("Tanggal Pemungutan / Pemotongan tidak valid !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        If RemoveFormatNpwp(A40.Text).Trim = "" Then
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

        If A41.Text.Trim = "" Then
            ShowWarning("Nama Pemotong tidak boleh kosong !")
            A41.SelectAll()
            A41.Focus()
            Return False
        End If

        If A37.Text.Trim = "" Then
            ShowWarning("Jumlah Bruto tidak boleh kosong !")
            A37.SelectAll()
            A37.Focus()
            Return False
        End If

        ' CDbl parses the formatted total using the current culture. If it cannot, the exception
        ' goes to Button1_Click and is shown instead of a warning.
        If CDbl(A37.Text) <= 0 Then
            ShowWarning("Jumlah Bruto tidak boleh 0 !")
            A37.SelectAll()
            A37.Focus()
            Return False
        End If

        If A38.Text.Trim = "" Then
            ShowWarning("PPh tidak boleh kosong !")
            A38.SelectAll()
            A38.Focus()
            Return False
        End If

        ' Requires the gross total to be at least the tax total; equal values pass.
        If CDbl(A37.Text) < CDbl(A38.Text) Then
            ShowWarning("Jumlah Bruto tidak boleh lebih kecil dari PPh !")
            A37.SelectAll()
            A37.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Copies the form into TplBp and saves it in one open connection. The header totals from A37
    ''' and A38 are set first but then replaced by sums of the detail rows, so the saved totals
    ''' always match the saved rows. A zero return from UpdateBpA or SimpanBpA becomes an exception
    ''' that Button1_Click shows, which keeps the form open.
    ''' </summary>
    Private Sub InputData()
        Dim obj As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            obj.Open()
            TplBp.Nomor = AddQuoteOnSql(A1.Text)
            TplBp.Npwp = RemoveFormatNpwp(A2.Text)
            TplBp.Nama = AddQuoteOnSql((A5.Text.ToUpper))
            TplBp.Alamat = AddQuoteOnSql((A6.Text.ToUpper))

            TplBp.JumlahBruto = FormatPlainNumber(A37.Text)
            TplBp.JumlahPPh = FormatPlainNumber(A38.Text)

            TplBp.Tanggal = A39.Text

            TplBp.NpwpPemotong = RemoveFormatNpwp(A40.Text)
            TplBp.NamaPemotong = AddQuoteOnSql(A41.Text.ToUpper)

            ' Edit mode rewrites only the detail rows the loaded slip already has, matched by id,
            ' and sums every row in the collection, including any with an unmatched id.
            If EditMode Then
                Dim bruto, pph As Double
                For Each Dtl As DataTemplate.PPh42.DetilBuktiPotongA In TplBp.DetilBp
                    Select Case Dtl.IdJenisPenghasilan
                        Case 13
                            Dtl.Bruto = FormatPlainNumber(A7.Text)
                            Dtl.Tarif = FormatPlainNumber(A8.Text, True)
                            Dtl.PPh = FormatPlainNumber(A9.Text)
                        Case 14
                            Dtl.Bruto = FormatPlainNumber(A11.Text)
                            Dtl.Tarif = FormatPlainNumber(A12.Text, True)
                            Dtl.PPh = FormatPlainNumber(A13.Text)
                        Case 15
                            Dtl.Bruto = FormatPlainNumber(A15.Text)
                            Dtl.Tarif = FormatPlainNumber(A16.Text, True)
                            Dtl.PPh = FormatPlainNumber(A17.Text)
                        Case 16
                            Dtl.Bruto = FormatPlainNumber(A19.Text)
                            Dtl.Tarif = FormatPlainNumber(A20.Text, True)
                            Dtl.PPh = FormatPlainNumber(A21.Text)
                            Dtl.Opsi = A22.SelectedItem
                        Case 17
                            Dtl.Bruto = FormatPlainNumber(A23.Text)
                            Dtl.Tarif = FormatPlainNumber(A24.Text, True)
                            Dtl.PPh = FormatPlainNumber(A25.Text)
                            Dtl.Opsi = A26.SelectedItem
                    End Select
                    bruto += Dtl.Bruto
                    pph += Dtl.PPh
                Next
                TplBp.JumlahBruto = bruto
                TplBp.JumlahPPh = pph
                If obj.UpdateBpA(TplBp) = 0 Then
                    Throw New Exception("Gagal Simpan Bukti Potong !")
                End If
            Else
                ' A new slip takes this form's id and the attachment id, and its detail list is
                ' rebuilt from scratch: exactly five rows, ids 13 through 17, are added even when
                ' their amounts are zero.
                TplBp.IdFormulir = IdFormulir
                TplBp.IdLampiran = TplLampiran.Id
                Dim bruto, pph As Double
                TplBp.DetilBp.Clear()
                For i As Integer = 13 To 17
                    Dim Dtl As New DataTemplate.PPh42.DetilBuktiPotongA
                    ' Copies whatever Id the freshly created TplBp holds at this point.
                    Dtl.IdBp = TplBp.Id
                    Dtl.IdJenisPenghasilan = i
                    Select Case i
                        Case 13
                            Dtl.Uraian = "Jasa Pelaksanaan Konstruksi Klasifikasi Usaha Kecil"
                            Dtl.Bruto = FormatPlainNumber(A7.Text)
                            Dtl.Tarif = FormatPlainNumber(A8.Text, True)
                            Dtl.PPh = FormatPlainNumber(A9.Text)
                        Case 14
                            Dtl.Uraian = "Jasa Pelaksanaan Konstruksi Tidak Memiliki Klasifikasi Usaha"
                            Dtl.Bruto = FormatPlainNumber(A11.Text)
                            Dtl.Tarif = FormatPlainNumber(A12.Text, True)
                            Dtl.PPh = FormatPlainNumber(A13.Text)
                        Case 15
                            Dtl.Uraian = "Jasa Pelaksanaan Konstruksi Lainnya"
                            Dtl.Bruto = FormatPlainNumber(A15.Text)
                            Dtl.Tarif = FormatPlainNumber(A16.Text, True)
                            Dtl.PPh = FormatPlainNumber(A17.Text)
                        Case 16
                            Dtl.Uraian = "Jasa Perancangan atau Pengawasan Konstruksi yang Memiliki Klasifikasi Usaha"
                            Dtl.Bruto = FormatPlainNumber(A19.Text)
                            Dtl.Tarif = FormatPlainNumber(A20.Text, True)
                            Dtl.PPh = FormatPlainNumber(A21.Text)
                            ' Only the fourth and fifth rows carry the selected option text, the
                            ' same rows whose Opsi is mapped back to a list index in LoadDataBp.
                            Dtl.Opsi = A22.SelectedItem
                        Case 17
                            Dtl.Uraian = "Jasa Perancangan atau Pengawasan Konstruksi yang Tidak Memiliki Klasifikasi Usaha"
                            Dtl.Bruto = FormatPlainNumber(A23.Text)
                            Dtl.Tarif = FormatPlainNumber(A24.Text, True)
                            Dtl.PPh = FormatPlainNumber(A25.Text)
                            Dtl.Opsi = A26.SelectedItem
                    End Select
                    bruto += Dtl.Bruto
                    pph += Dtl.PPh
                    TplBp.DetilBp.Add(Dtl)
                Next
                TplBp.JumlahBruto = bruto
                TplBp.JumlahPPh = pph
                If obj.SimpanBpA(TplBp) = 0 Then
                    Throw New Exception("Gagal Simpan Bukti Potong !")
                End If
            End If
        Finally
            obj.Close()
            obj.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' For a new slip, an NPWP that is already stored fills A5 and A6 from the saved counterparty,
    ''' looked up by the NPWP with formatting removed. Edit mode leaves the loaded name and address
    ''' alone.
    ''' </summary>
    Private Sub A2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A2.Leave
        Dim obj As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim Tpl As New DataTemplate.LawanTransaksi
        Try
            obj.Open()
            If Not EditMode Then
                If obj.IsLawanTransaksiExist(RemoveFormatNpwp(sender.Text)) Then
                    Tpl = obj.GetLawanTransaksi(RemoveFormatNpwp(sender.Text))
                    A5.Text = Tpl.Nama
                    A6.Text = Tpl.Alamat
                End If
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        Finally
            obj.Close()
            obj.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving A6 stores the current NPWP, name and address as a counterparty, updating an existing
    ''' record or inserting a new one, in both modes. It exits early when the NPWP in A2 fails
    ''' IsNPWPValid, so nothing is written for an invalid number. Together with A2_Leave, this lets
    ''' later slips prefill from earlier ones.
    ''' </summary>
    Private Sub A6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A6.Leave
        If Not IsNPWPValid(Npwp9(A2.Text)) Then Exit Sub
        Dim obj As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim Tpl As New DataTemplate.LawanTransaksi
        Try
            obj.Open()
            Tpl.Npwp = RemoveFormatNpwp(A2.Text)
            Tpl.Nama = AddQuoteOnSql((A5.Text))
            Tpl.Alamat = AddQuoteOnSql((A6.Text))

            If obj.IsLawanTransaksiExist(RemoveFormatNpwp(A2.Text)) Then
                obj.UpdateLawanTransaksi(Tpl)
            Else
                obj.InsertLawanTransaksi(Tpl)
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        Finally
            obj.Close()
            obj.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same duplicate-number test as ValidasiInput but only warns and refocuses A1;
    ''' ValidasiInput repeats the test when saving and blocks the save there.
    ''' </summary>
    Private Sub A1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A1.Leave
        Dim obj As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            obj.Open()
            If Not EditMode Or (EditMode And Not A1.Text.Trim = TplBp.Nomor) Then
                If obj.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                End If
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        Finally
            obj.Close()
            obj.Dispose()
        End Try
    End Sub
End Class
End Namespace
