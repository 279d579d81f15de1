Imports DataTemplate.PPh42
Imports DataAccess.PPh42

Namespace PPh42
''' <summary>
''' Dialog for one slip on interest and discount of bonds and government securities (form 9). The
''' slip has no detail lines: every amount sits on its TbPPh42BuktiPotongB row.
''' </summary>
Public Class Bp9
    ''' <summary>
    ''' Written only when inserting a slip. An update leaves the stored form id as loaded.
    ''' </summary>
    Private IdFormulir As Integer = 9
    ''' <summary>
    ''' Id of the slip to load in edit mode. It is -1 when ShowDialog gets no id.
    ''' </summary>
    Private IdBp As Double
    ''' <summary>
    ''' Chooses between loading and updating a stored slip, and filling defaults and inserting a new
    ''' one.
    ''' </summary>
    Private EditMode As Boolean
    ''' <summary>
    ''' Holds the slip being worked on. In edit mode it keeps the stored Nomor until save, and the
    ''' duplicate checks compare the typed number against that value.
    ''' </summary>
    Private TplBp As BuktiPotongB

    ''' <summary>
    ''' The attachment a new slip belongs to. The caller must set it through LampiranSpt before
    ''' saving a new slip, because InputData reads its Id.
    ''' </summary>
    Private TplLampiran As DataTemplate.PPh42.LampiranSpt

    Property LampiranSpt() As DataTemplate.PPh42.LampiranSpt
        Get
            Return TplLampiran
        End Get

        Set(ByVal value As DataTemplate.PPh42.LampiranSpt)
            TplLampiran = value
        End Set
    End Property

    ''' <summary>
    ''' Records the mode and id before MyBase.ShowDialog raises Load, which depends on both.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal IdDtl As Double = -1) As DialogResult
        EditMode = isEdit
        IdBp = IdDtl
        Return MyBase.ShowDialog
    End Function

    ''' <summary>
    ''' Enter moves focus to the next control on every input of the form.
    ''' </summary>
    Private Sub A_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A1.KeyPress, A5.KeyPress, A6.KeyPress, A7.KeyPress, A8.KeyPress, A11.KeyPress, A12.KeyPress, A13.KeyPress, A39.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Turns Enter into Tab so focus moves on. Handled keeps the Enter key itself from
            ' reaching the box.
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub Angka_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A2.KeyPress, A9.KeyPress, A14.KeyPress, A15.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub A10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles A10.KeyPress
        ' Unlike the amount boxes, the rate box passes True. The rate is also formatted and parsed
        ' with True everywhere else on this form.
        NumberOnly(e, False, True)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub Nilai_Leave(sender As Object, e As EventArgs) Handles A9.Leave, A14.Leave, A15.Leave
        sender.Text = FormatRupiah(sender.Text, False)
        ' Reformats the box and then recomputes, so the read-only result boxes follow every change
        ' of an input amount.
        HitungOtomatis()
    End Sub

    Private Sub A10_Leave(sender As Object, e As EventArgs) Handles A10.Leave
        sender.Text = FormatRupiah(sender.Text, True)
        HitungOtomatis()
    End Sub

    ''' <summary>
    ''' The rules ImporBp applies to F113317 rows: Diskonto = sale - purchase price, Bunga = face
    ''' value x coupon rate / 100, Bruto = Diskonto + Bunga, and PPh = Bruto x rate / 100 rounded
    ''' down, or 0 when Bruto is not above 0. The results go into TplBp and the read-only boxes.
    ''' </summary>
    Private Sub HitungOtomatis()
        ' The inputs are read from the boxes, not from TplBp. Example: face value 100,000,000 at
        ' 10 gives Bunga 10,000,000; buying at 95,000,000 and selling at 98,000,000 gives Diskonto
        ' 3,000,000; Bruto is then 13,000,000, and a rate of 15 would give PPh 1,950,000.
        TplBp.JumlahNilai = FormatPlainNumber(A9.Text, False)
        TplBp.TingkatBunga = FormatPlainNumber(A10.Text, True)
        TplBp.JumlahHargaPerolehan = FormatPlainNumber(A14.Text, False)
        TplBp.JumlahHargaJual = FormatPlainNumber(A15.Text, False)
        TplBp.Diskonto = TplBp.JumlahHargaJual - TplBp.JumlahHargaPerolehan
        TplBp.Bunga = TplBp.JumlahNilai * TplBp.TingkatBunga / 100
        TplBp.JumlahBruto = TplBp.Diskonto + TplBp.Bunga
        ' The rate is always taken from TARIF42. An edited slip is therefore saved with the
        ' current rate, not the one it was stored with.
        TplBp.Tarif = TARIF42.BungaDiskonto
        ' A sale below the purchase price makes Diskonto negative. For example, -12,000,000 plus
        ' Bunga 10,000,000 gives Bruto -2,000,000, so PPh is 0.
        If TplBp.JumlahBruto > 0 Then
            ' Math.Floor drops any fraction, so 1,234.9 becomes 1,234.
            TplBp.JumlahPPh = Math.Floor(TplBp.JumlahBruto * TplBp.Tarif / 100)
        Else
            TplBp.JumlahPPh = 0
        End If
        A16.Text = FormatRupiah(TplBp.Diskonto, False)
        A17.Text = FormatRupiah(TplBp.Bunga, False)
        A18.Text = FormatRupiah(TplBp.JumlahBruto, False)
        A19.Text = FormatRupiah(TplBp.Tarif, True)
        A20.Text = FormatRupiah(TplBp.JumlahPPh, False)
    End Sub

    ''' <summary>
    ''' Checks run in screen order and stop at the first failure, focusing that field.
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
                ' In edit mode an unchanged number is skipped, since it would match the slip's own
                ' stored row. Only a new or changed number is looked up.
                If (Not EditMode) Or (EditMode And A1.Text.Trim <> TplBp.Nomor) Then
                    If Bp.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                        ShowWarning("Nomor Bukti Potong sudah pernah digunakan !")
                        A1.SelectAll()
                        A1.Focus()
                        Return False
                    End If
                End If
            Finally
                ' The Finally runs on the Return inside the Try, so the connection is closed on
                ' every path.
                Bp.Close()
                Bp.Dispose()
            End Try
        End If
        ' Formatting is removed first, so a mask with no digits counts as blank.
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
            ' The withheld party's NPWP must differ from the profile's NPWP.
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
        If A7.Text.Trim = "" Then
            ShowWarning("Nama Obligasi tidak boleh kosong !")
            A7.SelectAll()
            A7.Focus()
            Return False
        End If
        ' The bond's own dates must be whole, valid dates; the period rule is only for the slip date.
        For Each Tgl As MaskedTextBox In New MaskedTextBox() {A11, A12, A13}
            If Tgl.Text.Length < 10 OrElse Not ValidasiTanggal(Tgl.Text.Split("/")) Then
                ShowWarning("Tanggal tidak valid !")
                Tgl.SelectAll()
                Tgl.Focus()
                Return False
            End If
        Next
        ' An untouched "00/00/0000" mask trims to "/  /".
        If A39.Text.Trim = "/  /" Then
            ShowWarning("Tanggal tidak boleh kosong !")
            A39.SelectAll()
            A39.Focus()
            Return False
        Else
            ' A partly typed date is caught here, before it is split on "/".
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
            ' The slip date must also pass ValidasiTanggalBp for the period and year of the
            ' current return in SESSION_SPT.
            If Not ValidasiTanggalBp(Dt, SESSION_SPT.MasaPjk, SESSION_SPT.ThnPjk) Then
                ShowWarning("Tanggal Pemungutan / Pemotongan tidak valid !")
                A39.SelectAll()
                A39.Focus()
                Return False
            End If
        End If
        ' Checked like A2, but without comparing it to the profile's NPWP.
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

        Return True
    End Function

    ''' <summary>
    ''' Copies the fields into TplBp, works out the amounts and writes it. Any failure, including
    ''' zero affected rows, is thrown to Button1_Click.
    ''' </summary>
    Private Sub InputData()
        Dim Bp As New BuktiPotong(ACCESS_FILE_PATH)
        Try
            Bp.Open()
            ' Text fields pass through AddQuoteOnSql before they are stored, while the NPWPs and
            ' dates are stored as typed. Names, address and bond name are also uppercased.
            TplBp.Nomor = AddQuoteOnSql(A1.Text)
            TplBp.Npwp = RemoveFormatNpwp(A2.Text)
            TplBp.Nama = AddQuoteOnSql(A5.Text.ToUpper)
            TplBp.Alamat = AddQuoteOnSql(A6.Text.ToUpper)
            TplBp.NamaObligasi = AddQuoteOnSql(A7.Text.ToUpper)
            TplBp.NomorSeri = AddQuoteOnSql(A8.Text)
            TplBp.TanggalJatuhTempo = A11.Text
            TplBp.TanggalPerolehan = A12.Text
            TplBp.TanggalPenjualan = A13.Text
            TplBp.Tanggal = A39.Text
            TplBp.NpwpPemotong = RemoveFormatNpwp(A40.Text)
            TplBp.NamaPemotong = AddQuoteOnSql(A41.Text.ToUpper)
            ' Recomputes from the boxes just before the write, so the stored amounts and Tarif
            ' match what is on screen.
            HitungOtomatis()

            If EditMode Then
                ' Zero affected rows is treated as a failure and thrown to Button1_Click, which
                ' shows it.
                If Bp.UpdateBpB(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
            Else
                ' IdLampiran and IdFormulir are written only for a new slip. An update keeps the
                ' stored values.
                TplBp.IdLampiran = TplLampiran.Id
                TplBp.IdFormulir = IdFormulir
                If Bp.SimpanBpB(TplBp) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
                ' Read right after the insert on the same open connection, before the Finally
                ' closes it.
                TplBp.Id = Bp.GetIdentity
            End If
        Finally
            Bp.Close()
            Bp.Dispose()
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If ValidasiInput() Then
                InputData()
                ShowInfo("Data berhasil disimpan.")
                ' Setting DialogResult closes the modal dialog with OK.
                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub Bp9_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' A new slip also gets an empty object, so HitungOtomatis and the duplicate checks
            ' always have a TplBp to use.
            TplBp = New BuktiPotongB
            If EditMode Then
                LoadDataBp()
            Else
                ' The slip date defaults to the first day of the return's period. For example,
                ' MasaPjk 3 and ThnPjk 2023 give "01/03/2023". With no session, this throws, and
                ' the Catch shows the error.
                A39.Text = "01/" & SESSION_SPT.MasaPjk.ToString.PadLeft(2, "0") & "/" & SESSION_SPT.ThnPjk
                A40.Text = PROFILE_WP.NpwpBp
                A41.Text = PROFILE_WP.NamaBp
                ' Shows the rate before any amount is typed.
                A19.Text = FormatRupiah(TARIF42.BungaDiskonto, True)
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub LoadDataBp()
        Dim Bp As New BuktiPotong(ACCESS_FILE_PATH)
        Try
            Bp.Open()
            ' Stored amounts are shown as stored. They are recomputed only when an amount box is
            ' left or the slip is saved.
            TplBp = Bp.GetBpB(IdBp)
            A1.Text = TplBp.Nomor
            A2.Text = TplBp.Npwp
            A5.Text = TplBp.Nama
            A6.Text = TplBp.Alamat
            A7.Text = TplBp.NamaObligasi
            A8.Text = TplBp.NomorSeri
            A9.Text = FormatRupiah(TplBp.JumlahNilai, False)
            A10.Text = FormatRupiah(TplBp.TingkatBunga, True)
            A11.Text = TplBp.TanggalJatuhTempo
            A12.Text = TplBp.TanggalPerolehan
            A13.Text = TplBp.TanggalPenjualan
            A14.Text = FormatRupiah(TplBp.JumlahHargaPerolehan, False)
            A15.Text = FormatRupiah(TplBp.JumlahHargaJual, False)
            A16.Text = FormatRupiah(TplBp.Diskonto, False)
            A17.Text = FormatRupiah(TplBp.Bunga, False)
            A18.Text = FormatRupiah(TplBp.JumlahBruto, False)
            A19.Text = FormatRupiah(TplBp.Tarif, True)
            A20.Text = FormatRupiah(TplBp.JumlahPPh, False)
            A39.Text = TplBp.Tanggal
            A40.Text = TplBp.NpwpPemotong
            A41.Text = TplBp.NamaPemotong
        Finally
            Bp.Close()
            Bp.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' For new slips only, fills name and address from a stored counterparty with this NPWP.
    ''' </summary>
    Private Sub A2_Leave(sender As Object, e As EventArgs) Handles A2.Leave
        Dim lwn As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim tplLawan As New DataTemplate.LawanTransaksi
        Try
            lwn.Open()
            ' The lookup fills name and address only for new slips, though the connection is
            ' opened in both modes.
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
    ''' Inserts or updates the counterparty record as soon as the address field is left.
    ''' </summary>
    Private Sub A6_Leave(sender As Object, e As EventArgs) Handles A6.Leave
        ' The counterparty is inserted or updated as soon as the address box is left, in either
        ' mode. It stays stored even if the slip is never saved.
        If Not IsNPWPValid(Npwp9(A2.Text)) Then Exit Sub
        Dim lwn As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim tplLawan As New DataTemplate.LawanTransaksi
        Try
            lwn.Open()
            tplLawan.Npwp = RemoveFormatNpwp(A2.Text)
            ' The name is stored as typed, without the uppercasing that InputData applies to the
            ' slip.
            tplLawan.Nama = AddQuoteOnSql(A5.Text)
            tplLawan.Alamat = AddQuoteOnSql(A6.Text)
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
    ''' Only warns. The blocking duplicate check is the one in ValidasiInput.
    ''' </summary>
    Private Sub A1_Leave(sender As Object, e As EventArgs) Handles A1.Leave
        Dim Bp As New BuktiPotong(ACCESS_FILE_PATH)
        Try
            Bp.Open()
            ' Uses the same skip rule as ValidasiInput for an unchanged number in edit mode.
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
