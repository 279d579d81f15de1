' Exports one saved tax return (SPT) from the local database as an encrypted, gzip-compressed file
' of semicolon-delimited records. The form lists the saved returns. Entering a grid row loads that
' row's totals and sets the flags that the button handler checks before export. Export asks for a
' folder, sizes the progress bar and hands the folder and header to a worker thread. The worker
' appends records to a temp file in a fixed order, encrypts it, compresses it into the chosen
' folder and marks the header as exported. The worker reports through the shared fields
' StatusThread, CurrPbValue and ExThread, and through events whose handlers marshal back to the UI
' thread with Invoke.
#Region "Imports"

Imports DataTemplate.HeaderSpt
Imports DataTemplate.SSP
Imports DataTemplate.Pbk
Imports DataTemplate.ProfileWajibPajak
Imports DataTemplate.PPh42.IndukSpt
Imports DataTemplate.PPh42.BuktiPotongA
Imports DataTemplate.PPh42.BuktiPotongB

Imports DataAccess
Imports DataAccess.PPh42
Imports DataAccess.HeaderSpt
Imports DataAccess.SuratSetoranPajak
Imports DataAccess.Pemindahbukuan
Imports DataAccess.ProfileWajibPajak
Imports DataAccess.PPh42.IndukSpt
Imports DataAccess.PPh42.BuktiPotong
Imports DataAccess.PPh42.LampiranSpt

Imports System.Reflection
Imports System.Reflection.Assembly
Imports System.Threading

Imports System.Security.Cryptography
Imports System.Text
Imports System.IO.Compression

#End Region

Public Class LaporSpt

