' Imports withholding slips for a PPh42 SPT from an Excel workbook, validates them and saves the
' valid ones to the database. Button1_Click finds the SPT header, Induk and the three attachments
' for the chosen year, month and revision. ParsingFile then checks the workbook and starts
' ThreadParsingFile, which turns each sheet row into a BuktiPotongA or BuktiPotongB through
' ConvertToTemplate and the two validators, and sorts the results into valid and invalid lists and
' tables. Button4 later starts ThreadImporBp, which saves the valid lists, gathers save failures
' and resyncs the Induk totals. Both worker threads share status, progress, tables and the last
' exception with the UI through fields, and report back through three events whose handlers
' marshal onto the UI thread.
Imports DataTemplate
Imports DataTemplate.PPh42
Imports DataExcel
Imports System.Threading
Imports DataAccess

Namespace PPh42
''' <summary>
''' Parse results stay in fields between the two runs, so the insert run always works on the lists
''' left by the most recent parse.
''' </summary>
Public Class ImporBp
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' ParsingFile and Button4_Click each put a new Thread here. Both buttons are disabled while it
    ''' runs, so no second run can be started from them until done or error re-enables Button1.
    ''' </summary>
    Private ThreadImport As Thread
    'Konstanta status
    Private Enum JnsProses
        Parsing = 0
        Insert = 1
    End Enum

    ''' <summary>
    ''' MaxPbValue sizes the progress bar. CurrPbValue is incremented once per processed row by the
    ''' worker thread and copied into the bar by doUpdateStatus, which clamps it to the bar's
    ''' Maximum.
    ''' </summary>
    Private MaxPbValue, CurrPbValue As Integer
    ''' <summary>
    ''' Last status text set by a worker thread; the label shows it on the next OnUpdateStatus,
    ''' whether the worker or Timer1 raised it.
    ''' </summary>
    Private StatusThread As String
    ''' <summary>
    ''' DtValid holds rows that passed parsing, and DtInvalidParsing holds failed rows plus an error
    ''' text in its extra keterror column. Both are rebuilt on each parse, and Button4_Click
    ''' replaces DtInvalidParsing, so after an insert it holds only save failures.
    ''' </summary>
    Private DtValid, DtInvalidParsing As DataTable
    ''' <summary>
    ''' Header loaded by Button1_Click. Its MasaPjk and ThnPjk bound slip dates in both validators,
    ''' and with RevNo they fill the period columns of every grid row.
    ''' </summary>
    Private TplHdr As DataTemplate.HeaderSpt
    Private TplIdk As DataTemplate.PPh42.IndukSpt
    ''' <summary>
    ''' IdLampiran comes from TplL2 for the withheld-slip sheets, including F113317, and from TplLS
    ''' for FAlihTnhBgn, FSewaTnhBgn and FJasaKonstruksi.
    ''' </summary>
    Private TplL2, TplL3, TplLS As DataTemplate.PPh42.LampiranSpt
    ''' <summary>
    ''' Set by either worker thread before it raises OnProcessError, so doProcessError can show it
    ''' on the UI thread.
    ''' </summary>
    Private ExThread As Exception
    ''' <summary>
    ''' ThreadParsingFile fills these lists. ThreadImporBp reads the valid lists and appends any
    ''' record that fails to save to the matching invalid list.
    ''' </summary>
    Private ListTmpBpAValid, ListTmpBpAInvalid As List(Of BuktiPotongA)
    ''' <summary>
    ''' BuktiPotongB is used only for the F113317 sheet; its rows are built inline in
    ''' ThreadParsingFile rather than by ConvertToTemplate.
    ''' </summary>
    Private ListTmpBpBValid, ListTmpBpBInvalid As List(Of BuktiPotongB)
    Private Proses As JnsProses

