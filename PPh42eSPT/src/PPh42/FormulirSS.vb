' Lists the saved bukti potong records of the current SPT session, lets the user add, edit, delete
' and filter them, and exports them to semicolon-separated CSV files on a background thread. Each
' successful add, edit or delete calls UpdateLampiranDanInduk, which re-sums the stored records
' into the lampiran row and the induk fields. LoadBpLampiranSS then rebinds the grid. The export
' hands a copy of the grid's table to a worker thread. That thread shares StatusThread,
' CurrPbValue and ExThread with the UI. Timer1 polls those fields, and the done or error event is
' marshalled back to the UI thread through Invoke.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports DataAccess
Imports Template = DataTemplate.PPh42

Namespace PPh42
Public Class FormulirSS
#Region "Membuat Csv"
    ''' <summary>
    ''' Worker thread that writes the CSV export; it is started by ExportBp with an ObjParam
    ''' argument.
    ''' </summary>
    Private ThreadCsv As Thread
    ''' <summary>
    ''' Progress text written by the worker thread and read by doUpdateStatus on each Timer1 tick.
    ''' </summary>
    Private StatusThread As String
    ''' <summary>
    ''' Holds the exception caught on the worker thread, so that doProcessError can show it on the
    ''' UI thread.
    ''' </summary>
    Private ExThread As Exception
    ''' <summary>
    ''' Count of rows the worker has processed so far. It is read by doUpdateStatus and clamped to
    ''' the progress bar maximum there.
    ''' </summary>
    Private CurrPbValue As Integer

    ''' <summary>
    ''' Parameterless delegate that the do* handlers pass to Invoke, so they run again on the UI
    ''' thread.
    ''' </summary>
    Public Delegate Sub MyDelegate()

    ''' <summary>
    ''' These three events are raised by this class and handled by this class; OnProcessDone and
    ''' OnProcessError are raised from the worker thread.
    ''' </summary>
    Public Event OnUpdateStatus As EventHandler
    Public Event OnProcessDone As EventHandler
    Public Event OnProcessError As EventHandler

    ''' <summary>
    ''' Bundles the target folder and the table snapshot, because Thread.Start passes a single
    ''' argument to the worker.
    ''' </summary>
    Private Class ObjParam
        Public CsvFolderPath As String
        Public DtView As DataTable
    End Class
#End Region
    Private Property TplLampiran As Template.LampiranSpt
    ''' <summary>
    ''' Form code of this attachment. It is used when looking up and creating the lampiran and when
    ''' summing its records.
    ''' </summary>
    Private Property KodeFormulir As Integer = 13

    ''' <summary>
    ''' Selects the whole row of the entered cell, so that Button2 and Button3 find it in
    ''' SelectedRows; sender is used late-bound as the grid.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        sender.Rows(e.RowIndex).Selected = True
    End Sub

    ''' <summary>
    ''' The combo must be filled by LoadRefBp before SelectedIndex is set to 0, otherwise index 0
    ''' would not exist. Any failure during loading is shown to the user instead of being thrown.
    ''' </summary>
    Private Sub FormulirIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            LoadRefBp()

            LoadLampiranSpt()
            LoadBpLampiranSS()
            CekReadOnly()

            ComboBox2.SelectedIndex = 0
            ComboBox1.SelectedIndex = 0

            LblStatus.Visible = False
            ProgressBar1.Visible = False

        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 of ComboBox1 is always "Semua", and the reference names follow it in table order.
    ''' Button4 relies on this: index 0 means no type filter.
    ''' </summary>
    Private Sub LoadRefBp()
        Dim objOperator As New Referensi(Utility.ACCESS_FILE_PATH)
        Dim tblobj As New DataTable
        Try
            objOperator.Open()
            tblobj = objOperator.GetListOfPPh42RefBpLampS()
            ComboBox1.Items.Add("Semua")

            ' Takes the second column of each reference row as the display text. Button4 later
            ' compares this text against fixed strings.
            For Each rowobj As Object In tblobj.Rows
                ComboBox1.Items.Add(rowobj.item(1))
            Next

        Finally
            objOperator.Close()
            objOperator.Dispose()
            tblobj.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' When the session SPT has PunyaPembetulan set, the add, edit and delete buttons are disabled;
    ''' otherwise all three are enabled.
    ''' </summary>
    Private Sub CekReadOnly()
        If Utility.SESSION_SPT.PunyaPembetulan Then
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
        Else
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
        End If
    End Sub