#Region "Member Variable"
    ''' <summary>
    ''' Worker thread started by CreateFileCsv; a new one is created for each export.
    ''' </summary>
    Private ThreadCsv As Thread
    Private StatusThread As String  'yang dibaca oleh timer utk di update di form
    Private CurrPbValue As Integer  'yang dibaca oleh timer utk di update di form
    ''' <summary>
    ''' Reset to False at the start of every load and on any load error, so Button1 refuses export
    ''' until a load has actually found a saved induk for the selected row.
    ''' </summary>
    Private IndukExist As Boolean   'untuk cek induk sudah diisi atau belum
    Private TanggalIndukBelum As Boolean  'untuk cek tgl induk diisi atau blum (soalnya jika induk diisi, tgl nya hrs diisi)
    Private IsSptKb As Boolean  'untuk cek apakah SPT ini Kurang Bayar
    ''' <summary>
    ''' Id of the return in the last entered grid row. The CellEnter handler sets it, and the load,
    ''' validation and export steps all read it.
    ''' </summary>
    Private IdSptSelected As String
    ''' <summary>
    ''' Exception caught by the worker, kept here so that doProcessError, running on the UI thread,
    ''' can show it after OnProcessError is raised.
    ''' </summary>
    Private ExThread As Exception

#End Region

#Region "Form EventHandler"

    ''' <summary>
    ''' Fills the history grid with every saved header, adding a 1-based row number and a readable
    ''' SPT type. An unrecognised type aborts the whole load and shows the error, and Button1 is
    ''' enabled only after binding succeeds.
    ''' </summary>
    Private Sub LaporSpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DbHdrSpt As New HeaderSpt(ACCESS_FILE_PATH)
        Dim HeaderDt As New DataTable
        Try

            DbHdrSpt.Open()

            'Load data riwayat SPT 
            HeaderDt = DbHdrSpt.GetListOfHeaderSpt

            ' Both added columns are plain columns filled in the loop below; "no" holds i + 1, so
            ' the first row shows 1.
            HeaderDt.Columns.Add("no")
            HeaderDt.Columns.Add("jnsSptString")

            For i = 0 To HeaderDt.Rows.Count - 1
                HeaderDt.Rows(i)("no") = i + 1
                ' Only PPh42 maps to a label and any other value throws, so a new return type
                ' needs a case here as well as in the load and export branches.
                Select Case HeaderDt.Rows(i)("jnsspt")
                    Case JenisSPT.PPh42
                        HeaderDt.Rows(i)("jnsSptString") = "Pasal 4 Ayat (2)"

                    Case Else
                        Throw New Exception("Jenis SPT Tidak Dikenali !")

                End Select
            Next

            ' Removed before binding so the grid does not show it; the idSpt column stays because
            ' CellEnter reads it.
            HeaderDt.Columns.Remove("IdFormulir")

            DataGridView1.DataSource = HeaderDt
            Button1.Enabled = True

        Catch ex As Exception
            ShowError(ex)
        Finally
            HeaderDt.Dispose()
            DbHdrSpt.Close()
            DbHdrSpt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the selected return's underpayment into TextBox1 and its payments into TextBox2, and
    ''' sets IndukExist, IsSptKb and TanggalIndukBelum for the Button1 checks. Payments are the sum
    ''' of SSP, Pbk and the PPh on the bukti potong of the formulir listed below. Any failure clears
    ''' IndukExist and zeroes both boxes, so export stays blocked for that row.
    ''' </summary>
    Private Sub AmbilDataKbLbN()
        Dim DbIndukSpt As IndukSpt
        Dim DbHdrSpt As New HeaderSpt(ACCESS_FILE_PATH)
        Dim DbBuktiPotong As New BuktiPotong(ACCESS_FILE_PATH)
        Dim DbSspDt As New SuratSetoranPajak(ACCESS_FILE_PATH)
        Dim DbPbkDt As New Pemindahbukuan(ACCESS_FILE_PATH)

        Try
            ' Both flags start cleared on every call, so a row without an induk cannot inherit
            ' them from the previously entered row.
            IndukExist = False
            TanggalIndukBelum = False

            DbBuktiPotong.Open()
            DbHdrSpt.Open()
            DbSspDt.Open()
            DbPbkDt.Open()

            ' The header is read first because its JnsSpt chooses the branch below; an unknown
            ' type throws into the outer Catch.
            Dim HDR As DataTemplate.HeaderSpt = DbHdrSpt.GetHeaderSpt(IdSptSelected)
            Dim SumSsp As Double = DbSspDt.GetSumSsp(IdSptSelected)
            Dim SumPbk As Double = DbPbkDt.GetSumPbk(IdSptSelected)
            ' Formulir ids of the bukti potong whose PPh counts toward payments; the integers are
            ' stored as text in this String array.
            Dim _idFormulir(3) As String
            Dim _sumBpPPh As Double, _SumBpBruto As Double
            _idFormulir(0) = 12
            _idFormulir(1) = 14
            _idFormulir(2) = 15
            _idFormulir(3) = 16
            ' GetSumBpA receives both sum variables together with the return id and the formulir
            ' list; the PPh sum it leaves in _sumBpPPh is added to the payments below.
            DbBuktiPotong.GetSumBpA(_SumBpBruto, _sumBpPPh, IdSptSelected, _idFormulir)

            Select Case HDR.JnsSpt
                Case JenisSPT.PPh42
                    DbIndukSpt = New IndukSpt(ACCESS_FILE_PATH)

                    Try
                        DbIndukSpt.Open()

                        ' With no saved induk nothing below runs and IndukExist stays False;
                        ' Button1 tests that flag first, so the other flags do not matter for such
                        ' a row.
                        If DbIndukSpt.IsIndukExist(IdSptSelected) Then
                            Dim IndukSpt As DataTemplate.PPh42.IndukSpt
                            IndukExist = True
                            IndukSpt = DbIndukSpt.GetInduk(IdSptSelected)

                            Console.WriteLine("2")
                            ' A positive A71 is an underpayment that the payments must cover. Zero
                            ' or negative shows 0 and clears IsSptKb, so Button1 skips the payment
                            ' comparison.
                            If IndukSpt.A71 > 0 Then 'kurang bayar
                                TextBox1.Text = FormatRupiah(IndukSpt.A71)
                                IsSptKb = True
                                Console.WriteLine("3")
                            Else
                                TextBox1.Text = 0
                                IsSptKb = False
                            End If

                            ' Example: SSP 600000 plus Pbk 100000 plus bukti potong PPh 300000
                            ' shows 1000000, which Button1 compares with the underpayment.
                            TextBox2.Text = FormatRupiah((SumSsp + SumPbk + _sumBpPPh).ToString)

                            ' The signing date is stored with slashes; an unfilled value such as
                            ' "//" becomes empty once they are removed and marks the date as
                            ' missing.
                            If IndukSpt.A91.Replace("/", "") = "" Then
                                TanggalIndukBelum = True
                                Console.WriteLine("4")
                            End If

                        End If

                    Finally
                        ' The induk accessor is created only in this branch, so it is closed in
                        ' its own Finally rather than in the outer one.
                        DbIndukSpt.Close()
                        DbIndukSpt.Dispose()
                    End Try


                Case Else
                    Throw New Exception("Jenis SPT Tidak Dikenali !")

            End Select
        Catch ex As Exception
            ' Reset so that a failed load can never leave export allowed for this row.
            IndukExist = False
            TextBox1.Text = 0
            TextBox2.Text = 0
            ShowError(ex)
        Finally
            DbBuktiPotong.Close()
            DbBuktiPotong.Dispose()
            DbHdrSpt.Close()
            DbHdrSpt.Dispose()
            DbSspDt.Close()
            DbSspDt.Dispose()
            DbPbkDt.Close()
            DbPbkDt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Entering any cell selects its whole row, remembers its idSpt and reloads the totals, so the
    ''' validation state always follows the row the user last entered.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        DataGridView1.Rows(e.RowIndex).Selected = True
        IdSptSelected = DataGridView1.Rows(e.RowIndex).Cells("idSpt").Value
        AmbilDataKbLbN()

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: induk saved, then underpayment not greater than payments, then
    ''' signing date filled. Export starts only when all three pass. Example: an underpayment of
    ''' 1000000 with payments of 800000 warns, while payments of 1000000 or more pass. The displayed
    ''' texts go through FormatPlainNumber before CDbl compares them.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If Not IndukExist Then
                ShowWarning("Halaman Induk Belum Tersimpan !" & vbNewLine & vbNewLine & _
                            "Mohon dicek kembali.")
            ElseIf IsSptKb And CDbl(FormatPlainNumber(TextBox1.Text)) > CDbl(FormatPlainNumber(TextBox2.Text)) Then
                ShowWarning("Jumlah Kurang Bayar tidak sama dengan Jumlah Pembayaran SSP !" & vbNewLine & vbNewLine & _
                            "Mohon dicek kembali.")
            ElseIf TanggalIndukBelum Then
                ShowWarning("Tanggal dan Penandatangan SPT pada induk belum diisi !" & vbNewLine & vbNewLine & _
                            "Mohon dicek kembali.")
            Else
                ' Errors from CreateFileCsv, including its rethrow, land in the Catch below and
                ' are shown to the user.
                CreateFileCsv()
            End If

        Catch ex As Exception
            ShowError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Prepares and launches the export on the UI thread. It asks for the output folder, computes
    ''' the progress bar maximum from the record counts, packs the folder and header into an
    ''' ObjParam and starts the worker. Cancelling the dialog does nothing. On failure the button
    ''' and timer are restored and the exception is rethrown to the caller.
    ''' </summary>
    Private Sub CreateFileCsv()
        Dim fbd As New FolderBrowserDialog
        Dim DbHeaderSpt As New HeaderSpt(ACCESS_FILE_PATH)
        Dim DbSsp As New SuratSetoranPajak(ACCESS_FILE_PATH)

        Try
            Dim HDR As DataTemplate.HeaderSpt
            DbHeaderSpt.Open()
            DbSsp.Open()

            HDR = DbHeaderSpt.GetHeaderSpt(IdSptSelected)

            'Show dialog folder penyimpanan CSV
            fbd.RootFolder = Environment.SpecialFolder.Desktop
            ' Starting selection in the dialog; it is also the one path that the separator check
            ' below treats as already ending in a backslash.
            fbd.SelectedPath = "C:\"
            fbd.Description = "Pilih direktori penyimpanan CSV"

            If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The maximum is 2, plus 4 for the fixed sections, plus the bukti potong count,
                ' plus the SSP count. For example, 5 bukti potong and 2 SSP give 13. The writers'
                ' own increments need not match this total, and doUpdateStatus clamps any value
                ' above it.
                Dim NbRowProgress As Integer
                Dim DbBp As BuktiPotong
                Dim ObjParam As New ObjParam

                ' Disabled before the thread starts so a second export cannot begin while one
                ' runs; doProcessDone and doProcessError re-enable the button and stop the timer.
                Button1.Enabled = False
                Timer1.Enabled = True

                'Hitung jumlah row
                NbRowProgress = 2

                Select Case HDR.JnsSpt
                    Case JenisSPT.PPh42
                        NbRowProgress += 4 'induk, deposito, header bp,dan header ssp
                        DbBp = New BuktiPotong(ACCESS_FILE_PATH)
                        Try
                            DbBp.Open()
                            ' Adds the bukti potong count reported by GetCountBp;
                            ' CreateRowsLampiranPph42 advances the counter once per bukti potong
                            ' row it reads.
                            NbRowProgress += DbBp.GetCountBp(IdSptSelected, False)
                        Finally
                            DbBp.Close()
                            DbBp.Dispose()
                        End Try

                    Case Else
                        Throw New Exception("Jenis SPT Tidak Dikenali !")

                End Select

                ' SSP rows are counted here although CreateRowsSspPPh42 does not advance
                ' CurrPbValue; doProcessDone fills the bar at the end in any case.
                NbRowProgress += DbSsp.GetCountSsp(IdSptSelected)

                'Set nilai maks progress bar
                ProgressBar1.Maximum = NbRowProgress
                ProgressBar1.Value = 0
                CurrPbValue = 0

                ObjParam.CsvFolderPath = fbd.SelectedPath
                ' Adds the separator that the chosen path lacks, so the file name can be appended
                ' directly; for example "D:\Lapor" becomes "D:\Lapor\". "C:\" already ends with
                ' one.
                If Not fbd.SelectedPath.ToUpper = "C:\" Then
                    ObjParam.CsvFolderPath &= "\"
                End If
                ObjParam.HeaderSpt = HDR

                ' Thread.Start passes a single object, so the folder and header travel together in
                ' ObjParam.
                ThreadCsv = New Thread(AddressOf ThreadCreateFileCsv)
                ThreadCsv.Name = "GenerateCsv"
                ThreadCsv.Start(ObjParam)

            End If

        Catch
            ' Restores the controls changed above before rethrowing, so a failure before or during
            ' thread start leaves the form usable.
            Button1.Enabled = True
            Timer1.Enabled = False
            Throw
        Finally
            DbHeaderSpt.Close()
            DbHeaderSpt.Dispose()
            DbSsp.Close()
            DbSsp.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Worker body; it runs off the UI thread and reaches the controls only through the events. It
    ''' appends all records to a temp file, encrypts that into a temp .csv, gzips the result into
    ''' the chosen folder under the same name and marks the header as exported. Success raises
    ''' OnProcessDone. Any exception is stored in ExThread and raises OnProcessError. The temp files
    ''' are deleted in both cases.
    ''' </summary>
    Private Sub ThreadCreateFileCsv(ByVal Param As ObjParam)
        ' A random string plus the return id gives each run its own temp file in the user's temp
        ' folder.
        Dim FileBaru As String = IO.Path.GetTempPath & GenerateRandomString() & Param.HeaderSpt.Id & ".tmp" 'file untuk temporary
        Dim FileCsv As String 'yang nantinya akan di lapor
        Dim FileTerenkripsi As String
        Dim DbHdrSpt As New HeaderSpt(ACCESS_FILE_PATH)
        Dim DbProfil As New ProfileWajibPajak(ACCESS_FILE_PATH)
        Dim prf As DataTemplate.ProfileWajibPajak
        Dim Peng As EncryptDecryptFiles
        ' Value passed as the key argument of EncryptFile below.
        Dim TempHolder As String = "<ENCRYPTION_KEY>"

        Try
            DbHdrSpt.Open()
            DbProfil.Open()

            prf = DbProfil.GetProfile()

            StatusThread = "Menyiapkan temporary file"
            ' Opening and closing a writer with append off creates or empties the temp file, so
            ' the appending writers below always start from an empty file.
            Dim sw As New IO.StreamWriter(FileBaru, False, System.Text.Encoding.UTF8)
            sw.Close()

            ' Only PPh42 is handled; any other type throws before encryption, so no output file is
            ' produced.
            Select Case Param.HeaderSpt.JnsSpt
                Case JenisSPT.PPh42
                    Dim DataInduk As DataTemplate.PPh42.IndukSpt
                    Dim DbIndukSpt As New IndukSpt(ACCESS_FILE_PATH)
                    Try
                        DbIndukSpt.Open()

                        DataInduk = DbIndukSpt.GetInduk(Param.HeaderSpt.Id)

                    Finally
                        DbIndukSpt.Close()
                        DbIndukSpt.Dispose()
                    End Try

                    ' TEMPLATE NAMA FILE: npwp,masaPajak,masaPajak,tahunPajak,pembetulan-ke
                    FileCsv = New String() {prf.Npwp.PadRight(15, "0"), _
                                         Param.HeaderSpt.MasaPjk.ToString.PadLeft(2, "0"), _
                                         Param.HeaderSpt.MasaPjk.ToString.PadLeft(2, "0"), _
                                         Param.HeaderSpt.ThnPjk.ToString.PadLeft(4, "0"), _
                                         Param.HeaderSpt.RevNo.ToString.PadLeft(2, "0"), _
                                         "F1132041218"}.Aggregate(Function(str1, str2) str1 & str2)


                    ' The output name assigned just above joins several parts: the NPWP
                    ' right-padded with zeros to 15 characters, the tax month twice as two digits,
                    ' the year as four digits, the revision as two digits and a fixed form code.
                    ' For example, month 3 and revision 1 contribute "0303" and "01".
                    StatusThread = "Generate data SPT"

                    ' Records are appended in this order: profile, induk, deposito attachment,
                    ' bukti potong attachments, SSP, then Pbk. Each writer opens and closes the
                    ' temp file itself, so the calls must stay sequential.
                    CreateRowsProfilPph42(FileBaru, prf, Param.HeaderSpt, DataInduk)
                    CreateRowsIndukPph42(FileBaru, Param.HeaderSpt, DataInduk)
                    CreateRowLampiranDeposito(FileBaru, Param.HeaderSpt, prf, DataInduk)
                    CreateRowsLampiranPph42(FileBaru, Param.HeaderSpt, prf)

                    StatusThread = "Generate data SSP"
                    CreateRowsSspPPh42(FileBaru, Param.HeaderSpt)

                    StatusThread = "Generate data Pbk"
                    CreateRowsPbkPPh42(FileBaru, Param.HeaderSpt)

                Case Else
                    Throw New Exception("Jenis SPT Tidak Dikenali !")

            End Select

            StatusThread = "Melakukan enkripsi"

            'lakukan enkripsi
            Dim tmpPathStr As String = Param.CsvFolderPath
            ' The encrypted copy goes to the temp folder under the final name; only the compressed
            ' result is written to the chosen folder.
            FileTerenkripsi = IO.Path.GetTempPath & FileCsv & ".csv"
            Peng = New EncryptDecryptFiles
            ' Encryption reads the finished temp file, so it must follow all the record writers.
            Peng.EncryptFile(FileBaru, FileTerenkripsi, TempHolder)

            StatusThread = "Melakukan kompresi"

            ' Gzips the encrypted bytes into the chosen folder; the output keeps the .csv
            ' extension though its content is compressed ciphertext. The nested Using blocks close
            ' the GZipStream first, which flushes its final block before fGz is closed.
            Using fOrig As IO.FileStream = New IO.FileStream(FileTerenkripsi, IO.FileMode.Open)
                Using fGz As IO.FileStream = IO.File.Create(tmpPathStr & FileCsv & ".csv")

                    Using cmp As GZipStream = New GZipStream(fGz, CompressionMode.Compress)
                        fOrig.CopyTo(cmp)

                    End Using

                End Using

            End Using

            ' The header is marked as exported only after the output file is fully written; any
            ' earlier exception skips this step.
            DbHdrSpt.UpdateCreateCsv(Param.HeaderSpt.Id)

            ' Raised on the worker thread; ProcessDone and doProcessDone marshal the work onto the
            ' UI thread.
            RaiseEvent OnProcessDone(Me, New EventArgs)

        Catch ex As Exception
            ' Stored before the event is raised, because doProcessError reads it.
            ExThread = ex
            RaiseEvent OnProcessError(Me, New EventArgs)

        Finally
            DbProfil.Close()
            DbProfil.Dispose()
            DbHdrSpt.Close()
            DbHdrSpt.Dispose()
            Try
                ' Temp files are cleaned up on both paths. If the failure came before the
                ' encrypted path was assigned, that path is Nothing and File.Exists returns False.
                ' Delete errors are swallowed so they cannot replace the outcome already reported.
                If IO.File.Exists(FileBaru) Then IO.File.Delete(FileBaru)
                If IO.File.Exists(FileTerenkripsi) Then IO.File.Delete(FileTerenkripsi)
            Catch
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Ticks only while an export runs, from CreateFileCsv until doProcessDone or doProcessError,
    ''' and pushes the worker's status text and counter to the controls.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        RaiseEvent OnUpdateStatus(Me, New EventArgs)
    End Sub

