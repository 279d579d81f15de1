' Imports a two-sheet payment workbook (SSP and PBK rows) into an existing PPh42 SPT in two
' background phases. Button1 checks that the SPT header and induk exist and that the header has no
' PunyaPembetulan flag, then ensures three lampiran records exist. ParsingFile then starts
' ThreadParsingFile, which sorts rows into valid and invalid lists and tables. Button4 starts
' ThreadImporBp, which saves the valid lists and recomputes the SPT. Workers share StatusThread,
' CurrPbValue, ExThread, TplHdr and the lists with the UI, and raise events that the do* methods
' marshal onto the UI thread.
Imports System.Threading
Imports DataTemplate
Imports DataExcel
Imports DataAccess
Imports DataTemplate.PPh42

Namespace PPh42
Public Class ImporSspBpk

#Region " Declaration "

    ''' <summary>
    ''' Records which background job ran last; doProcessDone enables saving only after a Parsing
    ''' run, never after an Insert run.
    ''' </summary>
    Private Enum JnsProses
        Parsing
        Insert
    End Enum

    'Import BP
    Private ThreadImport As Thread

    ''' <summary>
    ''' Progress state written by the worker threads and read on the UI thread by doUpdateStatus,
    ''' both on Timer1 ticks and on explicit OnUpdateStatus events.
    ''' </summary>
    Private MaxPbValue As Integer
    Private CurrPbValue As Integer
    Private StatusThread As String

    'HASIL PARSING
    Private DtValid As DataTable
    ''' <summary>
    ''' Holds invalid rows plus a keterror message column. After parsing, its row count decides
    ''' whether Button4 is enabled. Button4_Click replaces it with an empty table so that it then
    ''' holds only save failures.
    ''' </summary>
    Private DtInvalidParsing As DataTable

    'HEADER SPT
    Private TplHdr As DataTemplate.HeaderSpt
    ''' <summary>
    ''' TplHdr is set in Button1_Click and read by both worker threads to fill the msPjk, thPjk and
    ''' rev columns of every result row.
    ''' </summary>
    Private TplIdk As DataTemplate.PPh42.IndukSpt
    ''' <summary>
    ''' Each of these is either loaded from or created in the database by Button1_Click, once per
    ''' run, before the file dialog opens.
    ''' </summary>
    Private TplL2, TplL3, TplLS As LampiranSpt

    ''' <summary>
    ''' Carries a worker thread's exception to doProcessError. It is assigned before OnProcessError
    ''' is raised, so the UI sees it.
    ''' </summary>
    Private ExThread As Exception

    ''' <summary>
    ''' Filled by ThreadParsingFile and consumed by ThreadImporBp. The insert thread appends records
    ''' whose save throws to the Invalid lists; it does not clear them first.
    ''' </summary>
    Private ListTmpSspValid, ListTmpSspInvalid As List(Of SSP)
    Private ListTmpPbkValid, ListTmpPbkInvalid As List(Of Pbk)

    ''' <summary>
    ''' Reference rows loaded at form load; their "kjs" column is the set of codes ValidasiSsp
    ''' accepts.
    ''' </summary>
    Private RefKjs As DataTable

    Private Proses As JnsProses


#End Region

#Region " Import Handler "

    ''' <summary>
    ''' Raised from worker threads and from Timer1, and handled by this same form through Handles
    ''' Me.
    ''' </summary>
    Public Event OnUpdateStatus As EventHandler
    Public Event OnProcessDone As EventHandler
    Public Event OnProcessError As EventHandler

    ''' <summary>
    ''' Parameterless delegate used to re-enter the do* methods on the UI thread through Me.Invoke.
    ''' </summary>
    Public Delegate Sub MyDelegate()

    ''' <summary>
    ''' The handlers run on whichever thread raised the event; the do* methods they call do the
    ''' marshaling.
    ''' </summary>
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
    ''' Re-invokes itself on the UI thread when needed. It then copies StatusThread into the label
    ''' and clamps the bar. Example: during an insert with Maximum 10 and CurrPbValue 11, the Value
    ''' becomes 10 rather than an out-of-range assignment.
    ''' </summary>
    Private Sub doUpdateStatus()

        'Jika dipanggil dari thread lain, lakukan invoke
        'Jika dipanggil dari thread yang sama, lakukan assignment langsung
        If (Me.InvokeRequired) Then
            ' Create a new Delegate Instance
            Dim MyDelegate As New MyDelegate(AddressOf doUpdateStatus)
            ' Call the Invoke Method
            Me.Invoke(MyDelegate)
        Else
            LblStatus.Text = StatusThread

            If (CurrPbValue > ProgressBar1.Maximum) Then
                ProgressBar1.Value = ProgressBar1.Maximum
            Else
                ProgressBar1.Value = CurrPbValue
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared end point for both phases. It binds DtValid and DtInvalidParsing to the two grids,
    ''' reports their row counts and re-enables file selection.
    ''' </summary>
    Private Sub doProcessDone()

        'Jika dipanggil dari thread lain, lakukan invoke
        'Jika dipanggil dari thread yang sama, lakukan assignment langsung
        If (Me.InvokeRequired) Then
            ' Create a new Delegate Instance
            Dim MyDelegate As New MyDelegate(AddressOf doProcessDone)
            ' Call the Invoke Method
            Me.Invoke(MyDelegate)
        Else

            LblStatus.Text = " [SELESAI]"
            ProgressBar1.Value = ProgressBar1.Maximum
            Button1.Enabled = True
            Timer1.Enabled = False

            DataGridView1.DataSource = DtValid
            DataGridView1.Refresh()

            ' The counts reflect the tables at this moment. After an insert, the invalid count is
            ' the number of records whose save threw.
            Label5.Text = "Data Pembayaran (Valid) : " & DtValid.Rows.Count & " record"
            Label6.Text = "Data Pembayaran (Invalid) : " & DtInvalidParsing.Rows.Count & " record"

            DataGridView2.DataSource = DtInvalidParsing
            DataGridView2.Refresh()

            ' Save is allowed only after parsing, when every row of the file passed validation.
            If (Proses = JnsProses.Parsing AndAlso DtInvalidParsing.Rows.Count = 0) Then
                Button4.Enabled = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Marshals to the UI thread, appends ERROR to the last status text and shows ExThread. It
    ''' disables Button4, so a failed parse or insert cannot be followed by a save.
    ''' </summary>
    Private Sub doProcessError()

        If (Me.InvokeRequired) Then
            ' Create a new Delegate Instance
            Dim MyDelegate As New MyDelegate(AddressOf doProcessError)
            ' Call the Invoke Method
            Me.Invoke(MyDelegate)
        Else

            LblStatus.Text += " ERROR"
            ProgressBar1.Value = ProgressBar1.Maximum
            Button1.Enabled = True
            Button4.Enabled = False
            Timer1.Enabled = False

            ShowError(ExThread)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Defaults the period to the current year and month and the revision number to "0". It loads
    ''' the KJS reference before any validation can need it.
    ''' </summary>
    Private Sub ImporBp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button1.Enabled = True
        Button4.Enabled = False
        TextBox1.Text = ""

        TextBox2.Text = Today.Year

        LoadListMasa()
        LoadRefKsj()

        TextBox4.Text = "0"

        Label5.Text = "Data Bukti Potong (Valid)"
        Label6.Text = "Data Bukti Potong (Invalid)"


    End Sub

    ''' <summary>
    ''' Item index i-1 holds month i. Button1_Click relies on this when it uses SelectedIndex + 1 as
    ''' the month; for example, March sits at index 2 and becomes month 3.
    ''' </summary>
    Private Sub LoadListMasa()
        ComboBox1.Items.Clear()

        For i As Integer = 1 To 12
            ComboBox1.Items.Add(i & " - " & GetBulan(i))
        Next
        ComboBox1.SelectedIndex = Today.Month - 1
    End Sub

    ''' <summary>
    ''' Loads the accepted KJS codes for KAP 411128, the only KAP that ValidasiSsp allows. The
    ''' Finally closes and disposes the connection even if Open or GetKjs throws.
    ''' </summary>
    Private Sub LoadRefKsj()
        Dim DAReferensi As New Referensi(ACCESS_FILE_PATH)
        Try
            DAReferensi.Open()
            RefKjs = DAReferensi.GetKjs("411128")
        Finally
            DAReferensi.Close()
            DAReferensi.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Sets up a parse on the UI thread. Each failed check shows a warning and exits, and the
    ''' Finally closes every data access object whether or not it was opened.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ofd As New OpenFileDialog
        Dim DAHdr As New DataAccess.HeaderSpt(ACCESS_FILE_PATH)
        Dim DAInduk As New DataAccess.PPh42.IndukSpt(ACCESS_FILE_PATH)
        Dim DALamp As New DataAccess.PPh42.LampiranSpt(ACCESS_FILE_PATH)

        Try

            ' Set before any early exit, so the next doProcessDone treats the run as a parse.
            Proses = JnsProses.Parsing

            ' The SPT is keyed by year from TextBox2, month SelectedIndex + 1 and revision from
            ' TextBox4; the same three values appear in every warning.
            DAHdr.Open()

            'Validasi. Apakah data SPT ada ?
            If Not DAHdr.IsSptExists(JenisSPT.PPh42, TextBox2.Text, ComboBox1.SelectedIndex + 1, TextBox4.Text) Then
                ShowWarning(String.Format("Data SPT untuk Masa Pajak {0}-{1} Pbtln ke-{2} tidak ditemukan !", ComboBox1.SelectedIndex + 1, TextBox2.Text, TextBox4.Text))
                Exit Sub
            End If

            'Ambil data header SPT
            TplHdr = DAHdr.GetHeaderSpt(JenisSPT.PPh42, TextBox2.Text, ComboBox1.SelectedIndex + 1, TextBox4.Text)

            'Validasi apakah data ini bisa diadakan pembetulan ?
            If TplHdr.PunyaPembetulan Then
                ShowWarning(String.Format("Data SPT untuk Masa Pajak {0}-{1} Pbtln ke-{2} Tidak dapat  diubah !", ComboBox1.SelectedIndex + 1, TextBox2.Text, TextBox4.Text))
                Exit Sub
            End If

            'Validasi kelengkapan data. Apakah INDUK data ada ?
            DAInduk.Open()
            If Not DAInduk.IsIndukExist(TplHdr.Id) Then
                ShowWarning(String.Format("Data Induk SPT untuk Masa Pajak {0}-{1} Pbtln ke-{2} tidak ditemukan !", ComboBox1.SelectedIndex + 1, TextBox2.Text, TextBox4.Text))
                Exit Sub
            End If

            'Proses OK, Set data ke Session
            SESSION_SPT = TplHdr
            ' SESSION_SPT is set here and read later by ThreadImporBp as the SPT id for every SSP
            ' save. Pbk records instead get TplHdr.Id during parsing.
            My.Forms.Main.TampilkanMenuSpt()

            TplIdk = DAInduk.GetInduk(TplHdr.Id)

            'Ambil data lampiran
            DALamp.Open()
            ' For each form id ("2", "18", "13"), an existing lampiran is loaded or a new one is
            ' inserted. For a new one, its Id is read back with GetIdentity right after the
            ' create, on the same DALamp connection.
            If Not DALamp.IsLampiranExist(TplHdr.Id, "2") Then
                TplL2 = New LampiranSpt
                TplL2.IdFormulir = "2"
                DALamp.CreateLampiranSpt(TplL2, TplHdr.Id)
                TplL2.Id = DALamp.GetIdentity
            Else
                TplL2 = DALamp.GetLampiranSpt(TplHdr.Id, "2")
            End If

            If Not DALamp.IsLampiranExist(TplHdr.Id, "18") Then
                TplL3 = New LampiranSpt
                TplL3.IdFormulir = "18"
                DALamp.CreateLampiranSpt(TplL3, TplHdr.Id)
                TplL3.Id = DALamp.GetIdentity
            Else
                TplL3 = DALamp.GetLampiranSpt(TplHdr.Id, "18")
            End If

            If Not DALamp.IsLampiranExist(TplHdr.Id, "13") Then
                TplLS = New LampiranSpt
                TplLS.IdFormulir = "13"
                DALamp.CreateLampiranSpt(TplLS, TplHdr.Id)
                TplLS.Id = DALamp.GetIdentity
            Else
                TplLS = DALamp.GetLampiranSpt(TplHdr.Id, "13")
            End If


            ' These lampiran records and SESSION_SPT are already in place at this point.
            ' Cancelling the dialog leaves them as they are and skips parsing.
            ofd.InitialDirectory = My.Application.Info.DirectoryPath
            ofd.Filter = "XLSX files (*.xlsx)|*.xlsx"
            ofd.RestoreDirectory = True

            If (ofd.ShowDialog = Windows.Forms.DialogResult.OK) Then
                TextBox1.Text = ofd.FileName
                ParsingFile()

            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            DALamp.Close()
            DALamp.Dispose()
            DAInduk.Close()
            DAInduk.Dispose()
            DAHdr.Close()
            DAHdr.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the UI thread. It opens the workbook only to check its signature and count its
    ''' records, closes it, prepares the result tables, and hands the path to a worker that reopens
    ''' the file.
    ''' </summary>
    Private Sub ParsingFile()
        Dim xls As New MsExcel(TextBox1.Text)
        Try

            'Buka koneksi baca excel
            xls.Open()

            If Not xls.CekSignImporPembayaran() Then
                Throw New Exception("Format Excel Tidak Dikenali !")
            End If

            MaxPbValue = xls.GetCountAllRecordBayar()
            xls.Close()

            ' Example: a file with 0 records gives Maximum 0 instead of -1, which ProgressBar
            ' would reject. With 5 records, Maximum is 4.
            ProgressBar1.Maximum = Math.Max(MaxPbValue - 1, 0)
            ProgressBar1.Value = 0
            CurrPbValue = 0

            Button1.Enabled = False
            Button4.Enabled = False
            Timer1.Enabled = True

            ' Column order matters because the worker adds rows from positional arrays. DtValid
            ' has 11 columns; DtInvalidParsing has the same 11 plus keterror.
            DtValid = New DataTable
            DtValid.Columns.Add("kdSspPbk", GetType(String))
            DtValid.Columns.Add("baris", GetType(String))
            DtValid.Columns.Add("msPjk", GetType(String))
            DtValid.Columns.Add("thPjk", GetType(String))
            DtValid.Columns.Add("rev", GetType(String))
            DtValid.Columns.Add("kap", GetType(String))
            DtValid.Columns.Add("kjs", GetType(String))
            DtValid.Columns.Add("ntpn", GetType(String))
            DtValid.Columns.Add("noPbk", GetType(String))
            DtValid.Columns.Add("tanggal", GetType(String))
            DtValid.Columns.Add("jmlBayar", GetType(Double))

            DtInvalidParsing = New DataTable
            DtInvalidParsing.Columns.Add("kdSspPbk", GetType(String))
            DtInvalidParsing.Columns.Add("baris", GetType(String))
            DtInvalidParsing.Columns.Add("msPjk", GetType(String))
            DtInvalidParsing.Columns.Add("thPjk", GetType(String))
            DtInvalidParsing.Columns.Add("rev", GetType(String))
            DtInvalidParsing.Columns.Add("kap", GetType(String))
            DtInvalidParsing.Columns.Add("kjs", GetType(String))
            DtInvalidParsing.Columns.Add("ntpn", GetType(String))
            DtInvalidParsing.Columns.Add("noPbk", GetType(String))
            DtInvalidParsing.Columns.Add("tanggal", GetType(String))
            DtInvalidParsing.Columns.Add("jmlBayar", GetType(Double))
            DtInvalidParsing.Columns.Add("keterror", GetType(String))


            ' The path is passed as the thread argument. Everything else the worker needs (TplHdr,
            ' RefKjs and the tables) comes from fields.
            ThreadImport = New Thread(AddressOf ThreadParsingFile)
            ThreadImport.Name = "ParsingFile"
            ThreadImport.Start(TextBox1.Text)

        Catch ex As Exception
            ' The signature failure is caught here and matched by its exact message text, so it
            ' produces no dialog and leaves Button1 enabled. The two strings must stay identical.
            If ex.Message <> "Format Excel Tidak Dikenali !" Then
                ShowError(ex)
            End If
        Finally
            xls.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which writes its message through
    ''' msgRecordInvalid. On success the message is reset to "". The date text is split on "/" and
    ''' the parts are passed to ValidasiTanggal.
    ''' </summary>
    Private Function ValidasiPbk(ByVal tpl As Pbk, ByRef msgRecordInvalid As String) As Boolean

        'Validasi 1. Nomor Pbk harus ada isinya
        If tpl.NomorPbk.Trim = "" Then
            msgRecordInvalid = "Nomor Pbk tidak boleh kosong."
            Return False
        End If

        'Validasi 4. Jumlah Pbk tdk boleh 0
        If tpl.JumlahPbk = 0 Then
            msgRecordInvalid = "Jumlah Pbk tidak boleh 0 !"
            Return False
        End If

        'Validasi 5. Tanggal ok
        Dim str As String = tpl.TanggalPbk
        Dim tgls As String() = str.Split("/"c)
        If Not ValidasiTanggal(tgls) Then
            msgRecordInvalid = "Tanggal Pbk tidak valid."
            Return False
        End If

        msgRecordInvalid = ""
        Return True
    End Function

    ''' <summary>
    ''' Checks run in order: KAP equals 411128, KJS is in RefKjs, NTPN is not blank, Jumlah is not
    ''' 0, and the date passes ValidasiTanggal. The first failure sets the message and returns
    ''' False.
    ''' </summary>
    Private Function ValidasiSsp(ByVal tpl As SSP, ByRef msgRecordInvalid As String) As Boolean

        'Validasi. Kode KAP = 411128
        If tpl.Kap.Trim <> "411128" Then
            msgRecordInvalid = "Kode KAP tidak valid."
            Return False
        End If

        'Validasi. Kode Jenis Setoran valid
        Dim id As Boolean = False
        ' Linear scan of RefKjs for a row whose "kjs" equals the record's code. It stops at the
        ' first match.
        For i As Integer = 0 To RefKjs.Rows.Count - 1 Step 1
            If RefKjs.Rows(i)("kjs") = tpl.Kjs Then
                id = True
                Exit For
            End If
        Next
        If id = False Then
            msgRecordInvalid = "Kode Jenis Setoran tidak valid."
            Return False
        End If


        'Validasi 1. NTPN harus ada isinya
        If tpl.Ntpn.Trim = "" Then
            msgRecordInvalid = "NTPN tidak boleh kosong."
            Return False
        End If


        'Validasi. Jumlah Bayar Bruto harus > 0
        If tpl.Jumlah = 0 Then
            msgRecordInvalid = "Jumlah Bayar tidak boleh 0 !"
            Return False
        End If

        'Validasi 2. Tanggal ok
        Dim str As String = tpl.TglSsp
        Dim tgls As String() = str.Split("/"c)
        If Not ValidasiTanggal(tgls) Then
            msgRecordInvalid = "Tanggal Bayar tidak valid."
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Worker thread for parsing. It reads both sheets into SSP and Pbk objects, validates each
    ''' one, then copies the four lists into DtValid and DtInvalidParsing before raising
    ''' OnProcessDone.
    ''' </summary>
    Private Sub ThreadParsingFile(ByVal FilePath As String)
        Dim xls As New MsExcel(FilePath)
        Try

            StatusThread = "Mengakses file..."
            RaiseEvent OnUpdateStatus(Me, New System.EventArgs)

            'Buka koneksi baca excel
            xls.Open()

            Dim DtSheet As List(Of String)
            DtSheet = New List(Of String)
            DtSheet.Add("SSP")
            DtSheet.Add("PBK")

            'get valid records
            ListTmpSspValid = New List(Of SSP)
            ListTmpSspInvalid = New List(Of SSP)
            ListTmpPbkValid = New List(Of Pbk)
            ListTmpPbkInvalid = New List(Of Pbk)

            Dim Dt As DataTable
            Dim msgInvalidRec As String = ""
            Dim FormatStr(12) As String
            Dim FormatStr2(13) As String
            For Each strSheet As String In DtSheet
                Dim cntRec As Integer = 0

                ' The status is set once per sheet and always shows row 4. Per-row progress text
                ' is not updated during parsing.
                StatusThread = "Memproses Sheet '" & strSheet & "' rows-" & (cntRec + 4).ToString
                Dt = New DataTable
                Select Case strSheet
                    Case "SSP"
                        Dt = xls.GetDataSSP()
                    Case "PBK"
                        Dt = xls.GetDataPBK()
                    Case Else
                        Throw New Exception("Worksheet tidak dikenali !")
                End Select

                If strSheet = "PBK" Then
                    For Each dr As DataRow In Dt.Rows

                        Dim tPbk As New Pbk
                        tPbk.SheetName = strSheet
                        ' Row numbers start at 4 and cntRec restarts for each sheet. Example: the
                        ' third PBK data row is reported as "6".
                        tPbk.RowNo = (cntRec + 4).ToString
                        ' A DBNull cell becomes "" or "0", so a blank cell fails validation with a
                        ' message instead of throwing.
                        tPbk.NomorPbk = IIf(IsDBNull(dr(0)), "", dr(0))
                        tPbk.JumlahPbk = IIf(IsDBNull(dr(1)), "0", dr(1))
                        tPbk.TanggalPbk = IIf(IsDBNull(dr(2)), "", dr(2))

                        ' Only Pbk records carry the SPT id; SSP records get theirs at save time
                        ' from SESSION_SPT.
                        tPbk.IdSpt = TplHdr.Id

                        If ValidasiPbk(tPbk, msgInvalidRec) Then
                            ListTmpPbkValid.Add(tPbk)
                        Else
                            tPbk.MsgImporInvalid = msgInvalidRec
                            ListTmpPbkInvalid.Add(tPbk)
                        End If

                        cntRec += 1
                    Next

                ElseIf strSheet = "SSP" Then
                    For Each dr As DataRow In Dt.Rows

                        Dim tSsp As New SSP

                        tSsp.SheetName = strSheet
                        tSsp.RowNo = (cntRec + 4).ToString
                        tSsp.Kap = IIf(IsDBNull(dr(0)), "", dr(0))
                        tSsp.Kjs = IIf(IsDBNull(dr(1)), "", dr(1))
                        tSsp.Ntpn = IIf(IsDBNull(dr(2)), "", dr(2))
                        tSsp.Jumlah = IIf(IsDBNull(dr(3)), "0", dr(3))
                        tSsp.TglSsp = IIf(IsDBNull(dr(4)), "", dr(4))

                        If ValidasiSsp(tSsp, msgInvalidRec) Then
                            ListTmpSspValid.Add(tSsp)
                        Else
                            tSsp.MsgImporInvalid = msgInvalidRec
                            ListTmpSspInvalid.Add(tSsp)
                        End If

                        cntRec += 1
                    Next
                End If
            Next

            ' Valid SSP rows are added first, then valid PBK rows. SSP rows leave noPbk blank.
            ' Jumlah goes into the Double jmlBayar column through the DataTable's conversion of
            ' the string.
            For Each tSsp As SSP In ListTmpSspValid
                FormatStr = New String(10) {}

                FormatStr(0) = tSsp.SheetName
                FormatStr(1) = tSsp.RowNo
                FormatStr(2) = TplHdr.MasaPjk
                FormatStr(3) = TplHdr.ThnPjk
                FormatStr(4) = TplHdr.RevNo
                FormatStr(5) = tSsp.Kap
                FormatStr(6) = tSsp.Kjs
                FormatStr(7) = tSsp.Ntpn
                FormatStr(8) = ""
                FormatStr(9) = tSsp.TglSsp
                FormatStr(10) = tSsp.Jumlah

                DtValid.Rows.Add(FormatStr)
            Next

            ' PBK rows leave the kap, kjs and ntpn columns blank and put NomorPbk into noPbk.
            For Each tPbk As Pbk In ListTmpPbkValid
                FormatStr = New String(10) {}

                FormatStr(0) = tPbk.SheetName
                FormatStr(1) = tPbk.RowNo
                FormatStr(2) = TplHdr.MasaPjk
                FormatStr(3) = TplHdr.ThnPjk
                FormatStr(4) = TplHdr.RevNo
                FormatStr(5) = ""
                FormatStr(6) = ""
                FormatStr(7) = ""
                FormatStr(8) = tPbk.NomorPbk
                FormatStr(9) = tPbk.TanggalPbk
                FormatStr(10) = tPbk.JumlahPbk

                DtValid.Rows.Add(FormatStr)
            Next

            ' Invalid rows use the 12-element layout, with the validation message in keterror.
            For Each tSsp As SSP In ListTmpSspInvalid
                FormatStr2 = New String(11) {}

                FormatStr2(0) = tSsp.SheetName
                FormatStr2(1) = tSsp.RowNo
                FormatStr2(2) = TplHdr.MasaPjk
                FormatStr2(3) = TplHdr.ThnPjk
                FormatStr2(4) = TplHdr.RevNo
                FormatStr2(5) = tSsp.Kap
                FormatStr2(6) = tSsp.Kjs
                FormatStr2(7) = tSsp.Ntpn
                FormatStr2(8) = ""
                FormatStr2(9) = tSsp.TglSsp
                FormatStr2(10) = tSsp.Jumlah
                FormatStr2(11) = tSsp.MsgImporInvalid

                DtInvalidParsing.Rows.Add(FormatStr2)
            Next

            For Each tPbk As Pbk In ListTmpPbkInvalid
                FormatStr2 = New String(11) {}

                FormatStr2(0) = tPbk.SheetName
                FormatStr2(1) = tPbk.RowNo
                FormatStr2(2) = TplHdr.MasaPjk
                FormatStr2(3) = TplHdr.ThnPjk
                FormatStr2(4) = TplHdr.RevNo
                FormatStr2(5) = ""
                FormatStr2(6) = ""
                FormatStr2(7) = ""
                FormatStr2(8) = tPbk.NomorPbk
                FormatStr2(9) = tPbk.TanggalPbk
                FormatStr2(10) = tPbk.JumlahPbk
                FormatStr2(11) = tPbk.MsgImporInvalid

                DtInvalidParsing.Rows.Add(FormatStr2)
            Next

            ' Raised from the worker thread; doProcessDone marshals it to the UI, binds the grids
            ' and decides on Button4.
            RaiseEvent OnProcessDone(Me, New System.EventArgs)
        Catch ex As Exception
            ' ExThread is assigned before the event so that doProcessError can show it.
            ExThread = ex
            RaiseEvent OnProcessError(Me, New System.EventArgs)
        Finally
            xls.Close()
            xls.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Reachable only after a parse with zero invalid rows, so the invalid lists are empty when
    ''' this phase starts.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try

            Proses = JnsProses.Insert

            DtInvalidParsing.Rows.Clear()
            DtInvalidParsing = New DataTable

            DtInvalidParsing = New DataTable
            DtInvalidParsing.Columns.Add("kdSspPbk", GetType(String))
            DtInvalidParsing.Columns.Add("baris", GetType(String))
            DtInvalidParsing.Columns.Add("msPjk", GetType(String))
            DtInvalidParsing.Columns.Add("thPjk", GetType(String))
            DtInvalidParsing.Columns.Add("rev", GetType(String))
            DtInvalidParsing.Columns.Add("kap", GetType(String))
            DtInvalidParsing.Columns.Add("kjs", GetType(String))
            DtInvalidParsing.Columns.Add("ntpn", GetType(String))
            DtInvalidParsing.Columns.Add("noPbk", GetType(String))
            DtInvalidParsing.Columns.Add("tanggal", GetType(String))
            DtInvalidParsing.Columns.Add("jmlBayar", GetType(Double))
            DtInvalidParsing.Columns.Add("keterror", GetType(String))

            ' The bar maximum comes from the valid grid's row count. CurrPbValue then increases
            ' once per attempted save, and doUpdateStatus clamps any overshoot.
            MaxPbValue = DataGridView1.Rows.Count

            ProgressBar1.Maximum = MaxPbValue
            ProgressBar1.Value = 0
            CurrPbValue = 0

            Button1.Enabled = False
            Button4.Enabled = False
            Timer1.Enabled = True

            ' Starts the save worker, which works from the four list fields filled by the last
            ' parse.
            ThreadImport = New Thread(AddressOf ThreadImporBp)
            ThreadImport.Name = "ImporBp"
            ThreadImport.Start(TextBox1.Text)

        Catch ex As Exception
            ShowError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Worker thread for saving. Every valid SSP is saved, then every valid Pbk. Failures move into
    ''' the invalid lists, those lists fill DtInvalidParsing, and the induk and lampiran are
    ''' recomputed.
    ''' </summary>
    Private Sub ThreadImporBp(ByVal FilePath As String)

        Dim DASsp As New SuratSetoranPajak(ACCESS_FILE_PATH)
        Dim DAPbk As New Pemindahbukuan(ACCESS_FILE_PATH)

        Dim rsync As New FormulirI1

        Try

            StatusThread = "Memulai proses insert ke database..."
            RaiseEvent OnUpdateStatus(Me, New System.EventArgs)

            'buka koneksi
            DASsp.Open()
            DAPbk.Open()

            Dim JumlahBruto, Jumlah As Double
            Dim cnt As Integer
            Dim FormatStr(11) As String

            JumlahBruto = 0
            Jumlah = 0
            cnt = 0

            'insert ssp
            For Each tSsp As SSP In ListTmpSspValid
                ' Each save has its own Try, so one failing record does not stop the rest. The
                ' exception is logged, its message is stored on the record, and the record joins
                ' the invalid list.
                StatusThread = "Memproses data [" & tSsp.SheetName & ":" & tSsp.RowNo & "]"
                Try
                    DASsp.SimpanSsp(SESSION_SPT.Id, tSsp)
                Catch ex As Exception
                    'Tampilkan hasil parsing : Invalid
                    WriteError(ex)
                    tSsp.MsgImporInvalid = ex.Message
                    ListTmpSspInvalid.Add(tSsp)
                End Try
                cnt += 1
                ' Increases whether or not the save succeeded; Timer1 ticks carry the new value to
                ' the bar.
                CurrPbValue += 1
            Next

            'insert pbk
            For Each tPbk As Pbk In ListTmpPbkValid

                ' Same per-record pattern as SSP. DAPbk.SimpanPbk gets no SPT id argument and
                ' relies on the IdSpt set during parsing.
                StatusThread = "Memproses data [" & tPbk.SheetName & ":" & tPbk.RowNo & "]"

                Try
                    'KALO DATA VALID LANGSUNG SAVEKAN KE DATABASE (JANGAN DISIMPAN DI MEMORY)
                    DAPbk.SimpanPbk(tPbk)
                Catch ex As Exception
                    'Tampilkan hasil parsing : Invalid
                    WriteError(ex)
                    tPbk.MsgImporInvalid = ex.Message
                    ListTmpPbkInvalid.Add(tPbk)

                End Try

                cnt += 1
                CurrPbValue += 1

            Next

            ' Because parsing left the invalid lists empty, the rows added here are the records
            ' whose save threw.
            For Each tSsp As SSP In ListTmpSspInvalid
                FormatStr = New String(11) {}

                FormatStr(0) = tSsp.SheetName
                FormatStr(1) = tSsp.RowNo
                FormatStr(2) = TplHdr.MasaPjk
                FormatStr(3) = TplHdr.ThnPjk
                FormatStr(4) = TplHdr.RevNo
                FormatStr(5) = tSsp.Kap
                FormatStr(6) = tSsp.Kjs
                FormatStr(7) = tSsp.Ntpn
                FormatStr(8) = ""
                FormatStr(9) = tSsp.TglSsp
                FormatStr(10) = tSsp.Jumlah
                FormatStr(11) = tSsp.MsgImporInvalid

                DtInvalidParsing.Rows.Add(FormatStr)
            Next

            For Each tPbk As Pbk In ListTmpPbkInvalid
                FormatStr = New String(11) {}

                FormatStr(0) = tPbk.SheetName
                FormatStr(1) = tPbk.RowNo
                FormatStr(2) = TplHdr.MasaPjk
                FormatStr(3) = TplHdr.ThnPjk
                FormatStr(4) = TplHdr.RevNo
                FormatStr(5) = ""
                FormatStr(6) = ""
                FormatStr(7) = ""
                FormatStr(8) = tPbk.NomorPbk
                FormatStr(9) = tPbk.TanggalPbk
                FormatStr(10) = tPbk.JumlahPbk
                FormatStr(11) = tPbk.MsgImporInvalid

                DtInvalidParsing.Rows.Add(FormatStr)
            Next

            'Update Induk
            StatusThread = "Menghitung ulang Induk SPT..."
            ' Pushes the status immediately, then pauses the worker for three seconds before the
            ' recomputation.
            RaiseEvent OnUpdateStatus(Me, New System.EventArgs)
            Thread.Sleep(3000)
            ' Runs after all saves. If it throws, the catch routes the error to doProcessError,
            ' even though the individual records have already been saved.
            rsync.ResyncIndukLampiran()

            ' Proses is Insert at this point, so doProcessDone leaves Button4 disabled.
            RaiseEvent OnProcessDone(Me, New System.EventArgs)

        Catch ex As Exception
            ExThread = ex
            RaiseEvent OnProcessError(Me, New System.EventArgs)
        Finally
            ' The Finally disposes rsync and closes both data access objects on both the success
            ' and the error path.
            rsync.Dispose()

            DASsp.Close()
            DASsp.Dispose()

            DAPbk.Close()
            DAPbk.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Timer1 is enabled only while a worker runs. Each tick pushes StatusThread and CurrPbValue to
    ''' the UI, including the per-record changes that workers make without raising events.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        RaiseEvent OnUpdateStatus(Me, New System.EventArgs)
    End Sub
End Class
End Namespace