#Region "Bagian Persiapan"
    ''' <summary>
    ''' Stores the lampiran for this session and form code in _TplLampiran. Button1 reloads it after
    ''' SimpanDataLamp, so a newly created row is picked up.
    ''' </summary>
    Private Sub LoadLampiranSpt()
        Dim objOperator As New DataAccess.PPh42.LampiranSpt(Utility.ACCESS_FILE_PATH)
        Try
            objOperator.Open()
            _TplLampiran = objOperator.GetLampiranSpt(Utility.SESSION_SPT.Id, KodeFormulir)
        Finally
            objOperator.Close()
            objOperator.Dispose()
        End Try
    End Sub
#End Region

#Region "Bukti Potong yang Telah Disimpan"
    ''' <summary>
    ''' Loads every saved record of the session with empty filter arguments. NPWP values are
    ''' reformatted in the table itself before the table is bound to the grid.
    ''' </summary>
    Private Sub LoadBpLampiranSS()
        Dim objOperator As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
        Dim tblobj As New DataTable
        Try
            objOperator.Open()

            tblobj = objOperator.GetListOfBpLampSS(Utility.SESSION_SPT.Id, "", "")
            For Each rowobj As DataRow In tblobj.Rows
                rowobj.Item("NPWP") = Utility.FormatNpwp(rowobj.Item("NPWP"))
            Next

            DataGridView1.DataSource = tblobj
            DataGridView1.Refresh()
        Finally
            tblobj.Dispose()
            objOperator.Close()
            objOperator.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure a lampiran row exists for this session and form code, creating an empty one only
    ''' when none is found. It returns True whenever no exception occurs.
    ''' </summary>
    Private Function SimpanDataLamp() As Boolean
        Dim objLamp As New DataAccess.PPh42.LampiranSpt(Utility.ACCESS_FILE_PATH)
        Dim tpl As New Template.LampiranSpt

        Try
            objLamp.Open()

            If Not objLamp.IsLampiranExist(Utility.SESSION_SPT.Id, _KodeFormulir) Then
                tpl.IdFormulir = _KodeFormulir

                objLamp.CreateLampiranSpt(tpl, Utility.SESSION_SPT.Id)
            End If

            Return True
        Finally
            objLamp.Close()
            objLamp.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Recomputes the lampiran totals and the induk fields from the stored records, then writes the
    ''' induk back. The caller must already have saved the record changes, because every figure is
    ''' read from the database here.
    ''' </summary>
    Private Sub UpdateLampiranDanInduk()
        Dim objInduk As New DataAccess.PPh42.IndukSpt(Utility.ACCESS_FILE_PATH)
        Dim objBp As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
        Dim objLamp As New DataAccess.PPh42.LampiranSpt(Utility.ACCESS_FILE_PATH)
        Dim objSsp As New SuratSetoranPajak(Utility.ACCESS_FILE_PATH)
        Dim TplInduk As New Template.IndukSpt

        Dim ListOfBpA2 As DataTable
        Dim ArrBpA2 As String()
        Dim BrutoA2 As Double
        Dim PphA2 As Double

        Dim JenisPenghasilan As Object
        Dim BrutoSewa As Double
        Dim PphSewa As Double
        Dim Bruto21 As Double
        Dim Bruto22 As Double
        Dim Bruto23 As Double
        Dim Pph21 As Double
        Dim Pph22 As Double
        Dim Pph23 As Double
        Dim Bruto22a1 As Double
        Dim Pph22a1 As Double

        Try
            objBp.Open()

            'Update Lampiran
            ArrBpA2 = New String() {12, 14, 15}
            ' The lampiran total covers records of forms 12, 14 and 15 under this form code; the
            ' sums come back through the BrutoA2 and PphA2 arguments.
            objBp.GetSumBpA(BrutoA2, PphA2, Utility.SESSION_SPT.Id, _KodeFormulir, ArrBpA2)
            objLamp.Open()
            objLamp.EditLampiranSpt(BrutoA2, PphA2, Utility.SESSION_SPT.Id, _KodeFormulir)

            'update induk
            ArrBpA2 = New String() {14, 14}
            ' The array holds only 14, listed twice, so this sum is limited to that single form
            ' id.
            objBp.GetSumBpA(BrutoSewa, PphSewa, Utility.SESSION_SPT.Id, 13, ArrBpA2)

            ArrBpA2 = New String() {21, 22, 23}
            ' Fetches the form 15 detail rows whose IdJenisPenghasilan is 21, 22 or 23 and splits
            ' their bruto and PPh into three pairs. A row with any other value adds nothing.
            ListOfBpA2 = objBp.GetListOfDetilBpA(Utility.SESSION_SPT.Id, _KodeFormulir, 15, ArrBpA2, "")
            For Each brs As DataRow In ListOfBpA2.Rows
                JenisPenghasilan = brs.Item("IdJenisPenghasilan")

                If JenisPenghasilan = 21 Then
                    Bruto21 += brs.Item("Bruto")
                    Pph21 += brs.Item("PPh")
                ElseIf JenisPenghasilan = 22 Then
                    Bruto22 += brs.Item("Bruto")
                    Pph22 += brs.Item("PPh")
                ElseIf JenisPenghasilan = 23 Then
                    Bruto23 += brs.Item("Bruto")
                    Pph23 += brs.Item("PPh")
                End If
            Next

            ArrBpA2 = New String() {12, 12}
            ' As above, the repeated 12 restricts this sum to form 12 alone.
            objBp.GetSumBpA(Bruto22a1, Pph22a1, Utility.SESSION_SPT.Id, 13, ArrBpA2)

            objInduk.Open()
            ' Loads the existing induk so that fields this method does not compute keep their
            ' stored values in the totals below.
            TplInduk = objInduk.GetInduk(Utility.SESSION_SPT.Id)
            TplInduk.A28 = BrutoSewa

            ' Each rate field holds PPh as a percentage of bruto, guarded against division by
            ' zero. For example, PPh 25,000 on bruto 1,000,000 gives 2.5, and bruto 0 gives 0.
            If BrutoSewa = 0 Then
                TplInduk.A29 = 0
            Else
                TplInduk.A29 = PphSewa / BrutoSewa * 100
            End If
            TplInduk.A30 = PphSewa

            TplInduk.A34 = Bruto22
            If Bruto22 = 0 Then
                TplInduk.A35 = 0
            Else
                TplInduk.A35 = Pph22 / Bruto22 * 100
            End If
            TplInduk.A36 = Pph22

            TplInduk.A40 = Bruto21
            If Bruto21 = 0 Then
                TplInduk.A41 = 0
            Else
                TplInduk.A41 = Pph21 / Bruto21 * 100
            End If
            TplInduk.A42 = Pph21

            TplInduk.A46 = Bruto23
            If Bruto23 = 0 Then
                TplInduk.A47 = 0
            Else
                TplInduk.A47 = Pph23 / Bruto23 * 100
            End If
            TplInduk.A48 = Pph23

            TplInduk.A49 = Bruto22a1
            If Bruto22a1 = 0 Then
                TplInduk.A50 = 0
            Else
                TplInduk.A50 = Pph22a1 / Bruto22a1 * 100
            End If
            TplInduk.A51 = Pph22a1

            'Hitung Total Pembayaran Masa & Total PPh
            TplInduk.A70 = TplInduk.A1 + TplInduk.A4 + TplInduk.A7 + TplInduk.A10 + TplInduk.A13 + TplInduk.A16 + _
                TplInduk.A19 + TplInduk.A22 + TplInduk.A25 + BrutoSewa + TplInduk.A31 + Bruto22 + TplInduk.A37 + Bruto21 + _
                TplInduk.A43 + Bruto23 + Bruto22a1 + TplInduk.A52 + TplInduk.A55 + TplInduk.A59 + TplInduk.A63 + TplInduk.A67

            ' A70 adds the bruto-side fields and A71 adds the PPh-side fields. The five freshly
            ' computed pairs are added from their local variables, and the other fields come from
            ' the loaded induk.
            TplInduk.A71 = TplInduk.A3 + TplInduk.A6 + TplInduk.A9 + TplInduk.A12 + TplInduk.A15 + TplInduk.A18 + _
                TplInduk.A21 + TplInduk.A24 + TplInduk.A27 + PphSewa + TplInduk.A33 + Pph22 + TplInduk.A39 + Pph21 + _
                TplInduk.A45 + Pph23 + Pph22a1 + TplInduk.A54 + TplInduk.A57 + TplInduk.A61 + TplInduk.A65 + TplInduk.A69

            'Lampiran & Jumlah SSP
            Dim CountSSP As Integer
            Dim CountBP As Integer

            objSsp.Open()
            ' If either count is above zero, A72 is set to 1 and A73 to their sum; for example, 2
            ' SSP plus 3 records gives 5. Otherwise both are set to 0.
            CountBP = objBp.GetCountBp(Utility.SESSION_SPT.Id, True)
            CountSSP = objSsp.GetCountSsp(Utility.SESSION_SPT.Id)

            If CountSSP > 0 Or CountBP > 0 Then
                TplInduk.A72 = 1
                TplInduk.A73 = CountSSP + CountBP
            Else
                TplInduk.A72 = 0
                TplInduk.A73 = 0
            End If

            ' A zero result from EditInduk is turned into an exception, which the calling button
            ' handler shows through Utility.ShowError.
            If objInduk.EditInduk(TplInduk) = 0 Then Throw New Exception("Gagal Update Induk !")

        Finally
            objSsp.Close()
            objSsp.Dispose()
            objBp.Close()
            objBp.Dispose()
            objLamp.Close()
            objLamp.Dispose()
            objInduk.Close()
            objInduk.Dispose()
        End Try
    End Sub

#End Region

#Region "Kontrol Bukti Potong"
    ''' <summary>
    ''' Creates the lampiran row if it is missing, then reloads it, so that the selection dialog
    ''' always receives a lampiran that exists in the database. Totals and the grid are refreshed
    ''' only when the dialog returns OK.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If SimpanDataLamp() Then
                LoadLampiranSpt()
                Dim frm As New PilihanBpSS

                Try
                    frm.LampiranSpt = _TplLampiran
                    If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        UpdateLampiranDanInduk()

                        LoadBpLampiranSS()
                    End If
                Finally
                    frm.Dispose()
                End Try
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' FormFill is typed Object, so ShowDialog(True, IdBp) below is resolved late-bound on
        ' whichever Bp form is created.
        Dim FormFill As New Object
        Try
            If Me.DataGridView1.SelectedRows.Count > 0 Then
                Dim IdFormulir As Object = Me.DataGridView1.Rows(Me.DataGridView1.SelectedRows(0).Index).Cells("IdFormulir").Value

                ' Picks the edit form from the IdFormulir of the first selected row. Any value
                ' other than 12, 14 or 15 throws, and the user sees the message.
                Select Case IdFormulir
                    Case 12
                        FormFill = New Bp12
                    Case 14
                        FormFill = New Bp14
                    Case 15
                        FormFill = New Bp15
                    Case Else
                        Throw New Exception("Pilihan Tidak Tersedia !")
                End Select

                Try
                    If FormFill.ShowDialog(True, Me.DataGridView1.Rows(Me.DataGridView1.SelectedRows(0).Index).Cells("IdBp").Value) = Windows.Forms.DialogResult.OK Then
                        UpdateLampiranDanInduk()

                        LoadBpLampiranSS()
                    End If
                Finally
                    FormFill.Dispose()
                End Try
            End If
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every selected row by its IdBp after a Yes confirmation, then recomputes the totals
    ''' and reloads the grid. Nothing happens when no row is selected.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim ObjOperator As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)

        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                ObjOperator.Open()

                If Utility.ShowConfirmYesNo("Anda yakin menghapus data diatas ?") = Windows.Forms.DialogResult.Yes Then
                    For idex As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                        ObjOperator.HapusBpA(DataGridView1.Rows(DataGridView1.SelectedRows(idex).Index).Cells("IdBp").Value)
                    Next

                    ' Blocks the UI thread for half a second between the deletes and the
                    ' recomputation.
                    Thread.Sleep(500)
                    UpdateLampiranDanInduk()

                    Call LoadBpLampiranSS()
                    Utility.ShowInfo("Data berhasil dihapus.")
                End If
            End If

        Catch ex As Exception
            Utility.ShowError(ex)
        Finally
            ObjOperator.Close()
            ObjOperator.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Filters the grid. When a specific type is chosen, the matching combo text is mapped to form
    ''' 12, 14 or 15, and the ComboBox2 choice and trimmed TextBox1 text are passed along. When
    ''' "Semua" is chosen, the unfiltered list is loaded if the text box is blank, and otherwise
    ''' only the text filter is applied.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim ObjParent As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
        Dim TblObj As New DataTable
        Dim ComboValue As String

        Try
            ObjParent.Open()

            If ComboBox1.SelectedIndex > 0 Then
                ComboValue = ComboBox1.SelectedItem.ToString

                ' These strings must equal the reference texts added in LoadRefBp exactly. Text
                ' that matches none leaves TblObj as the new empty table, so the grid becomes
                ' empty.
                If ComboValue = "Pengalihan Hak Atas Tanah / Bangunan" Then
                    TblObj = ObjParent.GetListOfBpLampSSA(Utility.SESSION_SPT.Id, 12, ComboBox2.SelectedItem.ToString, Me.TextBox1.Text.Trim)
                ElseIf ComboValue = "Penghasilan Dari Persewaan Tanah dan/atau Bangunan (Meyetor Sendiri)" Then
                    TblObj = ObjParent.GetListOfBpLampSSA(Utility.SESSION_SPT.Id, 14, ComboBox2.SelectedItem.ToString, Me.TextBox1.Text.Trim)
                ElseIf ComboValue = "Penghasilan Dari Usaha Jasa Konstruksi (Menyetor Sendiri)" Then
                    TblObj = ObjParent.GetListOfBpLampSSA(Utility.SESSION_SPT.Id, 15, ComboBox2.SelectedItem.ToString, Me.TextBox1.Text.Trim)
                End If
            Else
                If Me.TextBox1.Text.Trim = "" Then
                    TblObj = ObjParent.GetListOfBpLampSS(Utility.SESSION_SPT.Id, "", "")
                Else
                    TblObj = ObjParent.GetListOfBpLampSS(Utility.SESSION_SPT.Id, ComboBox2.SelectedItem.ToString, Me.TextBox1.Text.Trim)
                End If
            End If

            Me.DataGridView1.DataSource = TblObj
            ' NPWP is reformatted after binding; Refresh then redraws the grid with the changed
            ' cells.
            For Each rowobj As DataRow In TblObj.Rows
                rowobj.Item("NPWP") = Utility.FormatNpwp(rowobj.Item("NPWP"))
            Next
            Me.DataGridView1.Refresh()
        Finally
            TblObj.Dispose()
            ObjParent.Close()
            ObjParent.Dispose()
        End Try
    End Sub
#End Region

#Region "Ekspor Daftar Bukti Potong"
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Try
            ExportBp()
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the UI and starts the export thread; it returns immediately, and completion is
    ''' reported through OnProcessDone or OnProcessError.
    ''' </summary>
    Private Sub ExportBp()
        Dim folderDlg As New FolderBrowserDialog()
        Dim Param As ObjParam

        folderDlg.RootFolder = Environment.SpecialFolder.Desktop
        folderDlg.SelectedPath = "C:\"
        folderDlg.Description = "Pilih direktori penyimpanan"
        If (folderDlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            LblStatus.Visible = True
            ProgressBar1.Visible = True

            Button6.Enabled = False
            Timer1.Enabled = True

            ' The bar maximum is the grid's row count, and CurrPbValue counts processed rows
            ' toward it.
            ProgressBar1.Maximum = DataGridView1.RowCount
            ProgressBar1.Value = 0

            CurrPbValue = 0

            Param = New ObjParam
            Param.CsvFolderPath = folderDlg.SelectedPath
            ' "C:\" already ends with a separator, so a backslash is appended only for other
            ' folders.
            If Not folderDlg.SelectedPath.ToUpper = "C:\" Then Param.CsvFolderPath &= "\"

            ' The worker gets its own copy of the bound table, so it never reads the grid's
            ' DataSource from the background thread.
            Param.DtView = CType(DataGridView1.DataSource, DataTable).Copy()
            ThreadCsv = New Thread(AddressOf ThreadCreateFileCsv)
            ThreadCsv.Name = "GenerateCsvEkspor"
            ThreadCsv.Start(Param)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It writes a header line to three CSV files, then reloads each
    ''' listed record by IdBp and appends one line to the file for its IdFormulir. Rows with any
    ''' other IdFormulir are skipped but still counted. It must not touch controls directly; it only
    ''' sets shared fields and raises events.
    ''' </summary>
    Private Sub ThreadCreateFileCsv(ByVal Param As ObjParam)
        ' Each file name is this path plus a fixed suffix, so all three files start with
        ' "DaftarBupotExpor".
        Dim ExportPath As String = Param.CsvFolderPath & "\DaftarBupotExpor"
        Dim Content As String
        Dim ObjOperator As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)

        Dim CsvFAlihTnhBgn As StreamWriter
        Dim CsvFSewaTnhBgn As StreamWriter
        Dim CsvFJasaKonstruksi As StreamWriter

        Dim Obj As Template.BuktiPotongA
        Dim Drw As DataRow
        Dim objDetilBp As Template.DetilBuktiPotongA
        Dim IdJenisBp As String

        Dim IdxFAlihTnhBgn As Integer
        Dim IdxFSewaTnhBgn As Integer
        Dim IdxFJasaKonstruksi As Integer

        Try
            StatusThread = "Menyiapkan temporary file"
            Content = "NPWP Penyetor;Nama Penyetor;Alamat Penyetor;NTPN;Tanggal NTPN;Bruto;PPh"
            ' Each writer overwrites any existing file (append is False) and writes UTF-8.
            CsvFAlihTnhBgn = New StreamWriter(ExportPath & "FAlihTnhBgn.csv", False, System.Text.Encoding.UTF8)
            CsvFAlihTnhBgn.WriteLine(Content)

            Content = "NPWP Penyetor;Nama Penyetor;Alamat Penyetor;NOP;Lokasi;NTPN;Tanggal NTPN;Bruto;PPh"
            CsvFSewaTnhBgn = New StreamWriter(ExportPath & "FSewaTnhBgn.csv", False, System.Text.Encoding.UTF8)
            CsvFSewaTnhBgn.WriteLine(Content)

            Content = "NPWP Penyetor;Nama Penyetor;Alamat Penyetor;NTPN;Tanggal NTPN;" & _
            "Pelaksana Jaskon Bruto;PPh;Perencanaan Jaskon Bruto;PPh;Pengawasan Jaskon Bruto;PPh;Bruto;PPh"
            CsvFJasaKonstruksi = New StreamWriter(ExportPath & "FJasaKonstruksi.csv", False, System.Text.Encoding.UTF8)
            CsvFJasaKonstruksi.WriteLine(Content)

            ObjOperator.Open()

            CurrPbValue = 0
            IdxFAlihTnhBgn = 0
            IdxFSewaTnhBgn = 0
            IdxFJasaKonstruksi = 0

            For Each Drw In Param.DtView.Rows
                StatusThread = "Menyimpan SSP ke-" & CurrPbValue

                Obj = ObjOperator.GetBpA(Drw.Item("IdBp"))

                ' Every line starts with NPWP, name and address, and each field, including the
                ' last, is followed by a semicolon.
                Content = Obj.Npwp & ";"
                Content &= Obj.Nama & ";"
                Content &= Obj.Alamat & ";"

                IdJenisBp = Obj.IdFormulir
                If IdJenisBp = "12" Then
                    Content &= Obj.Nomor & ";"
                    Content &= Obj.Tanggal & ";"

                    Content &= Obj.JumlahBruto & ";"
                    Content &= Obj.JumlahPPh & ";"

                    CsvFAlihTnhBgn.WriteLine(Content)
                    IdxFAlihTnhBgn += 1

                ElseIf IdJenisBp = "14" Then
                    Content &= Obj.Nop & ";"
                    Content &= Obj.Lokasi & ";"
                    Content &= Obj.Nomor & ";"
                    Content &= Obj.Tanggal & ";"

                    Content &= Obj.JumlahBruto & ";"
                    Content &= Obj.JumlahPPh & ";"

                    CsvFSewaTnhBgn.WriteLine(Content)
                    IdxFSewaTnhBgn += 1

                ElseIf IdJenisBp = "15" Then
                    Content &= Obj.Nomor & ";"
                    Content &= Obj.Tanggal & ";"

                    ' Each of the three pairs defaults to ";;", two empty cells, when the record
                    ' has no detail of that IdJenisPenghasilan. If several details share an id,
                    ' the last one wins. For example, one detail 22 with bruto 500 and PPh 10
                    ' makes the middle pair "500;10;".
                    Dim RefBruto As String = ";;"
                    Dim PerBruto As String = ";;"
                    Dim PelBruto As String = ";;"
                    For Each objDetilBp In Obj.DetilBp
                        Select Case objDetilBp.IdJenisPenghasilan
                            Case 21
                                RefBruto = objDetilBp.Bruto & ";" & _
                                    objDetilBp.Pph & ";"
                            Case 22
                                PerBruto = objDetilBp.Bruto & ";" & _
                                    objDetilBp.Pph & ";"
                            Case 23
                                PelBruto = objDetilBp.Bruto & ";" & _
                                    objDetilBp.Pph & ";"
                        End Select
                    Next
                    ' The pairs are written in the order 21, 22, 23, which fills the three Jaskon
                    ' column pairs of the header from left to right.
                    Content &= RefBruto & PerBruto & PelBruto
                    Content &= Obj.JumlahBruto & ";"
                    Content &= Obj.JumlahPPh & ";"
                    CsvFJasaKonstruksi.WriteLine(Content)
                    IdxFJasaKonstruksi += 1
                End If

                CurrPbValue += 1
            Next

            CsvFAlihTnhBgn.Close()
            CsvFSewaTnhBgn.Close()
            CsvFJasaKonstruksi.Close()

            ' A file that received no data rows is deleted, so only files with at least one record
            ' remain.
            If IdxFAlihTnhBgn = 0 Then
                File.Delete(ExportPath & "FAlihTnhBgn.csv")
            End If

            If IdxFSewaTnhBgn = 0 Then
                File.Delete(ExportPath & "FSewaTnhBgn.csv")
            End If

            If IdxFJasaKonstruksi = 0 Then
                File.Delete(ExportPath & "FJasaKonstruksi.csv")
            End If

            ' Raised on the worker thread; doProcessDone marshals the UI work through Invoke.
            RaiseEvent OnProcessDone(Me, New EventArgs())
        Catch ex As Exception
            ExThread = ex
            RaiseEvent OnProcessError(Me, New EventArgs())
        Finally
            ' The writers are closed here again so that files are released when an exception
            ' skipped the earlier Close calls; a second Close on an already closed writer does
            ' nothing.
            If CsvFAlihTnhBgn IsNot Nothing Then CsvFAlihTnhBgn.Close()
            If CsvFSewaTnhBgn IsNot Nothing Then CsvFSewaTnhBgn.Close()
            If CsvFJasaKonstruksi IsNot Nothing Then CsvFJasaKonstruksi.Close()
            ObjOperator.Close()
            ObjOperator.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Timer ticks arrive on the UI thread, so doUpdateStatus runs directly from here without
    ''' Invoke.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        RaiseEvent OnUpdateStatus(Me, New EventArgs())
    End Sub

    Private Sub UpdateStatus(ByVal sender As Object, ByVal e As EventArgs) Handles Me.OnUpdateStatus
        doUpdateStatus()
    End Sub

    Private Sub ProcessDone(ByVal sender As Object, ByVal e As EventArgs) Handles Me.OnProcessDone
        doProcessDone()
    End Sub

    Private Sub ProcessError(ByVal sender As Object, ByVal e As EventArgs) Handles Me.OnProcessError
        doProcessError()
    End Sub

    ''' <summary>
    ''' Each do* method re-invokes itself on the UI thread when called from another thread, then
    ''' updates the controls from the shared fields.
    ''' </summary>
    Private Sub doUpdateStatus()
        If Me.InvokeRequired Then
            Dim d As New MyDelegate(AddressOf doUpdateStatus)
            Me.Invoke(d)
        Else
            LblStatus.Text = StatusThread
            ' Clamps the value, because setting a ProgressBar above its Maximum throws.
            If CurrPbValue > ProgressBar1.Maximum Then
                ProgressBar1.Value = ProgressBar1.Maximum
            Else
                ProgressBar1.Value = CurrPbValue
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops the timer and restores the controls, so that a new export can be started.
    ''' </summary>
    Private Sub doProcessDone()
        If Me.InvokeRequired Then
            Dim d As New MyDelegate(AddressOf doProcessDone)
            Me.Invoke(d)
        Else
            LblStatus.Text = "SELESAI"
            ProgressBar1.Value = ProgressBar1.Maximum
            Timer1.Enabled = False
            LblStatus.Visible = False
            ProgressBar1.Visible = False
            Button6.Enabled = True

            Utility.ShowInfo("File berhasil dibuat.")
        End If
    End Sub

    ''' <summary>
    ''' Shows the exception stored by the worker after resetting the same controls as doProcessDone.
    ''' </summary>
    Private Sub doProcessError()
        If Me.InvokeRequired Then
            Dim d As New MyDelegate(AddressOf doProcessError)
            Me.Invoke(d)
        Else
            LblStatus.Text &= " ERROR"
            ProgressBar1.Value = ProgressBar1.Maximum
            Timer1.Enabled = False
            LblStatus.Visible = False
            ProgressBar1.Visible = False
            Button6.Enabled = True

            Utility.ShowError(ExThread)
        End If
    End Sub
#End Region
End Class
End Namespace