#End Region

#Region "Update controls"

    ''' <summary>
    ''' Parameterless signature used by the do* methods to re-invoke themselves on the UI thread.
    ''' </summary>
    Public Delegate Sub MyDelegate()

    ''' <summary>
    ''' Raised by the timer and by the section writers on the worker thread; UpdateStatus in this
    ''' class handles it.
    ''' </summary>
    Public Event OnUpdateStatus As EventHandler

    ''' <summary>
    ''' Raised once by the worker after the output file is written and the header is marked.
    ''' </summary>
    Public Event OnProcessDone As EventHandler

    ''' <summary>
    ''' Raised once by the worker when export fails, after ExThread has been set.
    ''' </summary>
    Public Event OnProcessError As EventHandler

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
    ''' May be called from either thread. Off the UI thread it re-calls itself through Invoke, which
    ''' blocks the worker until the controls are updated. Counter values above the bar's Maximum are
    ''' clamped, because assigning a Value beyond Maximum throws.
    ''' </summary>
    Private Sub doUpdateStatus()

        If Me.InvokeRequired Then
            Dim MyDel As New MyDelegate(AddressOf doUpdateStatus)
            Me.Invoke(MyDel)
        Else

            LblStatus.Text = StatusThread
            Console.WriteLine("jalan")
            If CurrPbValue > ProgressBar1.Maximum Then
                ProgressBar1.Value = ProgressBar1.Maximum
            Else
                ProgressBar1.Value = CurrPbValue
            End If

        End If
    End Sub

    ''' <summary>
    ''' Uses the same Invoke pattern. It fills the bar, re-enables the button and stops the timer so
    ''' the form is ready for another export.
    ''' </summary>
    Private Sub doProcessDone()

        If Me.InvokeRequired Then
            Dim MyDel As New MyDelegate(AddressOf doProcessDone)
            Me.Invoke(MyDel)

        Else
            LblStatus.Text = "SELESAI"
            ProgressBar1.Value = ProgressBar1.Maximum
            Button1.Enabled = True
            Timer1.Enabled = False
            ShowInfo("File CSV berhasil dibuat.")
            Console.WriteLine("7")

        End If
    End Sub

    ''' <summary>
    ''' Failure counterpart of doProcessDone; it restores the same controls and shows the exception
    ''' the worker stored in ExThread.
    ''' </summary>
    Private Sub doProcessError()

        If Me.InvokeRequired Then
            Dim MyDel As New MyDelegate(AddressOf doProcessError)
            Me.Invoke(MyDel)

        Else
            LblStatus.Text = " ERROR"
            ProgressBar1.Value = ProgressBar1.Maximum
            Button1.Enabled = True
            Timer1.Enabled = False
            ShowError(ExThread)

        End If
    End Sub

#End Region

#Region "Create CSV Content"

    ''' <summary>
    ''' Writes the first record: a fixed prefix, the executing assembly's version and the release
    ''' date, then the taxpayer profile fields in the order listed. The hdr and idk parameters are
    ''' not read here.
    ''' </summary>
    Private Sub CreateRowsProfilPph42(ByVal tmpFile As String, ByVal prf As DataTemplate.ProfileWajibPajak, ByVal hdr As DataTemplate.HeaderSpt, ByVal idk As DataTemplate.PPh42.IndukSpt)
        Dim sw As New IO.StreamWriter(tmpFile, True)
        Dim strCsv As String

        Try
            StatusThread = "Generate data Profil"
            ' Each section writer bumps the counter once and raises OnUpdateStatus, so the label
            ' changes at once rather than on the next timer tick.
            CurrPbValue += 1
            RaiseEvent OnUpdateStatus(Me, New EventArgs)

            'Information JenisSpt;KodeFormulir;VersiAplikasi;RilisDate;
            strCsv = "113;00;" & Assembly.GetExecutingAssembly.GetName.Version.ToString & ";" & RILIS_DATE & ";"
            'Informasi Wajib Pajak
            strCsv &= prf.Npwp & ";"   '1. NPWP 
            strCsv &= prf.Nama & ";"    '2. Nama
            strCsv &= prf.Alamat & ";"    '3. Alamat
            strCsv &= prf.Kota & ";"    '4. Kota
            strCsv &= prf.KodePos & ";"    '5. Kode Pos
            strCsv &= prf.Telp & ";"   '6. No Telp
            strCsv &= prf.Fax & ";"    '7. No Fax
            strCsv &= prf.Email & ";"    '8. E-Mail
            strCsv &= prf.NpwpSpt & ";"   '9. NPWP Pelapor
            strCsv &= prf.NamaSpt & ";"    '10.Nama Pelapor
            strCsv &= prf.NpwpKuasa & ";"   '11. NPWP Kuasa
            strCsv &= prf.NamaKuasa & ";"   '12. Nama Kuasa
            strCsv &= prf.JabatanBp & ";"    '13.Jabatan Pemotong
            strCsv &= prf.NamaBp & ";"    '14.Nama Pemotong
            strCsv &= prf.NamaKpp & ";"    '15. Kantor Pelayanan Pajak 

            sw.WriteLine(strCsv)

        Finally
            sw.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the induk record. It holds a fixed prefix, a status code, A71, the taxpayer identity,
    ''' the period and revision, and then the induk values from idk.Data in the field order the
    ''' receiving format expects.
    ''' </summary>
    Private Sub CreateRowsIndukPph42(ByVal tmpFile As String, ByVal hdr As DataTemplate.HeaderSpt, ByVal idk As DataTemplate.PPh42.IndukSpt)
        Dim sw As New IO.StreamWriter(tmpFile, True)
        Dim strCsv As String
        Dim i As Integer = 0

        Try
            StatusThread = "Generate data Induk PPh Pasal 4 Ayat (2)"
            CurrPbValue += 1
            RaiseEvent OnUpdateStatus(Me, New EventArgs)

            'Information JenisSpt;KodeFormulir;
            strCsv = "113;01;F113204;"

            'Jenis Pembetulan
            If idk.A71 > 0 Then 'kurang bayar
                ' The status code comes from the sign of A71: positive gives 1 (underpaid), zero
                ' gives 0 (nil), negative gives 2 (overpaid). For example, A71 = -250000 writes 2.
                strCsv &= "1;"
            ElseIf idk.A71 = 0 Then 'nihil
                strCsv &= "0;"
            Else 'lebih bayar
                strCsv &= "2;"
            End If

            ' A71 is written unchanged after the code, so a negative value keeps its sign.
            strCsv &= CStr(idk.A71) & ";"

            'Informasi Wajib Pajak
            strCsv &= idk.Npwp & ";"   '1. NPWP 
            strCsv &= idk.Nama & ";"    '2. Nama
            strCsv &= idk.Alamat & ";"    '3. Alamat
            strCsv &= CStr(hdr.MasaPjk) & ";"   '4. MasaPajak
            strCsv &= CStr(hdr.ThnPjk) & ";"   '5. TahunPajak 
            strCsv &= CStr(hdr.RevNo) & ";"   '6. Pembetulan ke- (Pbk) diisi 0 jika pelaporan ke 0, 1 jika pelaporan ke 2, dst.

            'DPP PPh Terutang
            '{15, 16, 17, 18, 18a, 19, 19a, 19b, 19c, 19d, 19e, 19f, 19g, 19h, 19i, 19j, 20, 21, 22, 23, 24, 25, 26, 27, 28, 29a, 29b, 29c, 29d, 29e, 30, 31, 32a, 32b(1), 32b(2), 33, 38, 38a, 38b, 39, 40, 40a, 40b, 40c, 50, 50a, 51, 52, 
            '53, 53a, 54, 54a, 54b, 54c, 54d, 54e, 54f, 
            '54g, 54h, 54i, 54j, 54k, 54l, 54m}
            For i = 1 To 54
                ' Data(1) to Data(54) are written in index order, followed by three fixed zero
                ' fields.
                strCsv &= idk.Data(i) & ";"
            Next
            'BpPoin931
            strCsv &= "0;0;0;"

            '{55, 56, 57, 58, 
            '59, 59(1), 59(2), 59(3), 
            '59a, 59a(1), 59a(2), 59a(3),
            '60, 60(1), 60(2), 60(3),
            '61, 61(1), 61(2), 61(3), 
            '61a, 61a(1), 61a(2), 61a(3),
            'PPhTerutangSbl
            '62, 63, BrutoSbl 64, 65, 66, 67, 
            '68, 68(1), 68(2), 68(3), 68(4), 
            '68a, 68a1, 68a1(1), 68a1(2), 68a1(3),
            '68a2, 68a2(1), 68a2(2), 68a2(3), 
            '69, 70, 71 }
            For i = 55 To 69
                ' Data(55) to Data(69) are written in index order. The next two writes put
                ' Data(71) before Data(70), so field order and index order differ there.
                strCsv &= idk.Data(i) & ";"
            Next

            'PphY/N/ buat lapor nantinya
            strCsv &= idk.Data(71) & ";"
            'PphDiPungut buat lapor nantinya
            strCsv &= idk.Data(70) & ";"


            'BJBP 72
            strCsv &= CInt(idk.A72) & ";"
            'JmlPphDipotongDilunasi 
            strCsv &= idk.A73 & ";"
            'PPhDibayar 
            strCsv &= CInt(idk.A74) & ";"
            'PPhKurangBayar
            strCsv &= idk.A75 & ";"
            'KelebihanBayar               
            strCsv &= idk.A76 & ";"
            'Jml PPh dikompensasikan 77
            strCsv &= CInt(idk.A77) & ";"
            'KepemilikanRekening
            If idk.A87 > 0 Then 'ya
                ' Account ownership: any positive A87 writes 1, and zero or negative writes 2.
                ' A72, A74 and A77 above go through CInt, which rounds to whole numbers with
                ' banker's rounding; A73, A75 and A76 are written as stored.
                strCsv &= "1;"
            Else
                strCsv &= "2;" 'tidak
            End If
            ' The signing date is the last field; it is the same A91 that AmbilDataKbLbN requires
            ' to be filled.
            strCsv &= idk.A91 & ";"       '109. Tanggal SPT

            sw.WriteLine(strCsv)

        Finally
            sw.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one record per bukti potong. The attachment-2 list comes first, each row shaped by
    ''' its IdFormulir, followed by the self-deposited list for formulir 12, 14 and 15. Every record
    ''' starts with a fixed prefix and then the reporting taxpayer's NPWP, name, address, month,
    ''' year and revision. The counter advances once per row of either list.
    ''' </summary>
    Private Sub CreateRowsLampiranPph42(ByVal tmpFile As String, ByVal hdr As DataTemplate.HeaderSpt, ByVal prf As DataTemplate.ProfileWajibPajak)
        Dim sw As New IO.StreamWriter(tmpFile, True)
        Dim strCsv As String
        Dim DbBp As New BuktiPotong(ACCESS_FILE_PATH)


        Try
            DbBp.Open()

            StatusThread = "Generate data Bukti Potong"
            CurrPbValue += 1
            RaiseEvent OnUpdateStatus(Me, New EventArgs)

            Dim TDiBayarDN As String, TDiBayarLN As String
            Dim PPhDiBayarDN As String, PPhDiBayarLN As String
            Dim edtNamaWpPemotong As String, edtNpwpPemotong As String
            Dim opsiJenis2 As String, opsiJenis3 As String
            Dim opsiJenis4 As String, opsiJenis5 As String
            Dim opsiJenis6 As String, edtPanasBumi As String
            Dim EdtJnsIjinLain As String, edtNoIjinLain As String
            Dim edtTglIjinLain As String, edtOpsiIjinLain As String
            Dim TDiBayarDN_SW As String, TDiBayarLN_SW As String
            Dim PPhDiBayarDN_SW As String, PPhDiBayarLN_SW As String
            Dim edtNomorBpSc As String, edtTglBpSc As String
            Dim cboUraianPph As String, cboUraianPphLainnya As String


            ' GetListOfBpLamp2 is called with empty strings for its two extra arguments.
            Dim DtSet As DataTable = DbBp.GetListOfBpLamp2(hdr.Id, "", "")
            Dim TotalBP As Integer = DtSet.Rows.Count
            Dim NbItem As Integer

            'Lampiran2 BP (4,5,6,7,8,9,10,11,16,19)
            For Each drow As DataRow In DtSet.Rows
                ' IdFormulir is matched against string cases; a row whose id matches no case
                ' writes nothing but still advances the counter.
                Select Case drow.Item("IdFormulir")
                    Case "4" 'BP induk
                        Dim BuktiPotongA As New DataTemplate.PPh42.BuktiPotongA()
                        BuktiPotongA = DbBp.GetBpA(drow.Item("IdBp"))

                        strCsv = "113;02;F113309;"  'Information JenisSpt;KodeFormulir;

                        '3. Informasi Wajib Pajak
                        strCsv &= prf.Npwp & ";"         'NPWP, 
                        strCsv &= prf.Nama & ";"      'Nama,
                        strCsv &= prf.Alamat & ";"     'Alamat,
                        strCsv &= CStr(hdr.MasaPjk) & ";"         'masa pajak
                        strCsv &= CStr(hdr.ThnPjk) & ";"     'tahun pajak
                        strCsv &= CStr(hdr.RevNo) & ";"     'pembetulan 

                        '4. Informasi Bukti Pemotongan 
                        strCsv &= BuktiPotongA.Tanggal & ";"
                        strCsv &= BuktiPotongA.Nomor & ";"
                        strCsv &= BuktiPotongA.Npwp & ";"      'NPWP,
                        strCsv &= BuktiPotongA.Nama & ";"     'Nama,
                        strCsv &= BuktiPotongA.Alamat & ";"     'Alamat


                        '5. Rincian PPh Pasal 4 (2)
                        NbItem = 0
                        ' Writes one uraian;bruto;pph triple per detail, then pads to six triples.
                        ' With two details the pad loop runs from 2 to 5 and adds four ";0;0;"
                        ' triples, each an empty uraian with zero bruto and PPh. With six or more
                        ' details nothing is padded.
                        For Each dtl As DataTemplate.PPh42.DetilBuktiPotongA In BuktiPotongA.DetilBp
                            strCsv &= dtl.Uraian & ";"
                            strCsv &= dtl.Bruto & ";"
                            strCsv &= dtl.Pph & ";"
                            NbItem += 1
                        Next
                        For i = NbItem To 5
                            strCsv &= ";0;0;"
                        Next

                        NbItem = 0
                        ' Tarif values follow the same rule: one per detail, then "0;" until there
                        ' are six.
                        For Each dtl As DataTemplate.PPh42.DetilBuktiPotongA In BuktiPotongA.DetilBp
                            strCsv &= dtl.Tarif & ";"
                            NbItem += 1
                        Next
                        For i = NbItem To 5
                            strCsv &= "0;"
                        Next

                        strCsv &= BuktiPotongA.JumlahBruto & ";" '51 jumlah bruto
                        strCsv &= BuktiPotongA.JumlahPPh & ";"  '52 jumlah pphyangdipotong
                        ' Adds one empty trailing field.
                        strCsv &= ";"
                        sw.WriteLine(strCsv)

                    Case "5"  ' SAHAM 0.5% atau REI
                        Dim BuktiPotongA As New DataTemplate.PPh42.BuktiPotongA()
                        BuktiPotongA = DbBp.GetBpA(drow.Item("IdBp"))

                        strCsv = "113;03;F113310;"  'Information JenisSpt;KodeFormulir;

                        '3. Informasi Wajib Pajak
                        strCsv &= prf.Npwp & ";"         'NPWP, 
                        strCsv &= prf.Nama & ";"      'Nama,
                        strCsv &= prf.Alamat & ";"     'Alamat,
                        strCsv &= CStr(hdr.MasaPjk) & ";"         'masa pajak
                        strCsv &= CStr(hdr.ThnPjk) & ";"     'tahun pajak
                        strCsv &= CStr(hdr.RevNo) & ";"     'pembetulan

                        '4. Informasi Bukti Pemotongan 
                        strCsv &= BuktiPotongA.Tanggal & ";"
                        strCsv &= BuktiPotongA.Nomor & ";"

                        ' Each income type from 2 to 9 fills one fixed slot of bruto;tarif;pph.
                        ' Type 9 also leads with uraian, so its empty default has four fields. A
                        ' slot with no matching detail stays empty, keeping the field count the
                        ' same whatever details exist. If a type appears twice, the last detail
                        ' wins.
                        opsiJenis2 = ""
                        opsiJenis3 = ""
                        opsiJenis4 = ""
                        opsiJenis5 = ""
                        opsiJenis6 = ""
                        TDiBayarDN = ";;;"
                        TDiBayarLN = ";;;"
                        PPhDiBayarDN = ";;;"
                        PPhDiBayarLN = ";;;"
                        TDiBayarDN_SW = ";;;"
                        TDiBayarLN_SW = ";;;"
                        PPhDiBayarDN_SW = ";;;"
                        PPhDiBayarLN_SW = ";;;;"
                        For Each dtl As DataTemplate.PPh42.DetilBuktiPotongA In BuktiPotongA.DetilBp
                            If dtl.IdJenisPenghasilan = 2 Then
                                opsiJenis2 = dtl.Opsi
                                TDiBayarDN = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"
                            ElseIf dtl.IdJenisPenghasilan = 3 Then
                                opsiJenis3 = dtl.Opsi
                                TDiBayarLN = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"
                            ElseIf dtl.IdJenisPenghasilan = 4 Then
                                opsiJenis4 = dtl.Opsi
                                PPhDiBayarDN = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"
                            ElseIf dtl.IdJenisPenghasilan = 5 Then
                                opsiJenis5 = dtl.Opsi
                                PPhDiBayarLN = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"
                            ElseIf dtl.IdJenisPenghasilan = 6 Then
                                opsiJenis6 = dtl.Opsi
                                TDiBayarDN_SW = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"
                            ElseIf dtl.IdJenisPenghasilan = 7 Then
                                TDiBayarLN_SW = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"
                            ElseIf dtl.IdJenisPenghasilan = 8 Then
                                PPhDiBayarDN_SW = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"
                            ElseIf dtl.IdJenisPenghasilan = 9 Then
                                PPhDiBayarLN_SW = dtl.Uraian & ";" & dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"
                            End If

                        Next

                        ' Option flags exist for types 2 to 6 only: "DN" writes 1;0, "LN" writes
                        ' 0;1, and anything else writes two empty fields.
                        If opsiJenis2 = "DN" Then
                            strCsv &= "1;0;"
                        ElseIf opsiJenis2 = "LN" Then
                            strCsv &= "0;1;"
                        Else
                            strCsv &= ";;"
                        End If

                        If opsiJenis3 = "DN" Then
                            strCsv &= "1;0;"
                        ElseIf opsiJenis3 = "LN" Then
                            strCsv &= "0;1;"
                        Else
                            strCsv &= ";;"
                        End If

                        If opsiJenis4 = "DN" Then
                            strCsv &= "1;0;"
                        ElseIf opsiJenis4 = "LN" Then
                            strCsv &= "0;1;"
                        Else
                            strCsv &= ";;"
                        End If
                        If opsiJenis5 = "DN" Then
                            strCsv &= "1;0;"
                        ElseIf opsiJenis5 = "LN" Then
                            strCsv &= "0;1;"
                        Else
                            strCsv &= ";;"
                        End If
                        If opsiJenis6 = "DN" Then
                            strCsv &= "1;0;"
                        ElseIf opsiJenis6 = "LN" Then
                            strCsv &= "0;1;"
                        Else
                            strCsv &= ";;"
                        End If

                        'objek pajak 60
                        strCsv &= BuktiPotongA.Npwp & ";"         'NPWP, 
                        strCsv &= BuktiPotongA.Nama & ";"      'Nama,
                        strCsv &= BuktiPotongA.Alamat & ";"     'Alamat


                        'Rincian Pajak
                        strCsv &= TDiBayarDN & TDiBayarLN & PPhDiBayarDN & PPhDiBayarLN & TDiBayarDN_SW & TDiBayarLN_SW & PPhDiBayarDN_SW & PPhDiBayarLN_SW
                        ' The eight slots above are concatenated in fixed order after the withheld
                        ' party's identity, followed by the totals.
                        strCsv &= CStr(BuktiPotongA.JumlahBruto) & ";" 'jumlah bruto
                        strCsv &= CStr(BuktiPotongA.JumlahPPh) & ";"  'jumlah pphyangdipotong
                        sw.WriteLine(strCsv)

                    Case "6" 'jasa tangan kadaluarsa
                        Dim BuktiPotongA As New DataTemplate.PPh42.BuktiPotongA()
                        BuktiPotongA = DbBp.GetBpA(drow.Item("IdBp"))

                        strCsv = "113;04;F113311;"  'Information JenisSpt;KodeFormulir;

                        '3. Informasi Wajib Pajak
                        strCsv &= prf.Npwp & ";"         'NPWP, 
                        strCsv &= prf.Nama & ";"      'Nama,
                        strCsv &= prf.Alamat & ";"     'Alamat,
                        strCsv &= CStr(hdr.MasaPjk) & ";"         'masa pajak
                        strCsv &= CStr(hdr.ThnPjk) & ";"     'tahun pajak
                        strCsv &= CStr(hdr.RevNo) & ";"     'pembetulan 

                        '4. Informasi Bukti Pemotongan 
                        strCsv &= BuktiPotongA.Tanggal & ";"
                        strCsv &= BuktiPotongA.Nomor & ";"
                        strCsv &= BuktiPotongA.Npwp & ";"      'NPWP,
                        strCsv &= BuktiPotongA.Nama & ";"     'Nama,
                        strCsv &= BuktiPotongA.Alamat & ";"     'Alamat

                        'Rincian Pajak
                        TDiBayarDN = ";;;"
                        TDiBayarLN = ";;;"
                        For Each dtl As DataTemplate.PPh42.DetilBuktiPotongA In BuktiPotongA.DetilBp
                            Select Case dtl.IdJenisPenghasilan
                                Case "10"
                                    TDiBayarDN = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"

                                Case "11"
                                    TDiBayarLN = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"

                            End Select
                        Next
                        strCsv &= TDiBayarDN & TDiBayarLN
                        strCsv &= CStr(BuktiPotongA.JumlahBruto) & ";" 'jumlah bruto
                        strCsv &= CStr(BuktiPotongA.JumlahPPh) & ";"  'jumlah pphyangdipotong
                        strCsv &= ";"
                        sw.WriteLine(strCsv)

                    Case "7", "10", "11", "16", "19" ' Sewa Tanah Bangunan; Bunga Simpanan; Dividen; Bunga Di luar Simpanan Pensiun; Persewaan dan Jasa Karaoke;
                        Dim BuktiPotongA As New DataTemplate.PPh42.BuktiPotongA()
                        BuktiPotongA = DbBp.GetBpA(drow.Item("IdBp"))

                        ' The prefix depends on IdFormulir. These five formulir share one layout,
                        ' except that only formulir 7 has the location field and formulir 16 has
                        ' no rate field.
                        strCsv = ""
                        If BuktiPotongA.IdFormulir = "7" Then
                            strCsv &= "113;05;F113312;"  'Information JenisSpt;KodeFormulir;
                        ElseIf BuktiPotongA.IdFormulir = "10" Then
                            strCsv &= "113;15;F113319;"  'Information JenisSpt;KodeFormulir;
                        ElseIf BuktiPotongA.IdFormulir = "11" Then
                            strCsv &= "113;17;F113321;"  'Information JenisSpt;KodeFormulir;
                        ElseIf BuktiPotongA.IdFormulir = "16" Then
                            strCsv &= "113;21;FPp23;"  'Information JenisSpt;KodeFormulir;   UPDATE PP 23
                        ElseIf BuktiPotongA.IdFormulir = "19" Then
                            strCsv &= "113;22;FCOVID19;"  'Information JenisSpt;KodeFormulir;   UPDATE PP 23 Baru
                        End If

                        '3. Informasi Wajib Pajak
                        strCsv &= prf.Npwp & ";"  'NPWP, 
                        strCsv &= prf.Nama & ";"      'Nama,
                        strCsv &= prf.Alamat & ";"     'Alamat,
                        strCsv &= CStr(hdr.MasaPjk) & ";"         'masa pajak
                        strCsv &= CStr(hdr.ThnPjk) & ";"     'tahun pajak
                        strCsv &= CStr(hdr.RevNo) & ";" 'pembetulan 

                        '4. Informasi Bukti Pemotongan 
                        strCsv &= BuktiPotongA.Tanggal & ";"
                        strCsv &= BuktiPotongA.Nomor & ";"
                        strCsv &= BuktiPotongA.Npwp & ";"      'NPWP,
                        strCsv &= BuktiPotongA.Nama & ";"     'Nama,
                        strCsv &= BuktiPotongA.Alamat & ";"     'Alamat
                        If BuktiPotongA.IdFormulir = "7" Then
                            ' Nop and Lokasi are joined with a hyphen into one field.
                            strCsv &= BuktiPotongA.Nop & "-" & BuktiPotongA.Lokasi & ";"   'lokasi
                        End If

                        strCsv &= CStr(BuktiPotongA.JumlahBruto) & ";" 'jumlah bruto 26
                        If BuktiPotongA.IdFormulir = "7" Or BuktiPotongA.IdFormulir = "10" Or BuktiPotongA.IdFormulir = "11" Or BuktiPotongA.IdFormulir = "19" Then
                            If BuktiPotongA.JumlahBruto > 0 Then
                                ' The rate is PPh / bruto × 100, so PPh 1000 on bruto 10000 writes
                                ' 10; a non-positive bruto writes 0 instead of dividing. The
                                ' Double is converted with CStr, so a non-round rate keeps its
                                ' decimals in the current culture's format.
                                strCsv &= CStr(BuktiPotongA.JumlahPPh / BuktiPotongA.JumlahBruto * 100) & ";"  'tarif pajak
                            Else
                                strCsv &= "0;"  'tarif pajak
                            End If
                        End If
                        strCsv &= CStr(BuktiPotongA.JumlahPPh) & ";"  'jumlah pphyangdipotong
                        sw.WriteLine(strCsv)

                    Case "8"
                        Dim BuktiPotongA As New DataTemplate.PPh42.BuktiPotongA()
                        BuktiPotongA = DbBp.GetBpA(drow.Item("IdBp"))

                        strCsv = "113;06;F113316;"  'Information JenisSpt;KodeFormulir; 

                        '3. Informasi Wajib Pajak
                        strCsv &= prf.Npwp & ";"         'NPWP, 
                        strCsv &= prf.Nama & ";"      'Nama,
                        strCsv &= prf.Alamat & ";"     'Alamat,
                        strCsv &= CStr(hdr.MasaPjk) & ";"         'masa pajak
                        strCsv &= CStr(hdr.ThnPjk) & ";"     'tahun pajak
                        strCsv &= CStr(hdr.RevNo) & ";" 'pembetulan 

                        '4. Informasi Bukti Pemotongan 
                        strCsv &= BuktiPotongA.Tanggal & ";"
                        strCsv &= BuktiPotongA.Nomor & ";"
                        strCsv &= BuktiPotongA.Npwp & ";"      'NPWP,
                        strCsv &= BuktiPotongA.Nama & ";"     'Nama,
                        strCsv &= BuktiPotongA.Alamat & ";"     'Alamat

                        'Rincian Pajak
                        TDiBayarDN = ";;;"
                        TDiBayarLN = ";;;"
                        PPhDiBayarDN = ";;;"
                        PPhDiBayarDN_SW = ";;;;"
                        PPhDiBayarLN_SW = ";;;;"
                        For Each dtl As DataTemplate.PPh42.DetilBuktiPotongA In BuktiPotongA.DetilBp
                            Select Case dtl.IdJenisPenghasilan
                                Case "13"
                                    TDiBayarDN = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"

                                Case "14"
                                    TDiBayarLN = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"

                                Case "15"
                                    PPhDiBayarDN = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"

                                Case "16"
                                    PPhDiBayarDN_SW = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"
                                    ' An Opsi of "Pengawasan" writes 2, "Perencanaan" writes 1,
                                    ' and anything else writes 0.
                                    If dtl.Opsi = "Pengawasan" Then
                                        PPhDiBayarDN_SW &= "2;"
                                    ElseIf dtl.Opsi = "Perencanaan" Then
                                        PPhDiBayarDN_SW &= "1;"
                                    Else
                                        PPhDiBayarDN_SW &= "0;"
                                    End If

                                Case "17"
                                    PPhDiBayarLN_SW = dtl.Bruto & ";" & dtl.Tarif & ";" & dtl.Pph & ";"
                                    If dtl.Opsi = "Pengawasan" Then
                                        PPhDiBayarLN_SW &= "2;"
                                    ElseIf dtl.Opsi = "Perencanaan" Then
                                        PPhDiBayarLN_SW &= "1;"
                                    Else
                                        PPhDiBayarLN_SW &= "0;"
                                    End If

                            End Select

                        Next

                        strCsv &= TDiBayarDN & TDiBayarLN & PPhDiBayarDN & PPhDiBayarDN_SW & PPhDiBayarLN_SW
                        strCsv &= CStr(BuktiPotongA.JumlahBruto) & ";" 'jumlah bruto
                        strCsv &= CStr(BuktiPotongA.JumlahPPh) & ";"  'jumlah pphyangdipotong
                        strCsv &= ";"
                        sw.WriteLine(strCsv)

                    Case "9"  'bunga obligasi
                        ' Formulir 9 is read with GetBpB into a BuktiPotongB. It writes date, bond
                        ' and price fields before the totals.
                        Dim BuktiPotongB As New DataTemplate.PPh42.BuktiPotongB()
                        BuktiPotongB = DbBp.GetBpB(drow.Item("IdBp"))

                        strCsv = "113;07;F113317;"  'Information JenisSpt;KodeFormulir;

                        '3. Informasi Wajib Pajak
                        strCsv &= prf.Npwp & ";"         'NPWP, 
                        strCsv &= prf.Nama & ";"      'Nama,
                        strCsv &= prf.Alamat & ";"     'Alamat,
                        strCsv &= CStr(hdr.MasaPjk) & ";"         'masa pajak
                        strCsv &= CStr(hdr.ThnPjk) & ";"     'tahun pajak
                        strCsv &= CStr(hdr.RevNo) & ";"   'pembetulan 

                        '4. Informasi Bukti Pemotongan 
                        strCsv &= BuktiPotongB.Tanggal & ";"
                        strCsv &= BuktiPotongB.TanggalJatuhTempo & ";"
                        strCsv &= BuktiPotongB.TanggalPerolehan & ";"
                        strCsv &= BuktiPotongB.TanggalPenjualan & ";"
                        strCsv &= BuktiPotongB.Nomor & ";"
                        strCsv &= BuktiPotongB.Npwp & ";"         'NPWP, 
                        strCsv &= BuktiPotongB.Nama & ";"      'Nama,
                        strCsv &= BuktiPotongB.Alamat & ";"     'Alamat,
                        strCsv &= BuktiPotongB.NamaObligasi & ";"
                        strCsv &= BuktiPotongB.JumlahNilai & ";"
                        strCsv &= BuktiPotongB.NomorSeri & ";"
                        strCsv &= CStr(BuktiPotongB.TingkatBunga) & ";"
                        strCsv &= CStr(BuktiPotongB.JumlahHargaPerolehan) & ";"
                        strCsv &= CStr(BuktiPotongB.JumlahHargaJual) & ";"
                        strCsv &= CStr(BuktiPotongB.Diskonto) & ";"
                        strCsv &= CStr(BuktiPotongB.Bunga) & ";"
                        strCsv &= CStr(BuktiPotongB.JumlahBruto) & ";" 'jumlah bruto 
                        strCsv &= CStr(BuktiPotongB.JumlahPPh) & ";"  'jumlah pphyangdipotong
                        If BuktiPotongB.JumlahBruto > 0 Then
                            ' Uses the same rate rule as above: PPh / bruto × 100, or 0 when bruto
                            ' is not positive.
                            strCsv &= CStr(BuktiPotongB.JumlahPPh / BuktiPotongB.JumlahBruto * 100) & ";"  'tarif pajak
                        Else
                            strCsv &= "0;"  'tarif pajak
                        End If

                        ' Adds two empty trailing fields.
                        strCsv &= ";;"
                        sw.WriteLine(strCsv)

                End Select
                ' Advanced without raising the event; the timer picks up the new value on its next
                ' tick.
                CurrPbValue += 1
            Next


            'Lampiran2 BP Setor Sendiri (12, 14, 15)
            StatusThread = "Generate data Bukti Potong Setor Sendiri"
            CurrPbValue += 1
            RaiseEvent OnUpdateStatus(Me, New EventArgs)

            DtSet = DbBp.GetListOfBpLampSS(hdr.Id, "", "")
            TotalBP = DtSet.Rows.Count

            For Each drow As DataRow In DtSet.Rows
                Dim BuktiPotongA As New DataTemplate.PPh42.BuktiPotongA()
                BuktiPotongA = DbBp.GetBpA(drow.Item("IdBp"))

                strCsv = ""
                ' Only formulir 14 fills this, adding Lokasi as one extra field after the
                ' revision; for 12 and 15 it adds nothing.
                edtNoIjinLain = ""
                Select Case BuktiPotongA.IdFormulir
                    Case "12"
                        strCsv = "113;19;FAlihTnhBgn;"  'Information JenisSpt;KodeFormulir;
                    Case "14"
                        strCsv = "113;12;FSewaTnhBgn;"  'Information JenisSpt;KodeFormulir;
                        edtNoIjinLain = BuktiPotongA.Lokasi & ";"
                    Case "15"
                        strCsv = "113;14;FJasaKonstruksi;"  'Information JenisSpt;KodeFormulir;
                End Select

                '3. Informasi Wajib Pajak
                strCsv &= prf.Npwp & ";"         'NPWP, 
                strCsv &= prf.Nama & ";"      'Nama,
                strCsv &= prf.Alamat & ";"     'Alamat,
                strCsv &= CStr(hdr.MasaPjk) & ";"         'masa pajak
                strCsv &= CStr(hdr.ThnPjk) & ";"     'tahun pajak
                strCsv &= CStr(hdr.RevNo) & ";"    'pembetulan

                strCsv &= edtNoIjinLain  'kalo bukan sewa tanah bangunan kosong

                '4. Informasi Bukti Pemotongan 
                strCsv &= BuktiPotongA.Tanggal & ";"
                ' Nomor is followed by an extra empty field.
                strCsv &= BuktiPotongA.Nomor & ";;"

                ' Formulir 15 adds three bruto;pph slots, written in the order type 22, 21, 23;
                ' each slot is two empty fields when absent. The other formulir go straight to the
                ' totals.
                If BuktiPotongA.IdFormulir = "15" Then
                    TDiBayarDN = ";;"
                    TDiBayarLN = ";;"
                    PPhDiBayarDN = ";;"

                    For Each dtl As DataTemplate.PPh42.DetilBuktiPotongA In BuktiPotongA.DetilBp
                        Select Case dtl.IdJenisPenghasilan
                            Case "22"
                                TDiBayarDN = dtl.Bruto & ";" & dtl.Pph & ";"
                            Case "21"
                                TDiBayarLN = dtl.Bruto & ";" & dtl.Pph & ";"
                            Case "23"
                                PPhDiBayarDN = dtl.Bruto & ";" & dtl.Pph & ";"
                        End Select
                    Next

                    strCsv &= TDiBayarDN & TDiBayarLN & PPhDiBayarDN
                End If

                strCsv &= CStr(BuktiPotongA.JumlahBruto) & ";" 'jumlah bruto
                strCsv &= CStr(BuktiPotongA.JumlahPPh) & ";"  'jumlah pphyangdipotong
                strCsv &= ";"
                sw.WriteLine(strCsv)

                CurrPbValue += 1
            Next

        Finally
            sw.Close()
            DbBp.Close()
            DbBp.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the deposito attachment record from the formulir 18 lampiran. It holds up to four
    ''' detail slots, the total number of customers, A1, A2 and the induk's signing date.
    ''' </summary>
    Private Sub CreateRowLampiranDeposito(ByVal tmpFile As String, ByVal hdr As DataTemplate.HeaderSpt, ByVal prf As DataTemplate.ProfileWajibPajak, ByVal idk As DataTemplate.PPh42.IndukSpt)
        Dim sw As New IO.StreamWriter(tmpFile, True)
        Dim strCsv As String
        Dim DbLamp As New LampiranSpt(ACCESS_FILE_PATH)
        Dim Lamp As DataTemplate.PPh42.LampiranSpt
        Dim TotalBP As Integer

        Try
            DbLamp.Open()

            StatusThread = "Generate data Lampiran Deposito"
            CurrPbValue += 1
            RaiseEvent OnUpdateStatus(Me, New EventArgs)

            Dim edtJnsTsDN1 As String, edtJnsTsDN2 As String, edtJnsTsDN3 As String, edtJnsTsDN4 As String
            Dim edtJmlTs1 As String, edtJmlTs2 As String, edtJmlTs3 As String, edtJmlTs4 As String
            Dim edtJmlPph1 As String, edtJmlPph2 As String, edtJmlPph3 As String, edtJmlPph4 As String

            Lamp = DbLamp.GetLampiranSpt(hdr.Id, 18) '=IdFormulir Lampiran Deposito

            strCsv = "113;20;D113210;"  'Information JenisSpt;KodeFormulir;

            '3. Informasi Wajib Pajak
            strCsv &= prf.Npwp & ";"         'NPWP, 
            strCsv &= prf.Nama & ";"      'Nama,
            strCsv &= prf.Alamat & ";"     'Alamat,
            strCsv &= CStr(hdr.MasaPjk) & ";"         'masa pajak
            strCsv &= CStr(hdr.ThnPjk) & ";"     'tahun pajak
            strCsv &= CStr(hdr.RevNo) & ";"        'pembetulan 

            edtJnsTsDN1 = ""
            edtJnsTsDN2 = ""
            edtJnsTsDN3 = ""
            edtJnsTsDN4 = ""
            edtJmlTs1 = ""
            edtJmlTs2 = ""
            edtJmlTs3 = ""
            edtJmlTs4 = ""
            edtJmlPph1 = ""
            edtJmlPph2 = ""
            edtJmlPph3 = ""
            edtJmlPph4 = ""
            ' Types 29 to 32 each fill one nasabah;nilai;pph slot. Unlike the bukti potong slots,
            ' an absent type adds no fields at all.
            For Each dtl As DataTemplate.PPh42.LampiranSptDepositoDtl In Lamp.DtlDeposito
                If dtl.IdJenisPenghasilan = "29" Then
                    edtJnsTsDN1 = dtl.JumlahNasabah & ";" & dtl.NilaiObjekPajak & ";" & dtl.Pph & ";"
                ElseIf dtl.IdJenisPenghasilan = "30" Then
                    edtJnsTsDN2 = dtl.JumlahNasabah & ";" & dtl.NilaiObjekPajak & ";" & dtl.Pph & ";"
                ElseIf dtl.IdJenisPenghasilan = "31" Then
                    edtJnsTsDN3 = dtl.JumlahNasabah & ";" & dtl.NilaiObjekPajak & ";" & dtl.Pph & ";"
                ElseIf dtl.IdJenisPenghasilan = "32" Then
                    edtJnsTsDN4 = dtl.JumlahNasabah & ";" & dtl.NilaiObjekPajak & ";" & dtl.Pph & ";"
                End If
                ' The customer total counts every detail row, whatever its type; for example,
                ' details with 3 and 5 customers give 8.
                TotalBP += dtl.JumlahNasabah
            Next
            strCsv &= edtJnsTsDN1 & edtJnsTsDN2 & edtJnsTsDN3 & edtJnsTsDN4
            strCsv &= CStr(TotalBP) & ";"

            strCsv &= CStr(Lamp.A1) & ";"
            ' The signing date is taken from the induk, not from the lampiran.
            strCsv &= CStr(Lamp.A2) & ";" & idk.A91 & ";"


            sw.WriteLine(strCsv)

        Finally
            sw.Close()
            DbLamp.Close()
            DbLamp.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one record per SSP row of the return, numbered from 1 in list order. KAP, KJS, date,
    ''' amount and NTPN are taken straight from the table columns. This writer does not advance the
    ''' progress counter.
    ''' </summary>
    Private Sub CreateRowsSspPPh42(ByVal tmpFile As String, ByVal hdr As DataTemplate.HeaderSpt)
        Dim DbSsp As New SuratSetoranPajak(ACCESS_FILE_PATH)
        Dim DtSet As DataTable
        Dim strCsv As String
        Dim sw As New IO.StreamWriter(tmpFile, True)

        Try
            DbSsp.Open()

            DtSet = DbSsp.GetListOfSsp(hdr.Id)

            For i = 0 To DtSet.Rows.Count - 1
                Dim row As DataRow
                strCsv = "113;77;"
                strCsv &= CStr(hdr.MasaPjk) & ";"     'masa pajak
                strCsv &= CStr(hdr.ThnPjk) & ";"     'tahun pajak
                strCsv &= CStr(hdr.RevNo) & ";"     'pembetulan
                strCsv &= CStr(i + 1) & ";"     'pajak ke

                row = DtSet.Rows(i)
                strCsv &= row("kap") & ";"        ' kap
                strCsv &= row("kjs") & ";"           ' kjs
                strCsv &= row("tglssp") & ";"           ' tglSsp
                strCsv &= row("jumlah") & ";"           ' jumlahSsp
                strCsv &= row("ntpn") & ";"           ' ntpn
                row = Nothing
                sw.WriteLine(strCsv)
            Next

        Finally
            sw.Close()
            DbSsp.Close()
            DbSsp.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Writes one record per Pbk row. Unlike the SSP records it has no revision or sequence field,
    ''' and it also leaves the progress counter unchanged.
    ''' </summary>
    Private Sub CreateRowsPbkPPh42(ByVal tmpFile As String, ByVal hdr As DataTemplate.HeaderSpt)
        Dim DbPbk As New Pemindahbukuan(ACCESS_FILE_PATH)
        Dim DtSet As DataTable
        Dim strCsv As String
        Dim sw As New IO.StreamWriter(tmpFile, True)

        Try
            DbPbk.Open()

            DtSet = DbPbk.GetListOfPbk(hdr.Id)

            For i = 0 To DtSet.Rows.Count - 1
                Dim row As DataRow
                strCsv = "113;PBK4;"
                strCsv &= CStr(hdr.MasaPjk) & ";"     'masa pajak
                strCsv &= CStr(hdr.ThnPjk) & ";"     'tahun pajak

                row = DtSet.Rows(i)
                strCsv &= row("NomorPbk") & ";"        ' nomor pbk
                strCsv &= row("TanggalPbk") & ";"           ' tanggal pbk
                strCsv &= row("JumlahPbk") & ";"           ' jumlah pbk
                row = Nothing
                sw.WriteLine(strCsv)
            Next

        Finally
            sw.Close()
            DbPbk.Close()
            DbPbk.Dispose()
        End Try

    End Sub

#End Region

#Region "Other classes & struct"

    ''' <summary>
    ''' Carries the worker thread's single start argument: the output folder, ending in a separator,
    ''' and the header of the return being exported.
    ''' </summary>
    Private Class ObjParam
        Public CsvFolderPath As String
        Public HeaderSpt As DataTemplate.HeaderSpt
    End Class

#End Region


End Class
