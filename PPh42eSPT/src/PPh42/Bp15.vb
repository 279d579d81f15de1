' Runs a Windows Forms dialog that creates or edits one BuktiPotongA record with three detail rows
' keyed by income-type ids 21, 22 and 23, each holding a gross and a PPh amount. The caller sets
' LampiranSpt and calls the ShowDialog overload, which stores the mode and id that the Load
' handler reads when it either fetches the record from the Access database or prefills identity
' fields from PROFILE_WP. KeyPress handlers move focus on Enter and filter numeric input, while
' Leave handlers reformat amounts and recompute the two totals through HitungJumlah. The save
' button runs ValidasiInput, then InputData fills TplBp and inserts or updates it through
' BuktiPotong, and the dialog closes with OK.
Imports DataTemplate.PPh42
Imports DataAccess.PPh42

Namespace PPh42
Public Class Bp15

    ''' <summary>
    ''' Written onto TplBp.IdFormulir only when a new record is saved; edits keep whatever the
    ''' loaded record carries.
    ''' </summary>
    Dim IdFormulir As Integer = 15
    ''' <summary>
    ''' Id of the record LoadDataBp fetches in edit mode; stays at the -1 default when ShowDialog is
    ''' called without an id.
    ''' </summary>
    Dim IdBp As Double
    Dim EditMode As Boolean
    ''' <summary>
    ''' Shared working record: Load creates an empty one, LoadDataBp replaces it with the stored
    ''' copy, ValidasiInput compares against its Nomor, and InputData fills and saves it.
    ''' </summary>
    Dim TplBp As BuktiPotongA
    ''' <summary>
    ''' InputData reads its Id for a new record, so the caller must assign LampiranSpt before saving
    ''' in add mode.
    ''' </summary>
    Dim TplLampiran As DataTemplate.PPh42.LampiranSpt
    Public Property LampiranSpt() As DataTemplate.PPh42.LampiranSpt
        Get
            Return TplLampiran
        End Get
        Set(ByVal value As DataTemplate.PPh42.LampiranSpt)
            TplLampiran = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the mode and id before the base ShowDialog raises Load, so Bp8_Load sees them;
    ''' showing the form through the base method leaves EditMode False.
    ''' </summary>
    Overloads Function ShowDialog(ByVal isEdit As Boolean, Optional ByVal IdDtl As Double = -1) As DialogResult
        EditMode = isEdit
        IdBp = IdDtl
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Enter is turned into a TAB keystroke to move to the next control, and Handled stops the
    ''' Enter itself from reaching the box.
    ''' </summary>
    Private Sub A1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A1.KeyPress

        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub
    
    Private Sub A2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A2.KeyPress

        ' NumberOnly runs before the Enter check, so filtering applies to every key while Enter
        ' still advances focus.
        Utility.NumberOnly(e)
        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub

    Private Sub A3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub

    Private Sub A4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub

    Private Sub A5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A5.KeyPress

        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub
    Private Sub A6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A6.KeyPress

        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub

    Private Sub A7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A7.KeyPress

        Utility.NumberOnly(e)
        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub

    Private Sub A9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A9.KeyPress

        Utility.NumberOnly(e)
        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub

    Private Sub A11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A11.KeyPress

        Utility.NumberOnly(e)
        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub

    Private Sub A13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A13.KeyPress

        Utility.NumberOnly(e)
        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub

    Private Sub A15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A15.KeyPress

        Utility.NumberOnly(e)
        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' A17 is the last amount field, so Enter jumps straight to the date box A39 with its text
    ''' selected instead of following the tab order.
    ''' </summary>
    Private Sub A17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A17.KeyPress

        Utility.NumberOnly(e)
        If e.KeyChar = vbCr Then
            A39.SelectAll()
            A39.Focus()
            e.Handled = True
        End If

    End Sub

    Private Sub A39_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles A39.KeyPress

        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub

    Private Sub A8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Utility.NumberOnly(e, , True)
        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub

    Private Sub A12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Utility.NumberOnly(e, , True)
        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub

    Private Sub A16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Utility.NumberOnly(e, , True)
        If e.KeyChar = vbCr Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Recomputes both totals: A37 is A7 + A11 + A15 and A38 is A9 + A13 + A17; for example gross
    ''' amounts 1000000, 500000 and empty give A37 the formatted 1500000. Any parse failure is
    ''' swallowed and leaves the previous totals on screen.
    ''' </summary>
    Private Sub HitungJumlah()

        Try
            A37.Text = Utility.FormatRupiah(CDbl(Utility.FormatPlainNumber(A7.Text)) + CDbl(Utility.FormatPlainNumber(A11.Text, True)) + CDbl(Utility.FormatPlainNumber(A15.Text, True)))
            A38.Text = Utility.FormatRupiah(CDbl(Utility.FormatPlainNumber(A9.Text)) + CDbl(Utility.FormatPlainNumber(A13.Text, True)) + CDbl(Utility.FormatPlainNumber(A17.Text, True)))
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Reformats the amount just left and then refreshes the totals, so A37 and A38 follow every
    ''' edited field; sender is used late-bound through its Text property.
    ''' </summary>
    Private Sub A7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A7.Leave

        sender.Text = Utility.FormatRupiah(sender.Text)
        HitungJumlah()

    End Sub

    Private Sub A9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A9.Leave

        sender.Text = Utility.FormatRupiah(sender.Text)
        HitungJumlah()

    End Sub

    Private Sub A11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A11.Leave

        sender.Text = Utility.FormatRupiah(sender.Text)
        HitungJumlah()

    End Sub

    Private Sub A13_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A13.Leave

        sender.Text = Utility.FormatRupiah(sender.Text)
        HitungJumlah()

    End Sub

    Private Sub A15_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A15.Leave

        sender.Text = Utility.FormatRupiah(sender.Text)
        HitungJumlah()

    End Sub

    Private Sub A17_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles A17.Leave

        sender.Text = Utility.FormatRupiah(sender.Text)
        HitungJumlah()

    End Sub
    Private Sub A8_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungJumlah()

    End Sub

    Private Sub A12_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungJumlah()

    End Sub

    Private Sub A16_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

        sender.Text = Utility.FormatRupiah(sender.Text, True)
        HitungJumlah()

    End Sub
    ''' <summary>
    ''' TplBp is created first so the save path always has an object, even in add mode. In edit mode
    ''' the stored record is loaded; otherwise the payer identity comes from PROFILE_WP, with
    ''' address, city and postal code joined by single spaces. Errors are shown and the dialog stays
    ''' open.
    ''' </summary>
    Private Sub Bp8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            TplBp = New BuktiPotongA
            LoadRefIdentitas()
            If EditMode Then
                LoadDataBp()
            Else
                A2.Text = PROFILE_WP.Npwp
                A5.Text = PROFILE_WP.Nama
                A6.Text = PROFILE_WP.Alamat & " " & PROFILE_WP.Kota & " " & PROFILE_WP.KodePos
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try


    End Sub
    Private Sub LoadRefIdentitas()

        
    End Sub
    ''' <summary>
    ''' Reads the record by IdBp and fills the header fields; the totals come from the stored
    ''' JumlahBruto and JumlahPPh rather than being recomputed.
    ''' </summary>
    Private Sub LoadDataBp()

        Using db As New BuktiPotong(ACCESS_FILE_PATH)
            db.Open()
            TplBp = db.GetBpA(IdBp)

            A1.Text = TplBp.Nomor
            A2.Text = TplBp.Npwp
            A5.Text = TplBp.Nama
            A6.Text = TplBp.Alamat
            A37.Text = Utility.FormatRupiah(TplBp.JumlahBruto)
            A38.Text = Utility.FormatRupiah(TplBp.JumlahPPh)
            A39.Text = TplBp.Tanggal

            ' Detail rows are placed by IdJenisPenghasilan; ids outside 21 to 23 are ignored, and
            ' a missing row leaves its two amount fields empty.
            For Each item As DetilBuktiPotongA In TplBp.DetilBp
                Select Case item.IdJenisPenghasilan
                    Case 21 'Jasa Pelaksaan 
                        A7.Text = Utility.FormatRupiah(item.Bruto)
                        A9.Text = Utility.FormatRupiah(item.PPh)
                    Case 22 'Jasa Perencanaan
                        A11.Text = Utility.FormatRupiah(item.Bruto)
                        A13.Text = Utility.FormatRupiah(item.PPh)
                    Case 23 'Jasa Pengawasan 
                        A15.Text = Utility.FormatRupiah(item.Bruto)
                        A17.Text = Utility.FormatRupiah(item.PPh)
                End Select

            Next 
        End Using
        
    End Sub
    ''' <summary>
    ''' Closes the dialog with OK only after validation passes and InputData finishes without
    ''' throwing; any exception, including a failed save, is reported and the form stays open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ValidasiInput() Then
                InputData()
                Utility.ShowInfo("Data berhasil disimpan.")
                Me.DialogResult = DialogResult.OK
            End If

        Catch ex As Exception
            Utility.ShowError(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, warning the user and focusing the
    ''' offending field; True means every check passed.
    ''' </summary>
    Private Function ValidasiInput() As Boolean

        ' The session is checked first because the date check further down reads
        ' SESSION_SPT.MasaPjk and ThnPjk.
        If SESSION_SPT Is Nothing Then
            Utility.ShowWarning("Session Anda sudah habis. Silahkan pilih SPT lagi !")
            Return False
        End If

        If A1.Text.Trim = "" Then
            Utility.ShowWarning("NTPN tidak boleh kosong !")
            A1.SelectAll()
            A1.Focus()
            Return False
        End If

        ' Length is taken from the untrimmed text, after the trimmed-empty check above has already
        ' passed.
        If A1.TextLength < 16 Then
            Utility.ShowWarning("NTPN harus 16 digit !")
            A1.SelectAll()
            A1.Focus()
            Return False
        End If

        Using db As New BuktiPotong(ACCESS_FILE_PATH)

            db.Open()
            ' New records are always checked for a duplicate number; an edit is checked only when
            ' the number differs from the loaded TplBp.Nomor, so re-saving a record under its own
            ' number passes.
            If Not EditMode Or (EditMode And A1.Text.Trim <> TplBp.Nomor) Then
                If db.IsNomorBuktiPotongExist(A1.Text.Trim) Then
                    Utility.ShowWarning("NTPN sudah pernah digunakan !")
                    A1.SelectAll()
                    A1.Focus()
                    Return False
                End If
            End If
        End Using

        If Utility.RemoveFormatNpwp(A2.Text).Trim = "" Then
            Utility.ShowWarning("NPWP tidak boleh kosong !")
            A2.SelectAll()
            A2.Focus()
            Return False
        End If

        If Not Utility.IsNPWPValid(Utility.Npwp9(A2.Text)) Then
            Utility.ShowWarning("NPWP tidak valid !")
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

        ' A date box holding only the two separators counts as empty.
        If A39.Text.Trim = "/  /" Then
            Utility.ShowWarning("Tanggal tidak boleh kosong !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        ' Text shorter than 10 characters is rejected before it is split on "/" into the parts
        ' passed to ValidasiTanggal.
        If A39.Text.Length < 10 Then
            Utility.ShowWarning("Tanggal wajib diisi !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        Dim tgl() As String = A39.Text.Split("/")
        If Not Utility.ValidasiTanggal(tgl) Then
            Utility.ShowWarning("Tanggal SPT tidak valid !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        ' The date must also fit the period of the selected SPT, given by its MasaPjk and ThnPjk.
        If Not Utility.ValidasiTanggalBp(tgl, SESSION_SPT.MasaPjk, SESSION_SPT.ThnPjk) Then
            Utility.ShowWarning("Tanggal SSP tidak valid !")
            A39.SelectAll()
            A39.Focus()
            Return False
        End If

        If A37.Text.Trim = "" Then
            Utility.ShowWarning("Jumlah Bruto tidak boleh kosong !")
            A37.SelectAll()
            A37.Focus()
            Return False
        End If

        ' The text is converted implicitly to a number for this comparison; text that cannot
        ' convert raises an exception, which Button1_Click reports.
        If A37.Text <= 0 Then
            Utility.ShowWarning("Jumlah Bruto tidak boleh 0 !")
            A37.SelectAll()
            A37.Focus()
            Return False
        End If

        If A38.Text.Trim = "" Then
            Utility.ShowWarning("PPh tidak boleh kosong !")
            A38.SelectAll()
            A38.Focus()
            Return False
        End If

        If A38.Text <= 0 Then
            Utility.ShowWarning("Jumlah PPh tidak boleh 0 !")
            A38.SelectAll()
            A38.Focus()
            Return False
        End If

        ' Gross may equal PPh but not be below it; gross 100 with PPh 150 fails here.
        If CDbl(A37.Text) < CDbl(A38.Text) Then
            Utility.ShowWarning("Jumlah Bruto tidak boleh lebih kecil dari PPh !")
            A37.SelectAll()
            A37.Focus()
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Text values pass through AddQuoteOnSql before storage, and name and address are stored in
    ''' upper case. The totals copied from A37 and A38 are later overwritten by the sums of the
    ''' detail rows.
    ''' </summary>
    Private Sub InputData()

        Dim totalBruto As Double
        Dim totalPPh As Double
        Using db As New BuktiPotong(ACCESS_FILE_PATH)
            db.Open()

            'FILL BP
            TplBp.Nomor = Utility.AddQuoteOnSql(A1.Text)
            TplBp.Npwp = Utility.RemoveFormatNpwp(A2.Text)
            TplBp.Nama = Utility.AddQuoteOnSql(A5.Text.ToUpper)
            TplBp.Alamat = Utility.AddQuoteOnSql(A6.Text.ToUpper)
            TplBp.JumlahBruto = Utility.FormatPlainNumber(A37.Text)
            TplBp.JumlahPPh = Utility.FormatPlainNumber(A38.Text)
            TplBp.Tanggal = A39.Text


            ' In edit mode the loaded detail objects are updated in place by their id; a row
            ' absent from the loaded record is not created here.
            If EditMode Then

                'UPDATE TRX
                Dim tpl As DetilBuktiPotongA
                For Each tpl In TplBp.DetilBp
                    Select Case tpl.IdJenisPenghasilan
                        Case 21
                            tpl.Bruto = Utility.FormatPlainNumber(A7.Text)
                            tpl.PPh = Utility.FormatPlainNumber(A9.Text)
                        Case 22
                            tpl.Bruto = Utility.FormatPlainNumber(A11.Text)
                            tpl.PPh = Utility.FormatPlainNumber(A13.Text)
                            tpl.Opsi = "Perencanaan"
                        Case 23
                            tpl.Bruto = Utility.FormatPlainNumber(A15.Text)
                            tpl.PPh = Utility.FormatPlainNumber(A17.Text)
                            tpl.Opsi = "Pengawasan"
                    End Select
                    ' Totals are rebuilt from the detail rows, so they match the stored details
                    ' even if A37 or A38 shows something else.
                    totalBruto += tpl.Bruto
                    totalPPh += tpl.PPh
                Next
                TplBp.JumlahBruto = totalBruto
                TplBp.JumlahPPh = totalPPh
                ' A zero result from UpdateBpA is treated as failure and thrown, so Button1_Click
                ' reports it and the dialog does not return OK.
                If db.UpdateBpA(TplBp) = 0 Then
                    Throw New Exception("Gagal Simpan Bukti Potong !")
                End If

            Else

                ' A new record gets the form id and the attachment id, and its detail list is
                ' cleared before exactly three rows are built.
                TplBp.IdFormulir = IdFormulir
                TplBp.IdLampiran = TplLampiran.Id
                TplBp.DetilBp.Clear()
                ' One row is added for each of ids 21, 22 and 23 in that order, even when its
                ' amounts are zero; for gross 1000000, 0 and 200000 the total becomes 1200000.
                For i As Integer = 21 To 23

                    Dim tpl As New DetilBuktiPotongA
                    tpl.IdBp = TplBp.Id
                    tpl.IdJenisPenghasilan = i
                    Select Case i
                        Case 21
                            tpl.Uraian = "Jasa Pelaksanaan Konstruksi"
                            tpl.Bruto = Utility.FormatPlainNumber(A7.Text)
                            tpl.PPh = Utility.FormatPlainNumber(A9.Text)
                        Case 22
                            tpl.Uraian = "Jasa Perencanaan Konstruksi"
                            tpl.Bruto = Utility.FormatPlainNumber(A11.Text)
                            tpl.PPh = Utility.FormatPlainNumber(A13.Text)
                            tpl.Opsi = "Perencanaan"
                        Case 23
                            tpl.Uraian = "Jasa Pengawasan Konstruksi"
                            tpl.Bruto = Utility.FormatPlainNumber(A15.Text)
                            tpl.PPh = Utility.FormatPlainNumber(A17.Text)
                            tpl.Opsi = "Pengawasan"
                    End Select
                    totalBruto += tpl.Bruto
                    totalPPh += tpl.PPh
                    TplBp.DetilBp.Add(tpl)

                Next
                TplBp.JumlahBruto = totalBruto
                TplBp.JumlahPPh = totalPPh
                ' A zero result from SimpanBpA is treated as failure, as with the update above.
                If db.SimpanBpA(TplBp) = 0 Then
                    Throw New Exception("Gagal Simpan Bukti Potong !")
                End If
            End If
        End Using

    End Sub

End Class
End Namespace