#Region "SECTION EVENT"
    ''' <summary>
    ''' Raised from the worker threads, and for status also by Timer1. The Handles clauses below
    ''' route each event to its do method, which does the UI work.
    ''' </summary>
    Public Event OnUpdateStatus As EventHandler
    Public Event OnProcessDone As EventHandler
    Public Event OnProcessError As EventHandler
    ''' <summary>
    ''' Runs on whichever thread raised the event, so marshalling is left to doUpdateStatus.
    ''' </summary>
    Private Sub UpdateStatus(sender As Object, e As EventArgs) Handles Me.OnUpdateStatus
        doUpdateStatus()
    End Sub
    Private Sub ProcessDone(sender As Object, e As EventArgs) Handles Me.OnProcessDone
        doProcessDone()
    End Sub
    Private Sub ProcessError(sender As Object, e As EventArgs) Handles Me.OnProcessError
        doProcessError()
    End Sub

    ''' <summary>
    ''' Parameterless delegate the three do methods use to re-enter themselves on the UI thread.
    ''' </summary>
    Delegate Sub MyDelegate()
    ''' <summary>
    ''' When a worker thread calls it, InvokeRequired is True and the method re-enters itself
    ''' through Invoke, which blocks the worker until the UI update ends. On the UI thread it copies
    ''' the shared status and progress fields into the controls.
    ''' </summary>
    Private Sub doUpdateStatus()
        If Me.InvokeRequired Then
            Dim d As New MyDelegate(AddressOf doUpdateStatus)
            Me.Invoke(d, New Object() {})
        Else
            LblStatus.Text = StatusThread

            ' ProgressBar rejects a Value above Maximum, and a parse sets Maximum one below the
            ' record count, so the last step overshoots. With 10 records Maximum is 9; CurrPbValue
            ' reaches 10 and is shown as 9.
            If CurrPbValue > ProgressBar1.Maximum Then
                ProgressBar1.Value = ProgressBar1.Maximum
            Else
                ProgressBar1.Value = CurrPbValue
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends either run on the UI thread: re-enables Button1, stops Timer1 and binds the result
    ''' tables to the two grids.
    ''' </summary>
    Private Sub doProcessDone()
        If Me.InvokeRequired Then
            Dim d As New MyDelegate(AddressOf doProcessDone)
            Me.Invoke(d, New Object() {})
        Else
            LblStatus.Text = " [SELESAI]"
            ProgressBar1.Value = ProgressBar1.Maximum
            Button1.Enabled = True
            Timer1.Enabled = False

            'Tampilkan di Layar Hasil Parsing 
            DataGridView1.DataSource = DtValid
            DataGridView1.Refresh()
            ' After an insert, DtValid still holds the parse result, so grid 1 keeps showing the
            ' rows sent for saving while grid 2 shows only the save failures.
            Label5.Text = "Data Bukti Potong (Valid) : " & DtValid.Rows.Count & " record"

            Label6.Text = "Data Bukti Potong (Invalid) : " & DtInvalidParsing.Rows.Count & " record"
            DataGridView2.DataSource = DtInvalidParsing
            DataGridView2.Refresh()

            ' Saving is only offered after parsing, when every parsed row passed validation. A
            ' single invalid row keeps Button4 disabled until the file is fixed and parsed again.
            If Proses = JnsProses.Parsing AndAlso DtInvalidParsing.Rows.Count = 0 Then
                Button4.Enabled = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Appends ERROR to the last status, re-enables Button1 and keeps Button4 off, so the user must
    ''' parse again before saving.
    ''' </summary>
    Private Sub doProcessError()
        If Me.InvokeRequired Then
            Dim d As New MyDelegate(AddressOf doProcessError)
            Me.Invoke(d, New Object() {})
        Else
            LblStatus.Text &= " ERROR"
            ProgressBar1.Value = ProgressBar1.Maximum
            Button1.Enabled = True
            Button4.Enabled = False
            Timer1.Enabled = False

            ShowError(ExThread)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Button4 starts disabled because nothing has been parsed yet. The year defaults to the
    ''' current year and the revision box to 0.
    ''' </summary>
    Private Sub ImporBp_Load(sender As Object, e As EventArgs) Handles Me.Load
        Button1.Enabled = True
        Button4.Enabled = False

        TextBox1.Text = ""
        TextBox2.Text = Today.Year

        LoadListMasa()

        TextBox4.Text = "0"
        Label5.Text = "Data Bukti Potong (Valid)"
        Label6.Text = "Data Bukti Potong (Invalid)"
    End Sub
    ''' <summary>
    ''' Fills twelve entries numbered 1 to 12, so the selected index plus one is the month number
    ''' used throughout Button1_Click.
    ''' </summary>
    Private Sub LoadListMasa()
        ComboBox1.Items.Clear()
        For n As Integer = 1 To 12
            ComboBox1.Items.Add(n & " - " & GetBulan(n))
        Next

        'Set Berdasarkan Masa Pajak ?
        ComboBox1.SelectedIndex = Today.Month - 1
    End Sub

    ''' <summary>
    ''' Checks that the SPT chosen by year, month and revision exists, has no PunyaPembetulan flag
    ''' and has an Induk. It then prepares the attachments, lets the user pick an .xlsx and starts
    ''' parsing. Every failed check shows a warning and returns before the file dialog opens.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim dlg As New OpenFileDialog
        Dim DAO As New DataAccess.HeaderSpt(ACCESS_FILE_PATH)
        Dim DAInduk As New DataAccess.PPh42.IndukSpt(ACCESS_FILE_PATH)
        Dim DALamp As New DataAccess.PPh42.LampiranSpt(ACCESS_FILE_PATH)

        ' Any exception lands in the Catch, including a CInt failure on a non-numeric year or
        ' revision box. The Finally disposes the three data-access objects on every exit,
        ' including the early Exit Sub returns.
        Try
            Proses = JnsProses.Parsing

            DAO.Open()
            ' The month is the list position plus one: index 2 gives month 3.
            If Not DAO.IsSptExists(JenisSPT.PPh42, CInt(TextBox2.Text), ComboBox1.SelectedIndex + 1, CInt(TextBox4.Text)) Then
                ShowWarning(String.Format("Data SPT untuk Masa Pajak {0}-{1} Pbtln ke-{2} tidak ditemukan !", ComboBox1.SelectedIndex + 1, TextBox2.Text, TextBox4.Text))
                Exit Sub
            End If
            TplHdr = DAO.GetHeaderSpt(JenisSPT.PPh42, CInt(TextBox2.Text), ComboBox1.SelectedIndex + 1, CInt(TextBox4.Text))
            If TplHdr.PunyaPembetulan Then
                ShowWarning(String.Format("Data SPT untuk Masa Pajak {0}-{1} Pbtln ke-{2} Tidak dapat  diubah !", ComboBox1.SelectedIndex + 1, TextBox2.Text, TextBox4.Text))
                Exit Sub
            End If

            'Periksa Induk Spt
            DAInduk.Open()
            If Not DAInduk.IsIndukExist(TplHdr.Id) Then
                ShowWarning(String.Format("Data Induk SPT untuk Masa Pajak {0}-{1} Pbtln ke-{2} tidak ditemukan !", ComboBox1.SelectedIndex + 1, TextBox2.Text, TextBox4.Text))
                Exit Sub
            End If
            ' The session SPT and the SPT menu switch to this header before the file dialog opens,
            ' so they stay switched even if the user cancels it.
            SESSION_SPT = TplHdr
            My.Forms.Main.TampilkanMenuSpt()
            TplIdk = DAInduk.GetInduk(TplHdr.Id)

            DALamp.Open()
            ' The three attachments are created on first import. Each Id is read with GetIdentity
            ' straight after its create call, before any other insert on DALamp, so it belongs to
            ' that attachment. TplL2 receives the withheld slips and TplLS the self-paid sheets.
            If Not DALamp.IsLampiranExist(TplHdr.Id, "2") Then
                TplL2 = New DataTemplate.PPh42.LampiranSpt
                TplL2.IdFormulir = "2"
                DALamp.CreateLampiranSpt(TplL2, TplHdr.Id)
                TplL2.Id = DALamp.GetIdentity
            Else
                TplL2 = DALamp.GetLampiranSpt(TplHdr.Id, "2")
            End If

            If Not DALamp.IsLampiranExist(TplHdr.Id, "18") Then
                TplL3 = New DataTemplate.PPh42.LampiranSpt
                TplL3.IdFormulir = "18"
                DALamp.CreateLampiranSpt(TplL3, TplHdr.Id)
                TplL3.Id = DALamp.GetIdentity
            Else
                TplL3 = DALamp.GetLampiranSpt(TplHdr.Id, "18")
            End If

            If Not DALamp.IsLampiranExist(TplHdr.Id, "13") Then
                TplLS = New DataTemplate.PPh42.LampiranSpt
                TplLS.IdFormulir = "13"
                DALamp.CreateLampiranSpt(TplLS, TplHdr.Id)
                TplLS.Id = DALamp.GetIdentity
            Else
                TplLS = DALamp.GetLampiranSpt(TplHdr.Id, "13")
            End If

            ' Cancelling the dialog leaves TextBox1 and the previous results unchanged.
            dlg.InitialDirectory = My.Application.Info.DirectoryPath
            dlg.Filter = "XLSX files (*.xlsx)|*.xlsx"
            dlg.RestoreDirectory = True
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                TextBox1.Text = dlg.FileName
                ' ParsingFile only starts the worker and returns, so the Finally disposes the
                ' data-access objects while parsing runs. The worker needs only TplHdr and the
                ' attachment Ids already copied into fields.
                ParsingFile()
            End If

        Catch ex As Exception
            ShowError(ex)
        Finally
            DAO.Dispose()
            DAInduk.Dispose()
            DALamp.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. It checks the workbook signature and counts records with its own
    ''' MsExcel instance, sets up progress and empty result tables, then hands the path to
    ''' ThreadParsingFile, which opens the workbook again.
    ''' </summary>
    Private Sub ParsingFile()
        Dim Excel As New MsExcel(TextBox1.Text)

        Try
            Excel.Open()
            ' A workbook without the expected signature stops here, before any button or timer
            ' state changes.
            If Not (Excel.CekSignImporBp) Then
                Throw New Exception("Format Excel Tidak Dikenali !")
            End If

            MaxPbValue = Excel.GetCountAllRecordBp
            Excel.Close()

            ' Math.Max keeps Maximum at 0 for an empty workbook, where MaxPbValue - 1 would be -1.
            ProgressBar1.Maximum = Math.Max(MaxPbValue - 1, 0)
            ProgressBar1.Value = 0
            CurrPbValue = 0

            ' Both buttons stay off until doProcessDone or doProcessError runs; Timer1 keeps the
            ' status label refreshing meanwhile.
            Button1.Enabled = False
            Button4.Enabled = False
            Timer1.Enabled = True

            'siapkan tabel tampungan data valid/invalid
            DtValid = New DataTable
            ' Column order is fixed because both workers fill rows from string arrays by position.
            ' kdBp gets the sheet name, baris the row label, and the last two columns the amounts,
            ' converted from string to Double. Adding or moving a column means changing those
            ' arrays too.
            DtValid.Columns.Add("kdBp", GetType(String))
            DtValid.Columns.Add("baris", GetType(String))
            DtValid.Columns.Add("msPjk", GetType(String))
            DtValid.Columns.Add("thPjk", GetType(String))
            DtValid.Columns.Add("rev", GetType(String))
            DtValid.Columns.Add("npwp", GetType(String))
            DtValid.Columns.Add("kdId", GetType(String))
            DtValid.Columns.Add("nomorId", GetType(String))
            DtValid.Columns.Add("nama", GetType(String))
            DtValid.Columns.Add("alamat", GetType(String))
            DtValid.Columns.Add("nomor", GetType(String))
            DtValid.Columns.Add("tanggal", GetType(String))
            DtValid.Columns.Add("jmlBruto", GetType(Double))
            DtValid.Columns.Add("jmlPPh", GetType(Double))

            DtInvalidParsing = New DataTable
            DtInvalidParsing.Columns.Add("kdBp", GetType(String))
            DtInvalidParsing.Columns.Add("baris", GetType(String))
            DtInvalidParsing.Columns.Add("msPjk", GetType(String))
            DtInvalidParsing.Columns.Add("thPjk", GetType(String))
            DtInvalidParsing.Columns.Add("rev", GetType(String))
            DtInvalidParsing.Columns.Add("npwp", GetType(String))
            DtInvalidParsing.Columns.Add("kdId", GetType(String))
            DtInvalidParsing.Columns.Add("nomorId", GetType(String))
            DtInvalidParsing.Columns.Add("nama", GetType(String))
            DtInvalidParsing.Columns.Add("alamat", GetType(String))
            DtInvalidParsing.Columns.Add("nomor", GetType(String))
            DtInvalidParsing.Columns.Add("tanggal", GetType(String))
            DtInvalidParsing.Columns.Add("jmlBruto", GetType(Double))
            DtInvalidParsing.Columns.Add("jmlPPh", GetType(Double))
            ' Extra column for the validation or exception message; it is index 14 in the arrays
            ' that fill this table.
            DtInvalidParsing.Columns.Add("keterror", GetType(String))


            ' Thread.Start passes the path as an Object. The Finally below disposes only this
            ' method's MsExcel, not the one the thread creates.
            ThreadImport = New Thread(AddressOf ThreadParsingFile)
            ThreadImport.Name = "ParsingFile"
            ThreadImport.Start(TextBox1.Text)

        Catch ex As Exception
            ShowError(ex)
        Finally
            Excel.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Each sheet name selects a fixed column layout. DBNull cells are first replaced in the row
    ''' itself, with "" for text and "0" for amounts, so later CDbl calls and numeric assignments
    ''' see a value. A line's tax is Math.Floor(Bruto * Tarif / 100): a Bruto of 1,000,005 with a
    ''' Tarif of 10 gives Floor(100000.5) = 100000.
    ''' </summary>
    Private Function ConvertToTemplate(ByVal JnsBp As String, ByVal r As DataRow) As BuktiPotongA
        Dim Tpl As New BuktiPotongA
        Dim DtlBp As DetilBuktiPotongA
        Dim tmpBruto, tmpPPh As Double

        tmpBruto = 0
        tmpPPh = 0

        ' One-line slip. The line is always added, with its description from column 5 and its
        ' amount from column 6; a zero amount is left for ValidasiTmpBpA to reject.
        If JnsBp = "F113309" Then
            r(0) = If(IsDBNull(r(0)), "", r(0))
            r(1) = If(IsDBNull(r(1)), "", r(1))
            r(2) = If(IsDBNull(r(2)), "", r(2))
            r(3) = If(IsDBNull(r(3)), "", r(3))
            r(4) = If(IsDBNull(r(4)), "", r(4))
            r(5) = If(IsDBNull(r(5)), "", r(5))
            r(6) = If(IsDBNull(r(6)), "0", r(6))

            Tpl.IdLampiran = TplL2.Id
            Tpl.IdFormulir = "4"

            Tpl.Npwp = r(0)
            Tpl.Nama = r(1)
            Tpl.Alamat = r(2)
            Tpl.DetilBp = New List(Of DetilBuktiPotongA)

            DtlBp = New DetilBuktiPotongA
            DtlBp.IdJenisPenghasilan = 1
            DtlBp.Uraian = r(5)
            DtlBp.Bruto = r(6)
            DtlBp.Tarif = TARIF42.Undian
            DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
            Tpl.DetilBp.Add(DtlBp)

            Tpl.JumlahBruto = DtlBp.Bruto
            Tpl.JumlahPPh = DtlBp.PPh

            Tpl.Nomor = r(3)
            Tpl.Tanggal = r(4)

        ElseIf JnsBp = "F113310" Then
            ' Up to eight income lines, one per amount column. A line is added only when its
            ' amount is above 0, and the slip totals are the sums. For example, 1000 in column 5,
            ' 0 in column 7 and 500 in column 9 give two lines and a JumlahBruto of 1500.
            r(0) = If(IsDBNull(r(0)), "", r(0))     'Npwp
            r(1) = If(IsDBNull(r(1)), "", r(1))     'Nama
            r(2) = If(IsDBNull(r(2)), "", r(2))     'Alamat
            r(3) = If(IsDBNull(r(3)), "", r(3))     'No Bukti Pptng
            r(4) = If(IsDBNull(r(4)), "", r(4))     'Tanggal
            r(5) = If(IsDBNull(r(5)), "0", r(5))    'IdDpRphNb
            r(6) = If(IsDBNull(r(6)), "", r(6))     'Opsi 1
            r(7) = If(IsDBNull(r(7)), "0", r(7))    'IdDRPFwrd
            r(8) = If(IsDBNull(r(8)), "", r(8))     'Opsi 2
            r(9) = If(IsDBNull(r(9)), "0", r(9))    'IdDRTPFwrd
            r(10) = If(IsDBNull(r(10)), "", r(10))     'Opsi 3
            r(11) = If(IsDBNull(r(11)), "0", r(11))    'IdBCD
            r(12) = If(IsDBNull(r(12)), "", r(12))     'Opsi 4
            r(13) = If(IsDBNull(r(13)), "0", r(13))    'IdTBgn
            r(14) = If(IsDBNull(r(14)), "", r(14))     'Opsi 5
            r(15) = If(IsDBNull(r(15)), "0", r(15))    'IdSBI
            r(16) = If(IsDBNull(r(16)), "0", r(16))    'IdJsGr
            r(17) = If(IsDBNull(r(17)), "", r(17))    'Tapera Uraian
            r(18) = If(IsDBNull(r(18)), "0", r(18))    'Tapera Nilai

            Tpl.IdLampiran = TplL2.Id
            Tpl.IdFormulir = "5"
            Tpl.Npwp = r(0)
            Tpl.Nama = r(1)
            Tpl.Alamat = r(2)
            Tpl.DetilBp = New List(Of DetilBuktiPotongA)

            If CDbl(r(5)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 2
                DtlBp.Uraian = "Deposito Rupiah"
                DtlBp.Bruto = r(5)
                DtlBp.Tarif = TARIF42.BungaDeposito
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                DtlBp.Opsi = r(6).ToString.Trim
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            If CDbl(r(7)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 3
                DtlBp.Uraian = "Deposito Rupiah Dengan Premi Forward"
                DtlBp.Bruto = r(7)
                DtlBp.Tarif = TARIF42.BungaDeposito
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                DtlBp.Opsi = r(8).ToString.Trim
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            If CDbl(r(9)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 4
                DtlBp.Uraian = "Deposito Rupiah Tanpa Premi Forward"
                DtlBp.Bruto = r(9)
                DtlBp.Tarif = TARIF42.BungaDeposito
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                DtlBp.Opsi = r(10).ToString.Trim
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            If CDbl(r(11)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 5
                DtlBp.Uraian = "Sertifikat Deposito"
                DtlBp.Bruto = r(11)
                DtlBp.Tarif = TARIF42.BungaDeposito
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                DtlBp.Opsi = r(12).ToString.Trim
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            If CDbl(r(13)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 6
                DtlBp.Uraian = "Tabungan"
                DtlBp.Bruto = r(13)
                DtlBp.Tarif = TARIF42.BungaDeposito
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                DtlBp.Opsi = r(14).ToString.Trim
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            If CDbl(r(15)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 7
                DtlBp.Uraian = "SBI"
                DtlBp.Bruto = r(15)
                DtlBp.Tarif = TARIF42.BungaDeposito
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            If CDbl(r(16)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 8
                DtlBp.Uraian = "Jasa Giro"
                DtlBp.Bruto = r(16)
                DtlBp.Tarif = TARIF42.BungaDeposito
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            ' Column 17 supplies the description and column 18 the amount; the line uses the same
            ' rate as the deposit lines.
            If CDbl(r(18)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 9
                DtlBp.Uraian = r(17).ToString.Trim
                DtlBp.Bruto = r(18)
                DtlBp.Tarif = TARIF42.BungaDeposito
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            Tpl.JumlahBruto = tmpBruto
            Tpl.JumlahPPh = tmpPPh
            Tpl.Nomor = r(3)
            Tpl.Tanggal = r(4)

        ElseIf JnsBp = "F113311" Then
            ' Two possible lines, each with its own rate. A row with both amounts at 0 yields no
            ' lines and a zero total, which ValidasiTmpBpA rejects.
            r(0) = If(IsDBNull(r(0)), "", r(0))     'Npwp
            r(1) = If(IsDBNull(r(1)), "", r(1))     'Nama
            r(2) = If(IsDBNull(r(2)), "", r(2))     'Alamat
            r(3) = If(IsDBNull(r(3)), "", r(3))     'No Bukti Pptng
            r(4) = If(IsDBNull(r(4)), "", r(4))     'Tanggal
            r(5) = If(IsDBNull(r(5)), "0", r(5))    'IdSprdh
            r(6) = If(IsDBNull(r(6)), "0", r(6))    'IdBkSprdh

            Tpl.IdLampiran = TplL2.Id
            Tpl.IdFormulir = "6"
            Tpl.Npwp = r(0)
            Tpl.Nama = r(1)
            Tpl.Alamat = r(2)
            Tpl.DetilBp = New List(Of DetilBuktiPotongA)

            If CDbl(r(5)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 10
                DtlBp.Uraian = "Saham Pendiri"
                DtlBp.Bruto = r(5)
                DtlBp.Tarif = TARIF42.SahamPendiri
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            If CDbl(r(6)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 11
                DtlBp.Uraian = "Bukan Saham Pendiri"
                DtlBp.Bruto = r(6)
                DtlBp.Tarif = TARIF42.SahamBukanPendiri
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            Tpl.JumlahBruto = tmpBruto
            Tpl.JumlahPPh = tmpPPh
            Tpl.Nomor = r(3)
            Tpl.Tanggal = r(4)

        ElseIf JnsBp = "F113312" Then
            ' In this layout the slip number and date sit in columns 5 and 6, after NOP and
            ' location in 3 and 4, unlike the other withheld-slip layouts.
            r(0) = If(IsDBNull(r(0)), "", r(0))         'Npwp
            r(1) = If(IsDBNull(r(1)), "", r(1))         'Nama
            r(2) = If(IsDBNull(r(2)), "", r(2))         'Alamat
            r(3) = If(IsDBNull(r(3)), "", r(3))         'Nop
            r(4) = If(IsDBNull(r(4)), "", r(4))         'Lokasi
            r(5) = If(IsDBNull(r(5)), "", r(5))         'Nomor
            r(6) = If(IsDBNull(r(6)), "", r(6))         'Tanggal
            r(7) = If(IsDBNull(r(7)), "0", r(7))        'IdSwaTnhBgn

            Tpl.IdLampiran = TplL2.Id
            Tpl.IdFormulir = "7"
            Tpl.Npwp = r(0)
            Tpl.Nama = r(1)
            Tpl.Alamat = r(2)
            Tpl.Nop = r(3)
            Tpl.Lokasi = r(4)
            Tpl.DetilBp = New List(Of DetilBuktiPotongA)

            DtlBp = New DetilBuktiPotongA
            DtlBp.IdJenisPenghasilan = 12
            DtlBp.Uraian = "Sewa Tanah Bangunan"
            DtlBp.Bruto = r(7)
            DtlBp.Tarif = TARIF42.SewaTanah
            DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
            DtlBp.Opsi = ""
            Tpl.DetilBp.Add(DtlBp)

            Tpl.JumlahBruto = DtlBp.Bruto
            Tpl.JumlahPPh = DtlBp.PPh
            Tpl.Nomor = r(5)
            Tpl.Tanggal = r(6)

        ElseIf JnsBp = "F113316" Then
            ' Five conditional lines. Only the last two read an option column (9 and 11), and
            ' ValidasiTmpBpA checks that column against Perencanaan or Pengawasan.
            r(0) = If(IsDBNull(r(0)), "", r(0))         'Npwp
            r(1) = If(IsDBNull(r(1)), "", r(1))         'Nama
            r(2) = If(IsDBNull(r(2)), "", r(2))         'Alamat
            r(3) = If(IsDBNull(r(3)), "", r(3))         'Nomor
            r(4) = If(IsDBNull(r(4)), "", r(4))         'Tanggal
            r(5) = If(IsDBNull(r(5)), "0", r(5))        'IdJsKonPlkHrg
            r(6) = If(IsDBNull(r(6)), "0", r(6))        'IdJsKonPlkTdkKlf
            r(7) = If(IsDBNull(r(7)), "0", r(7))        'IdJsKonPlkLain
            r(8) = If(IsDBNull(r(8)), "0", r(8))        'IdJsKon
            r(9) = If(IsDBNull(r(9)), "", r(9))         'Opsi
            r(10) = If(IsDBNull(r(10)), "0", r(10))     'IdJsKon
            r(11) = If(IsDBNull(r(11)), "", r(11))      'Opsi


            Tpl.IdLampiran = TplL2.Id
            Tpl.IdFormulir = "8"
            Tpl.Npwp = r(0)
            Tpl.Nama = r(1)
            Tpl.Alamat = r(2)
            Tpl.DetilBp = New List(Of DetilBuktiPotongA)

            If CDbl(r(5)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 13
                DtlBp.Uraian = "Jasa Pelaksanaan Konstruksi oleh Penyedia Jasa Dengan Kualifikasi Usaha Kecil"
                DtlBp.Bruto = r(5)
                DtlBp.Tarif = TARIF42.JaskonPelaksanaKecil
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            If CDbl(r(6)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 14
                DtlBp.Uraian = "Jasa Pelaksanaan Konstruksi oleh Penyedia Jasa yang Tidak Memiliki Kualifikasi Usaha"
                DtlBp.Bruto = r(6)
                DtlBp.Tarif = TARIF42.JaskonPelaksanaNonKualifikasi
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            If CDbl(r(7)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 15
                DtlBp.Uraian = "Jasa Pelaksanaan Konstruksi Selain Angka 1 dan Angka 2 di Atas"
                DtlBp.Bruto = r(7)
                DtlBp.Tarif = TARIF42.JaskonPelaksanaLainnya
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            If CDbl(r(8)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 16
                DtlBp.Uraian = "Jasa Perencanaan atau Pengawasan Konstruksi oleh Penyedia Jasa yang Memiliki Kualifikasi Usaha"
                DtlBp.Bruto = r(8)
                DtlBp.Tarif = TARIF42.JaskonPerencana
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                DtlBp.Opsi = r(9).ToString.Trim
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            If CDbl(r(10)) > 0 Then
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 17
                DtlBp.Uraian = "Jasa Perencanaan atau Pengawasan Konstruksi oleh Penyedia Jasa yang Tidak Memiliki Kualifikasi Usaha"
                DtlBp.Bruto = r(10)
                DtlBp.Tarif = TARIF42.JaskonPerencanaNonKualifikasi
                DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
                DtlBp.Opsi = r(11).ToString.Trim
                Tpl.DetilBp.Add(DtlBp)
                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            Tpl.JumlahBruto = tmpBruto
            Tpl.JumlahPPh = tmpPPh

            Tpl.Nomor = r(3)
            Tpl.Tanggal = r(4)

        ElseIf JnsBp = "F113317" Then

        ElseIf JnsBp = "F113319" Then
            ' One-line slip at the Koperasi rate, built like the other one-line layouts.
            r(0) = If(IsDBNull(r(0)), "", r(0))         'Npwp
            r(1) = If(IsDBNull(r(1)), "", r(1))         'Nama
            r(2) = If(IsDBNull(r(2)), "", r(2))         'Alamat
            r(3) = If(IsDBNull(r(3)), "", r(3))         'Nomor
            r(4) = If(IsDBNull(r(4)), "", r(4))         'Tanggal
            r(5) = If(IsDBNull(r(5)), "0", r(5))        'Bunga Simpanan

            Tpl.IdLampiran = TplL2.Id
            Tpl.IdFormulir = "10"
            Tpl.Npwp = r(0)
            Tpl.Nama = r(1)
            Tpl.Alamat = r(2)
            Tpl.DetilBp = New List(Of DetilBuktiPotongA)

            DtlBp = New DetilBuktiPotongA
            DtlBp.IdJenisPenghasilan = 18
            DtlBp.Uraian = "Bunga Simpanan Koperasi"
            DtlBp.Bruto = r(5)
            DtlBp.Tarif = TARIF42.Koperasi
            DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
            Tpl.DetilBp.Add(DtlBp)
            Tpl.JumlahBruto = DtlBp.Bruto
            Tpl.JumlahPPh = DtlBp.PPh
            Tpl.Nomor = r(3)
            Tpl.Tanggal = r(4)

        ElseIf JnsBp = "F113321" Then
            r(0) = If(IsDBNull(r(0)), "", r(0))         'Npwp
            r(1) = If(IsDBNull(r(1)), "", r(1))         'Nama
            r(2) = If(IsDBNull(r(2)), "", r(2))         'Alamat
            r(3) = If(IsDBNull(r(3)), "", r(3))         'Nomor
            r(4) = If(IsDBNull(r(4)), "", r(4))         'Tanggal
            r(5) = If(IsDBNull(r(5)), "0", r(5))        'Dividen DN

            Tpl.IdLampiran = TplL2.Id
            Tpl.IdFormulir = "11"
            Tpl.Npwp = r(0)
            Tpl.Nama = r(1)
            Tpl.Alamat = r(2)
            Tpl.DetilBp = New List(Of DetilBuktiPotongA)

            DtlBp = New DetilBuktiPotongA
            DtlBp.IdJenisPenghasilan = 19
            DtlBp.Uraian = "Deviden Dalam Negeri"
            DtlBp.Bruto = r(5)
            DtlBp.Tarif = TARIF42.Deviden
            DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
            Tpl.DetilBp.Add(DtlBp)
            Tpl.JumlahBruto = DtlBp.Bruto
            Tpl.JumlahPPh = DtlBp.PPh
            Tpl.Nomor = r(3)
            Tpl.Tanggal = r(4)

        ElseIf JnsBp = "PP23" Then
            r(0) = If(IsDBNull(r(0)), "", r(0))         'Npwp
            r(1) = If(IsDBNull(r(1)), "", r(1))         'Nama
            r(2) = If(IsDBNull(r(2)), "", r(2))         'Alamat
            r(3) = If(IsDBNull(r(3)), "", r(3))         'Nomor
            r(4) = If(IsDBNull(r(4)), "", r(4))         'Tanggal
            r(5) = If(IsDBNull(r(5)), "0", r(5))        'IdPp23KeLainnya

            Tpl.IdLampiran = TplL2.Id
            Tpl.IdFormulir = "16"
            Tpl.Npwp = r(0)
            Tpl.Nama = r(1)
            Tpl.Alamat = r(2)
            Tpl.DetilBp = New List(Of DetilBuktiPotongA)

            DtlBp = New DetilBuktiPotongA
            DtlBp.IdJenisPenghasilan = 25
            DtlBp.Uraian = "PP23"
            DtlBp.Bruto = r(5)
            DtlBp.Tarif = TARIF42.Pp23
            DtlBp.PPh = Math.Floor(DtlBp.Bruto * DtlBp.Tarif / 100)
            Tpl.DetilBp.Add(DtlBp)
            Tpl.JumlahBruto = DtlBp.Bruto
            Tpl.JumlahPPh = DtlBp.PPh
            Tpl.Nomor = r(3)
            Tpl.Tanggal = r(4)

        ElseIf JnsBp = "FAlihTnhBgn" Then
            ' Self-paid layouts start here. The payer is the profile taxpayer rather than a column
            ' of the row, and the tax is read from the sheet and only rounded down, so Tarif is
            ' stored but takes no part in the amount.
            r(0) = If(IsDBNull(r(0)), "", r(0))     'Nomor Bukti Pptng
            r(1) = If(IsDBNull(r(1)), "", r(1))     'Tanggal Bukti Pptng
            r(2) = If(IsDBNull(r(2)), "0", r(2))    'Nilai Bruto
            r(3) = If(IsDBNull(r(3)), "0", r(3))    'Nilai PPh

            Tpl.IdLampiran = TplLS.Id
            Tpl.IdFormulir = "12"
            Tpl.Npwp = PROFILE_WP.Npwp
            Tpl.Nama = PROFILE_WP.Nama
            Tpl.Alamat = PROFILE_WP.Alamat
            Tpl.DetilBp = New List(Of DetilBuktiPotongA)

            DtlBp = New DetilBuktiPotongA
            DtlBp.IdJenisPenghasilan = 24
            DtlBp.Uraian = "Pengalihan Hak Atas Tanah / Bangunan (Menyetor Sendiri)"
            DtlBp.Bruto = r(2)
            DtlBp.Tarif = TARIF42.SewaTanah
            DtlBp.PPh = Math.Floor(r(3))
            Tpl.DetilBp.Add(DtlBp)

            Tpl.JumlahBruto = DtlBp.Bruto
            Tpl.JumlahPPh = DtlBp.PPh
            Tpl.Nomor = r(0)
            Tpl.Tanggal = r(1)


        ElseIf JnsBp = "FSewaTnhBgn" Then
            ' Same pattern as FAlihTnhBgn, with NOP and location first; the sheet's tax in column
            ' 5 is floored, not recomputed.
            r(0) = If(IsDBNull(r(0)), "", r(0))     'Nop
            r(1) = If(IsDBNull(r(1)), "", r(1))     'Lokasi
            r(2) = If(IsDBNull(r(2)), "", r(2))     'Nomor
            r(3) = If(IsDBNull(r(3)), "", r(3))     'Tanggal
            r(4) = If(IsDBNull(r(4)), "0", r(4))    'Nilai Bruto
            r(5) = If(IsDBNull(r(5)), "0", r(5))    'Nilai PPh

            Tpl.IdLampiran = TplLS.Id
            Tpl.IdFormulir = "14"
            Tpl.Npwp = PROFILE_WP.Npwp
            Tpl.Nama = PROFILE_WP.Nama
            Tpl.Alamat = PROFILE_WP.Alamat
            Tpl.Nop = r(0)
            Tpl.Lokasi = r(1)
            Tpl.DetilBp = New List(Of DetilBuktiPotongA)

            DtlBp = New DetilBuktiPotongA
            DtlBp.IdJenisPenghasilan = 20
            DtlBp.Uraian = "Persewaan Tanah dan/atau Bangunan (Menyetor Sendiri)"
            DtlBp.Bruto = r(4)
            DtlBp.Tarif = TARIF42.SewaTanah
            DtlBp.PPh = Math.Floor(r(5))
            Tpl.DetilBp.Add(DtlBp)

            Tpl.JumlahBruto = DtlBp.Bruto
            Tpl.JumlahPPh = DtlBp.PPh
            Tpl.Nomor = r(2)
            Tpl.Tanggal = r(3)

        ElseIf JnsBp = "FJasaKonstruksi" Then
            r(0) = If(IsDBNull(r(0)), "", r(0))     'Nomor
            r(1) = If(IsDBNull(r(1)), "", r(1))     'Tanggal
            r(2) = If(IsDBNull(r(2)), "0", r(2))    'Bruto Pelaksanaan
            r(3) = If(IsDBNull(r(3)), "0", r(3))    'PPh Pelaksanaan
            r(4) = If(IsDBNull(r(4)), "0", r(4))    'Bruto Perencanaan
            r(5) = If(IsDBNull(r(5)), "0", r(5))    'PPh Perencanaan
            r(6) = If(IsDBNull(r(6)), "0", r(6))    'Bruto Pengawasan
            r(7) = If(IsDBNull(r(7)), "0", r(7))    'PPh Pengawasan

            Tpl.IdLampiran = TplLS.Id
            Tpl.IdFormulir = "15"
            Tpl.Npwp = PROFILE_WP.Npwp
            Tpl.Nama = PROFILE_WP.Nama
            Tpl.Alamat = PROFILE_WP.Alamat
            Tpl.DetilBp = New List(Of DetilBuktiPotongA)

            ' A line is kept when either its amount or its tax is above 0, so a row with tax but a
            ' zero amount still produces a line. ValidasiTmpBpA then rejects the slip if the total
            ' amount is 0 or below the total tax.
            If CDbl(r(2)) > 0 Or CDbl(r(3)) > 0 Then 'Ada Nilai - Nilai
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 21
                DtlBp.Uraian = "Jasa Pelaksanaan Konstruksi (Menyetor Sendiri)"
                DtlBp.Bruto = r(2)
                DtlBp.Tarif = TARIF42.JaskonPelaksanaLainnya
                DtlBp.PPh = Math.Floor(r(3))
                Tpl.DetilBp.Add(DtlBp)

                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            If CDbl(r(4)) > 0 Or CDbl(r(5)) > 0 Then 'Ada Nilai - Nilai
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 22
                DtlBp.Uraian = "Jasa Perencanaan Konstruksi (Menyetor Sendiri)"
                DtlBp.Bruto = r(4)
                DtlBp.Tarif = TARIF42.JaskonPerencana
                DtlBp.PPh = Math.Floor(r(5))
                Tpl.DetilBp.Add(DtlBp)

                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            If CDbl(r(6)) > 0 Or CDbl(r(7)) > 0 Then 'Ada Nilai - Nilai
                DtlBp = New DetilBuktiPotongA
                DtlBp.IdJenisPenghasilan = 23
                DtlBp.Uraian = "Jasa Pengawasan Konstruksi (Menyetor Sendiri)"
                DtlBp.Bruto = r(6)
                DtlBp.Tarif = TARIF42.JaskonPerencana
                DtlBp.PPh = Math.Floor(r(7))
                Tpl.DetilBp.Add(DtlBp)

                tmpBruto += DtlBp.Bruto
                tmpPPh += DtlBp.PPh
            End If

            Tpl.JumlahBruto = tmpBruto
            Tpl.JumlahPPh = tmpPPh
            Tpl.Nomor = r(0)
            Tpl.Tanggal = r(1)
        End If

        ' These fields are set after the branch for every layout. A sheet name that adds nothing
        ' above returns a slip with only these set; F113317 rows never reach this method because
        ' ThreadParsingFile builds them as BuktiPotongB.
        Tpl.KodeId = 0
        Tpl.NomorIdentitas = ""
        Tpl.NpwpPemotong = PROFILE_WP.NpwpBp
        Tpl.NamaPemotong = PROFILE_WP.NamaBp

        Return Tpl
    End Function

    ''' <summary>
    ''' Checks a BuktiPotongB in order and stops at the first failure, leaving its message in
    ''' msgRecordInvalid. The rules are: slip number present, NPWP present, NPWP accepted by
    ''' IsNPWPValid after Npwp9, a date ValidasiTanggal accepts, and a date ValidasiTanggalBp allows
    ''' for the SPT period. Amounts are not checked here.
    ''' </summary>
    Private Function ValidasiTmpBpB(ByVal tpl As BuktiPotongB, ByRef msgRecordInvalid As String) As Boolean
        If tpl.Nomor.Trim = "" Then
            msgRecordInvalid = "Nomor Bukti Potong tidak boleh kosong."
            Return False
        End If

        If RemoveFormatNpwp(tpl.Npwp).Trim = "" Then
            msgRecordInvalid = "NPWP tidak boleh kosong !"
            Return False
        End If

        If Not IsNPWPValid(Npwp9(tpl.Npwp), "", "") Then
            msgRecordInvalid = "NPWP tidak valid !"
            Return False
        End If

        ' The date is split on "/" into parts for ValidasiTanggal; ValidasiTanggalBp then compares
        ' the same parts with the header's MasaPjk and ThnPjk.
        Dim arrTgl() As String = tpl.Tanggal.Split("/")
        If Not ValidasiTanggal(arrTgl) Then
            msgRecordInvalid = "Tanggal tidak valid."
            Return False
        End If

        If Not ValidasiTanggalBp(arrTgl, TplHdr.MasaPjk, TplHdr.ThnPjk) Then
            msgRecordInvalid = "Tanggal Bukti Potong tidak valid."
            Return False
        End If

        msgRecordInvalid = ""
        Return True
    End Function

    ''' <summary>
    ''' Returns False with a message at the first failing rule, in this order: number, NPWP, amount
    ''' not 0 and not below the tax, a rule chosen by sheet group, the date, and finally option or
    ''' NOP checks for particular sheets.
    ''' </summary>
    Private Function ValidasiTmpBpA(ByVal JnsBp As String, ByVal tpl As BuktiPotongA, ByRef msgRecordInvalid As String) As Boolean
        msgRecordInvalid = ""
        If tpl.Nomor.Trim = "" Then
            msgRecordInvalid = "Nomor Bukti Potong tidak boleh kosong."
            Return False
        End If

        If RemoveFormatNpwp(tpl.Npwp).Trim = "" Then
            msgRecordInvalid = "NPWP tidak boleh kosong !"
            Return False
        End If

        If Not IsNPWPValid(Npwp9(tpl.Npwp), "", "") Then
            msgRecordInvalid = "NPWP tidak valid !"
            Return False
        End If

        If tpl.JumlahBruto = 0 Then
            msgRecordInvalid = "Jumlah Bruto tidak boleh 0 !"
            Return False
        End If

        ' For example, JumlahBruto 1000 with JumlahPPh 1500 fails here; equal values pass.
        If tpl.JumlahBruto < tpl.JumlahPPh Then
            msgRecordInvalid = "Jumlah Bruto tidak boleh lebih kecil dari PPh !"
            Return False
        End If

        ' On withheld-slip sheets the withheld NPWP, with formatting removed, may not equal the
        ' filer's own NPWP. Self-paid sheets must instead carry a nonzero tax, since that value
        ' comes straight from the sheet.
        If JnsBp = "F113309" Or JnsBp = "F113310" Or JnsBp = "F113311" Or JnsBp = "F113312" Or JnsBp = "F113316" Or JnsBp = "F113317" Or JnsBp = "F113319" Or JnsBp = "F113321" Or JnsBp = "PP23" Then
            If PROFILE_WP.Npwp = RemoveFormatNpwp(tpl.Npwp).Trim Then
                msgRecordInvalid = "NPWP yang dipotong tidak boleh sama dengan NPWP pemotong !"
                Return False
            End If
        Else
            If tpl.JumlahPPh = 0 Then
                msgRecordInvalid = "Jumlah PPh tidak boleh 0 !"
                Return False
            End If
        End If

        Dim arrTgl() As String = tpl.Tanggal.Split("/")
        If Not ValidasiTanggal(arrTgl) Then
            msgRecordInvalid = "Tanggal tidak valid."
            Return False
        End If

        If Not ValidasiTanggalBp(arrTgl, TplHdr.MasaPjk, TplHdr.ThnPjk) Then
            msgRecordInvalid = "Tanggal Bukti Potong tidak valid."
            Return False
        End If

        ' Unlike the earlier checks, every bad option line is reported: messages are appended with
        ' separators before returning False.
        If JnsBp = "F113310" Then
            Dim IsValid As Boolean = True
            For Each DtlBp As DetilBuktiPotongA In tpl.DetilBp
                If ((DtlBp.IdJenisPenghasilan = 2 _
                  Or DtlBp.IdJenisPenghasilan = 3 _
                  Or DtlBp.IdJenisPenghasilan = 4 _
                  Or DtlBp.IdJenisPenghasilan = 5 _
                  Or DtlBp.IdJenisPenghasilan = 6) _
                  And DtlBp.Bruto > 0) _
                  And DtlBp.Opsi.Trim <> "DN" _
                  And DtlBp.Opsi.Trim <> "LN" Then

                    msgRecordInvalid &= "Opsi " & DtlBp.Uraian & "  (DN/LN) Tidak Dikenali; "
                    IsValid = False
                End If
            Next
            If Not IsValid Then Return False

        ElseIf JnsBp = "F113312" Or JnsBp = "FSewaTnhBgn" Then
            ' F113312 and FSewaTnhBgn both fill Nop and Lokasi in ConvertToTemplate, and both
            ' fields must be non-blank.
            If tpl.Nop.Trim = "" Then
                msgRecordInvalid = "NOP Wajib Diisi."
                Return False
            End If

            If tpl.Lokasi.Trim = "" Then
                msgRecordInvalid = "Lokasi Wajib Diisi."
                Return False
            End If
        ElseIf JnsBp = "F113316" Then
            Dim IsValid As Boolean = True
            For Each DtlBp As DetilBuktiPotongA In tpl.DetilBp
                If ((DtlBp.IdJenisPenghasilan = 16 _
                  Or DtlBp.IdJenisPenghasilan = 17) _
                  And DtlBp.Bruto > 0) _
                  And DtlBp.Opsi.Trim.ToUpper <> "PENGAWASAN" _
                  And DtlBp.Opsi.Trim.ToUpper <> "PERENCANAAN" Then

                    msgRecordInvalid &= "Opsi " & DtlBp.Uraian & "  (Perencanaan/Pengawasan) Tidak Dikenali; "
                    IsValid = False
                End If
            Next
            If Not IsValid Then Return False
        End If

        ' Clears text left in the ByRef variable by an earlier call before reporting success.
        msgRecordInvalid = ""
        Return True
    End Function

    ''' <summary>
    ''' Runs on the worker thread. It reads each listed sheet in a fixed order, converts and
    ''' validates every row, then copies the four lists into DtValid and DtInvalidParsing. A failure
    ''' on one row is logged and stored as an invalid row so the loop goes on; an exception outside
    ''' the row loops, such as an unreadable workbook, ends the run through OnProcessError.
    ''' </summary>
    Private Sub ThreadParsingFile(ByVal FilePath As String)
        'siapkan Engine Excel Reader
        Dim Excel As New MsExcel(FilePath)
        Dim msgInvalidRec As String = ""

        Try
            StatusThread = "Mengakses file..."
            RaiseEvent OnUpdateStatus(Me, New EventArgs)

            Excel.Open()

            ' This order is the order rows appear within each list. A sheet added here also needs
            ' a Case in the Select below and usually a branch in ConvertToTemplate.
            Dim listWs As List(Of String) = New List(Of String)
            listWs.Add("F113309")
            listWs.Add("F113310")
            listWs.Add("F113311")
            listWs.Add("F113312")
            listWs.Add("F113316")
            listWs.Add("F113317")
            listWs.Add("F113319")
            listWs.Add("F113321")
            listWs.Add("PP23")
            listWs.Add("FAlihTnhBgn")
            listWs.Add("FSewaTnhBgn")
            listWs.Add("FJasaKonstruksi")

            ' New lists on each parse, so results of an earlier parse are dropped.
            ListTmpBpAValid = New List(Of BuktiPotongA)
            ListTmpBpAInvalid = New List(Of BuktiPotongA)
            ListTmpBpBValid = New List(Of BuktiPotongB)
            ListTmpBpBInvalid = New List(Of BuktiPotongB)

            For Each WsName As String In listWs
                ' r counts rows within the sheet and resets for each sheet. Row labels are r + 4,
                ' so the first row of a sheet table is reported as 4, the second as 5.
                Dim r As Integer = 0

                ' Only stored here; Timer1 ticks display it.
                StatusThread = "Memproses Sheet '" & WsName & "' rows-" & (r + 4).ToString
                Dim dtTable As DataTable = New DataTable

                Select Case WsName
                    Case "F113309"
                        dtTable = Excel.GetDataF113309
                    Case "F113310"
                        dtTable = Excel.GetDataF113310
                    Case "F113311"
                        dtTable = Excel.GetDataF113311
                    Case "F113312"
                        dtTable = Excel.GetDataF113312
                    Case "F113316"
                        dtTable = Excel.GetDataF113316
                    Case "F113319"
                        dtTable = Excel.GetDataF113319
                    Case "F113321"
                        dtTable = Excel.GetDataF113321
                    Case "PP23"
                        dtTable = Excel.GetDataPP23
                    Case "FAlihTnhBgn"
                        dtTable = Excel.GetDataFAlihTnhBgn
                    Case "FSewaTnhBgn"
                        dtTable = Excel.GetDataFSewaTnhBgn
                    Case "FJasaKonstruksi"
                        dtTable = Excel.GetDataFJasaKonstruksi
                    Case "F113317"
                        dtTable = Excel.GetDataF113317
                    ' Unreachable for the names in listWs, but a name added there without a Case
                    ' aborts the whole parse.
                    Case Else
                        Throw New Exception("Worksheet tidak dikenali !")
                End Select

                ' F113317 rows use the separate BuktiPotongB layout and are built inline.
                If WsName = "F113317" Then
                    For Each row As DataRow In dtTable.Rows
                        Try
                            Dim tmpBp As New BuktiPotongB

                            tmpBp.SheetName = WsName
                            tmpBp.RowNo = (r + 4).ToString
                            'Force IdFormulir
                            tmpBp.IdLampiran = TplL2.Id
                            tmpBp.IdFormulir = "9"

                            tmpBp.Npwp = IIf(IsDBNull(row(0)), "", row(0))
                            tmpBp.Nama = IIf(IsDBNull(row(1)), "", row(1))
                            tmpBp.Alamat = IIf(IsDBNull(row(2)), "", row(2))
                            tmpBp.NamaObligasi = IIf(IsDBNull(row(5)), "", row(5))
                            tmpBp.JumlahNilai = IIf(IsDBNull(row(6)), "0", row(6))
                            tmpBp.NomorSeri = IIf(IsDBNull(row(7)), "", row(7))
                            tmpBp.TingkatBunga = IIf(IsDBNull(row(8)), "0", row(8))
                            tmpBp.TanggalJatuhTempo = IIf(IsDBNull(row(9)), "", row(9))
                            tmpBp.TanggalPerolehan = IIf(IsDBNull(row(10)), "", row(10))
                            tmpBp.TanggalPenjualan = IIf(IsDBNull(row(11)), "", row(11))
                            tmpBp.JumlahHargaPerolehan = IIf(IsDBNull(row(12)), "0", row(12))
                            tmpBp.JumlahHargaJual = IIf(IsDBNull(row(13)), "0", row(13))
                            ' The amount is discount plus coupon interest. A nominal value of
                            ' 100,000,000 at 5 gives Bunga 5,000,000, and a purchase price of
                            ' 100,500,000 with a sale price of 101,000,000 gives Diskonto 500,000,
                            ' so JumlahBruto is 5,500,000. A loss larger than the interest makes
                            ' JumlahBruto zero or negative, and the tax is then 0.
                            tmpBp.Diskonto = tmpBp.JumlahHargaJual - tmpBp.JumlahHargaPerolehan
                            tmpBp.Bunga = tmpBp.JumlahNilai * tmpBp.TingkatBunga / 100

                            tmpBp.JumlahBruto = tmpBp.Diskonto + tmpBp.Bunga
                            tmpBp.Tarif = TARIF42.BungaDiskonto

                            If tmpBp.JumlahBruto > 0 Then
                                tmpBp.JumlahPPh = Math.Floor(tmpBp.JumlahBruto * tmpBp.Tarif / 100)
                            Else
                                tmpBp.JumlahPPh = 0
                            End If

                            tmpBp.Nomor = IIf(IsDBNull(row(3)), "", row(3))
                            tmpBp.Tanggal = IIf(IsDBNull(row(4)), "", row(4))

                            If ValidasiTmpBpB(tmpBp, msgInvalidRec) Then
                                ListTmpBpBValid.Add(tmpBp)
                            Else
                                'invalid record
                                tmpBp.MsgImporInvalid = msgInvalidRec
                                ListTmpBpBInvalid.Add(tmpBp)
                            End If
                        Catch Ex As Exception
                            ' A row that throws is kept with only sheet, row label and message
                            ' set, so the invalid grid still points the user at it.
                            WriteError(Ex)
                            Dim tmpBp As New BuktiPotongB
                            tmpBp.SheetName = WsName
                            tmpBp.RowNo = (r + 4).ToString
                            tmpBp.MsgImporInvalid = Ex.Message
                            ListTmpBpBInvalid.Add(tmpBp)
                        End Try

                        ' Both counters advance on the success and the failure path, keeping row
                        ' labels and progress in step with the table rows.
                        r += 1
                        'Update Status Progress
                        CurrPbValue += 1
                    Next
                Else
                    For Each row As DataRow In dtTable.Rows
                        'Parse data into template
                        Try
                            ' ConvertToTemplate writes default values into this DataRow itself;
                            ' dtTable is replaced on the next sheet.
                            Dim tmpBp As BuktiPotongA = ConvertToTemplate(WsName, row)
                            tmpBp.SheetName = WsName
                            tmpBp.RowNo = (r + 4).ToString

                            If ValidasiTmpBpA(WsName, tmpBp, msgInvalidRec) Then
                                ListTmpBpAValid.Add(tmpBp)
                            Else
                                'invalid record
                                tmpBp.MsgImporInvalid = msgInvalidRec
                                ListTmpBpAInvalid.Add(tmpBp)
                            End If
                        Catch Ex As Exception
                            WriteError(Ex)
                            Dim tmpBp As BuktiPotongA = New BuktiPotongA
                            tmpBp.SheetName = WsName
                            tmpBp.RowNo = (r + 4).ToString
                            tmpBp.MsgImporInvalid = Ex.Message
                            ListTmpBpAInvalid.Add(tmpBp)
                        End Try

                        r += 1
                        'Update Status Progress
                        CurrPbValue += 1
                    Next
                End If


            Next

            ' Each valid slip becomes a DtValid row by position. The period columns come from
            ' TplHdr, kdId is always -1 with an empty identity number, and DataTable converts the
            ' string amounts into its Double columns.
            For Each tpl As BuktiPotongA In ListTmpBpAValid
                Dim s(13) As String
                s(0) = tpl.SheetName
                s(1) = tpl.RowNo
                s(2) = TplHdr.MasaPjk
                s(3) = TplHdr.ThnPjk
                s(4) = TplHdr.RevNo
                s(5) = tpl.Npwp
                s(6) = "-1" 'KdId
                s(7) = "" 'NomorIdn
                s(8) = tpl.Nama
                s(9) = tpl.Alamat
                s(10) = tpl.Nomor
                s(11) = tpl.Tanggal
                s(12) = tpl.JumlahBruto
                s(13) = tpl.JumlahPPh

                DtValid.Rows.Add(s)
            Next
            For Each tpl As BuktiPotongB In ListTmpBpBValid
                Dim s(13) As String
                s(0) = tpl.SheetName
                s(1) = tpl.RowNo
                s(2) = TplHdr.MasaPjk
                s(3) = TplHdr.ThnPjk
                s(4) = TplHdr.RevNo
                s(5) = tpl.Npwp
                s(6) = "-1" 'KdId
                s(7) = "" 'NomorIdn
                s(8) = tpl.Nama
                s(9) = tpl.Alamat
                s(10) = tpl.Nomor
                s(11) = tpl.Tanggal
                s(12) = tpl.JumlahBruto
                s(13) = tpl.JumlahPPh

                DtValid.Rows.Add(s)
            Next

            ' One array serves all invalid rows; Rows.Add copies its values into a new row, so
            ' later overwrites leave rows already added unchanged.
            Dim s2(14) As String
            For Each tpl As BuktiPotongA In ListTmpBpAInvalid
                s2(0) = tpl.SheetName
                s2(1) = tpl.RowNo
                s2(2) = TplHdr.MasaPjk
                s2(3) = TplHdr.ThnPjk
                s2(4) = TplHdr.RevNo
                s2(5) = tpl.Npwp
                s2(6) = "-1" 'KdId
                s2(7) = "" 'NomorIdn
                s2(8) = tpl.Nama
                s2(9) = tpl.Alamat
                s2(10) = tpl.Nomor
                s2(11) = tpl.Tanggal
                s2(12) = tpl.JumlahBruto
                s2(13) = tpl.JumlahPPh
                s2(14) = tpl.MsgImporInvalid

                DtInvalidParsing.Rows.Add(s2)
            Next
            For Each tpl As BuktiPotongB In ListTmpBpBInvalid
                s2(0) = tpl.SheetName
                s2(1) = tpl.RowNo
                s2(2) = TplHdr.MasaPjk
                s2(3) = TplHdr.ThnPjk
                s2(4) = TplHdr.RevNo
                s2(5) = tpl.Npwp
                s2(6) = "-1" 'KdId
                s2(7) = "" 'NomorIdn
                s2(8) = tpl.Nama
                s2(9) = tpl.Alamat
                s2(10) = tpl.Nomor
                s2(11) = tpl.Tanggal
                s2(12) = tpl.JumlahBruto
                s2(13) = tpl.JumlahPPh
                s2(14) = tpl.MsgImporInvalid

                DtInvalidParsing.Rows.Add(s2)
            Next

            'Trigger Event Done
            RaiseEvent OnProcessDone(Me, New EventArgs)

        Catch ex As Exception
            ' Stored before the event so doProcessError can read it.
            ExThread = ex
            RaiseEvent OnProcessError(Me, New EventArgs)
        Finally
            ' The Finally releases the workbook whether the parse finished or failed.
            Excel.Close()
            Excel.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the parsed valid lists on a worker thread. Because this button needs a parse with no
    ''' invalid rows, both invalid lists start empty, so every row that later appears in the new
    ''' DtInvalidParsing is a save failure.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            ' Insert stops doProcessDone from re-enabling this button, so the same lists cannot be
            ' saved twice from this screen without parsing again.
            Proses = JnsProses.Insert
            DtInvalidParsing.Rows.Clear()
            DtInvalidParsing = New DataTable
            DtInvalidParsing.Columns.Add("kdBp", GetType(String))
            DtInvalidParsing.Columns.Add("baris", GetType(String))
            DtInvalidParsing.Columns.Add("msPjk", GetType(String))
            DtInvalidParsing.Columns.Add("thPjk", GetType(String))
            DtInvalidParsing.Columns.Add("rev", GetType(String))
            DtInvalidParsing.Columns.Add("npwp", GetType(String))
            DtInvalidParsing.Columns.Add("kdId", GetType(String))
            DtInvalidParsing.Columns.Add("nomorId", GetType(String))
            DtInvalidParsing.Columns.Add("nama", GetType(String))
            DtInvalidParsing.Columns.Add("alamat", GetType(String))
            DtInvalidParsing.Columns.Add("nomor", GetType(String))
            DtInvalidParsing.Columns.Add("tanggal", GetType(String))
            DtInvalidParsing.Columns.Add("jmlBruto", GetType(Double))
            DtInvalidParsing.Columns.Add("jmlPPh", GetType(Double))
            DtInvalidParsing.Columns.Add("keterror", GetType(String))

            ' The bar is sized from the valid grid's row count, while CurrPbValue advances once
            ' per record in the two save loops.
            MaxPbValue = DataGridView1.Rows.Count
            ProgressBar1.Maximum = MaxPbValue
            ProgressBar1.Value = 0
            CurrPbValue = 0

            Button1.Enabled = False
            Button4.Enabled = False
            Timer1.Enabled = True

            ThreadImport = New Thread(AddressOf ThreadImporBp)
            ThreadImport.Name = "ImporBp"
            ' The path is passed along, but the insert works from the in-memory lists.
            ThreadImport.Start(TextBox1.Text)
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the BuktiPotongB list first and then the BuktiPotongA list, each record in its own Try
    ''' so one failure does not stop the rest. It then fills DtInvalidParsing from the invalid lists
    ''' and has FormulirI1 recompute the Induk and attachment totals before signalling completion.
    ''' </summary>
    Private Sub ThreadImporBp(ByVal FilePath As String)
        Dim Dao As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Dim FrmInduk As New FormulirI1
        Dim idx As Integer
        Dim tmpBruto, tmpPPh As Double
        Dim s(14) As String

        Try
            StatusThread = "Memulai proses insert ke database..."
            RaiseEvent OnUpdateStatus(Me, New EventArgs)

            Dao.Open()

            tmpBruto = 0
            tmpPPh = 0
            idx = 0

            For Each tpl As BuktiPotongB In ListTmpBpBValid
                StatusThread = "Memproses data [" & tpl.SheetName & ":" & tpl.RowNo & "]"
                Try
                    tpl.NpwpPemotong = PROFILE_WP.NpwpBp
                    tpl.NamaPemotong = PROFILE_WP.NamaBp
                    ' A number already in the database is refused before saving, and a SimpanBpB
                    ' result of 0 counts as a failed save. Either way the record joins the invalid
                    ' list with the message.
                    If Dao.IsNomorBuktiPotongExist(tpl.Nomor) Then Throw New Exception("Nomor Bukti Potong sudah pernah direkam.")

                    If Dao.SimpanBpB(tpl) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
                Catch Ex As Exception
                    WriteError(Ex)
                    tpl.MsgImporInvalid = Ex.Message
                    ListTmpBpBInvalid.Add(tpl)
                End Try

                idx += 1
                'Update Status Progress
                CurrPbValue += 1
            Next

            For Each tpl As BuktiPotongA In ListTmpBpAValid
                StatusThread = "Memproses data [" & tpl.SheetName & ":" & tpl.RowNo & "]"
                Try
                    tpl.NpwpPemotong = PROFILE_WP.NpwpBp
                    tpl.NamaPemotong = PROFILE_WP.NamaBp
                    If Dao.IsNomorBuktiPotongExist(tpl.Nomor) Then Throw New Exception("Nomor Bukti Potong sudah pernah direkam.")

                    If Dao.SimpanBpA(tpl) = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
                Catch Ex As Exception
                    WriteError(Ex)
                    tpl.MsgImporInvalid = Ex.Message
                    ListTmpBpAInvalid.Add(tpl)
                End Try

                idx += 1
                'Update Status Progress
                CurrPbValue += 1
            Next

            ' Same column layout as the parse's invalid table, with one array reused across rows.
            For Each tpl As BuktiPotongA In ListTmpBpAInvalid
                s(0) = tpl.SheetName
                s(1) = tpl.RowNo
                s(2) = TplHdr.MasaPjk
                s(3) = TplHdr.ThnPjk
                s(4) = TplHdr.RevNo
                s(5) = tpl.Npwp
                s(6) = "-1" 'KdId
                s(7) = "" 'NomorIdn
                s(8) = tpl.Nama
                s(9) = tpl.Alamat
                s(10) = tpl.Nomor
                s(11) = tpl.Tanggal
                s(12) = tpl.JumlahBruto
                s(13) = tpl.JumlahPPh
                s(14) = tpl.MsgImporInvalid

                DtInvalidParsing.Rows.Add(s)
            Next
            For Each tpl As BuktiPotongB In ListTmpBpBInvalid
                s(0) = tpl.SheetName
                s(1) = tpl.RowNo
                s(2) = TplHdr.MasaPjk
                s(3) = TplHdr.ThnPjk
                s(4) = TplHdr.RevNo
                s(5) = tpl.Npwp
                s(6) = "-1" 'KdId
                s(7) = "" 'NomorIdn
                s(8) = tpl.Nama
                s(9) = tpl.Alamat
                s(10) = tpl.Nomor
                s(11) = tpl.Tanggal
                s(12) = tpl.JumlahBruto
                s(13) = tpl.JumlahPPh
                s(14) = tpl.MsgImporInvalid

                DtInvalidParsing.Rows.Add(s)
            Next

            'UPDATE Jumlah di INDUK SPT & LAMPIRAN SPT
            StatusThread = "Menghitung ulang Induk SPT..."
            ' The status is shown and the worker waits three seconds before ResyncIndukLampiran
            ' runs.
            RaiseEvent OnUpdateStatus(Me, New EventArgs)
            System.Threading.Thread.Sleep(3000)

            ' Called only after both save loops, so every record this run saved is already stored
            ' when the totals are recomputed.
            FrmInduk.ResyncIndukLampiran()

            RaiseEvent OnProcessDone(Me, New EventArgs)
        Catch ex As Exception
            ExThread = ex
            RaiseEvent OnProcessError(Me, New EventArgs)
        Finally
            ' FrmInduk is disposed and the DAO closed on both the success and the error path.
            FrmInduk.Dispose()

            Dao.Close()
            Dao.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Raises the status event on each tick while a run is active; this is how status text the
    ''' workers set without raising the event reaches the label.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        RaiseEvent OnUpdateStatus(Me, New EventArgs)
    End Sub

End Class
End Namespace
