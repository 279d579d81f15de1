Imports PPh42.eSPT
Imports PPh42.eSPT.PPh42

''' <summary>
''' The SPT menu's jobs (Buat SPT pembetulan, Buka SPT, Hapus SPT, Lampiran III, Menyetor Sendiri)
''' on a fresh database, driven through their forms' own buttons.
''' </summary>
Public Class SptJobTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts in id-ID.
    ''' </summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("id-ID")
    End Sub

    ''' <summary>
    ''' Each call opens its own connection to Utility.ACCESS_FILE_PATH as an SQLite file. It is also
    ''' used for CREATE and DROP TRIGGER, where the table stays empty.
    ''' </summary>
    Private Shared Function Sql(query As String) As DataTable
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Utility.ACCESS_FILE_PATH), da As New Mono.Data.Sqlite.SqliteDataAdapter(query, con)
            Dim dt As New DataTable
            da.Fill(dt)
            Return dt
        End Using
    End Function

    Private Shared Function Nilai(query As String) As String()
        ' Each row is turned into its fields joined by "|", so a deposit line reads
        ' "29|2|5000000|1000000".
        Return Sql(query).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(o) CStr(o)))).ToArray()
    End Function

    ''' <summary>
    ''' Buat SPT Baru from Main's menu for a month of 2021: BuatSpt's default instance is filled
    ''' and its button clicked; message boxes are answered and their captions kept. A BuatSpt left
    ''' open after that is closed and reported as "terbuka".
    ''' </summary>
    Private Shared Function BuatSpt(masa As Integer, revisi As Integer) As List(Of String)
        ' Collects the caption of each message box answered while the dialog is open.
        Dim pesan As New List(Of String)
        ' A Date left as Nothing means BuatSpt has not been filled yet. After that, it holds when
        ' the click was made.
        Dim diklik As Date = Nothing
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each m As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       ' Main and other non-modal or hidden forms are skipped.
                                       If Not m.Modal OrElse Not m.Visible Then Continue For
                                       Dim f = TryCast(m, BuatSpt)
                                       ' Any other modal window is taken as a message box,
                                       ' answered OK, and its caption kept.
                                       If f Is Nothing Then
                                           pesan.Add(m.Text)
                                           m.DialogResult = DialogResult.OK
                                       ElseIf diklik = Nothing Then
                                           diklik = Now
                                           f.TextBox1.Text = "2021" : f.ComboBox1.SelectedIndex = masa - 1 : f.TextBox3.Text = CStr(revisi)
                                           f.BeginInvoke(New MethodInvoker(Sub() f.Button1.PerformClick()))
                                       ElseIf (Now - diklik).TotalSeconds > 10 Then
                                           pesan.Add("terbuka")
                                           f.Close()
                                       End If
                                   Next
                               End Sub
            t.Start()
            ' PerformClick returns only after the modal BuatSpt closes, and the timer is disposed
            ' after that.
            Global.PPh42.eSPT.My.MyProject.Forms.Main.ToolStripMenuItem5.PerformClick()
        End Using
        Return pesan
    End Function

    ''' <summary>
    ''' Slips of both tables on the SPT's Lampiran II (form 2) and Menyetor Sendiri list (form 13),
    ''' two of them with their own detail lines, and one Lampiran III deposit line.
    ''' </summary>
    Private Shared Sub IsiSpt()
        Using da As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH), lp As New DataAccess.PPh42.LampiranSpt(Utility.ACCESS_FILE_PATH)
            da.Open()
            lp.Open()
            ' A new SPT already has lampiran for forms 2, 13 and 18, and they are fetched here by
            ' form number.
            Dim l2 = lp.GetLampiranSpt(Utility.SESSION_SPT.Id, "2")
            Dim l13 = lp.GetLampiranSpt(Utility.SESSION_SPT.Id, "13")
            ' Three type A slips, with PPh at a tenth of bruto: 100,000 on form 4 and 200,000 and
            ' 400,000 on forms 12 and 14.
            For Each x In {New With {.Lamp = l2, .Form = 4, .Nomor = "BP4-001", .Bruto = 1000000.0}, New With {.Lamp = l13, .Form = 12, .Nomor = "SS12-001", .Bruto = 2000000.0},
                         New With {.Lamp = l13, .Form = 14, .Nomor = "SS14-001", .Bruto = 4000000.0}}
                Dim bp As New DataTemplate.PPh42.BuktiPotongA With {.IdLampiran = x.Lamp.Id, .IdFormulir = CStr(x.Form), .Npwp = "012345674000000", .Nama = "A", .Nomor = x.Nomor, .Tanggal = "15/03/2021", .JumlahBruto = x.Bruto, .JumlahPPh = x.Bruto / 10}
                ' Uraian copies the slip number, so the test can check below that each copied
                ' detail line belongs to its own slip.
                bp.DetilBp.Add(New DataTemplate.PPh42.DetilBuktiPotongA With {.IdJenisPenghasilan = "24", .Uraian = x.Nomor, .Bruto = x.Bruto, .PPh = x.Bruto / 10})
                da.SimpanBpA(bp)
            Next
            da.SimpanBpB(New DataTemplate.PPh42.BuktiPotongB With {.IdLampiran = l2.Id, .IdFormulir = "9", .Npwp = "012345674000000", .Nama = "B", .Nomor = "BP9-001", .Tanggal = "15/03/2021", .JumlahBruto = 3000000, .JumlahPPh = 450000})
            Dim l18 = lp.GetLampiranSpt(Utility.SESSION_SPT.Id, "18")
            l18.DtlDeposito(0).JumlahNasabah = 2 : l18.DtlDeposito(0).NilaiObjekPajak = 5000000 : l18.DtlDeposito(0).Pph = 1000000
            lp.EditLampiranSpt(l18)
            da.Close()
            lp.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PembetulanCopiesTheEarlierSptOnAWorkerThread()
        Sesi.BukaSptBaru(3)
        IsiSpt()
        Dim idAwal = Utility.SESSION_SPT.Id

        ' A copy that fails on the way leaves no revision behind, so the same revision is made again.
        Sql("CREATE TRIGGER gagal BEFORE INSERT ON TbPPh42DetilBuktiPotongA BEGIN SELECT RAISE(ABORT, 'gagal'); END")
        ' The failure shows an Error box and leaves the dialog open, which the helper closes as
        ' "terbuka". The same revision 1 then succeeds once the trigger is gone.
        Assert.Equal({"Error", "terbuka"}, BuatSpt(3, 1))
        Sql("DROP TRIGGER gagal")
        Assert.Equal({"Info"}, BuatSpt(3, 1))
        Assert.Equal(1, Utility.SESSION_SPT.RevNo)
        Dim id = Utility.SESSION_SPT.Id
        Assert.NotEqual(idAwal, id)

        ' The copy has the same three lampiran forms as the earlier revision.
        Assert.Equal({"2", "13", "18"}, Nilai("SELECT IdFormulir FROM TbPPh42LampiranSpt WHERE IdSpt = " & id & " ORDER BY IdFormulir"))
        ' Each copied slip gets the detail line of its own source slip.
        Assert.Equal({"BP4-001|BP4-001|1000000", "SS12-001|SS12-001|2000000", "SS14-001|SS14-001|4000000"},
                     Nilai("SELECT bp.Nomor, d.Uraian, d.Bruto FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp, TbPPh42DetilBuktiPotongA d " &
                           "WHERE lp.IdSpt = " & id & " AND bp.IdLampiran = lp.IdLampiran AND d.IdBp = bp.IdBp AND bp.FgActive = 0 ORDER BY bp.Nomor"))
        ' The type B slip is copied too, and it stays active.
        Assert.Equal({"BP9-001|0"}, Nilai("SELECT bp.Nomor, bp.FgActive FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongB bp WHERE lp.IdSpt = " & id & " AND bp.IdLampiran = lp.IdLampiran"))
        Assert.Equal({"29|2|5000000|1000000", "30|0|0|0", "31|0|0|0", "32|0|0|0"},
                     Nilai("SELECT d.IdJenisPenghasilan, d.JumlahNasabah, d.NilaiObjekPajak, d.PPh FROM TbPPh42LampiranSpt lp, TbPPh42LampiranSptDepositoDtl d " &
                           "WHERE lp.IdSpt = " & id & " AND d.IdLampiran = lp.IdLampiran ORDER BY d.IdJenisPenghasilan"))
        ' Nama comes from the profile's Nama and A89 from its NamaSpt.
        Assert.Equal({"PT CONTOH|BUDI"}, Nilai("SELECT Nama, A89 FROM TbPPh42IndukSpt WHERE IdSpt = " & id))
        ' The earlier revision's slips are now inactive, so its numbers are free for the copies.
        Assert.Equal({"1|1"}, Nilai("SELECT MIN(bp.FgActive), MAX(bp.FgActive) FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp WHERE lp.IdSpt = " & idAwal & " AND bp.IdLampiran = lp.IdLampiran"))
    End Sub

    <Fact>
    Public Sub ANewSptAfterAPembetulanClosesTheDialogAndOpensTheSpt()
        Sesi.BukaSptBaru(3)
        ' Makes revision 1 of masa 3 first, whatever it reports, so that the masa 4 SPT is made
        ' right after a pembetulan.
        BuatSpt(3, 1)
        Assert.Equal({"Info"}, BuatSpt(4, 0))
        ' The status bar names the SPT just made, which shows that it was opened.
        Assert.EndsWith("Masa Pajak : 4-2021 Pbtln ke-0", Global.PPh42.eSPT.My.MyProject.Forms.Main.ToolStripStatusLabel5.Text)
    End Sub

    <Fact>
    Public Sub BukaSetsTheChosenSptInTheSession()
        Sesi.BukaSptBaru(3)
        Dim idMaret = Utility.SESSION_SPT.Id
        ' A masa 5 SPT becomes the session SPT, so opening masa 3 below has to change it back.
        Assert.Equal({"Info"}, BuatSpt(5, 0))
        Assert.Equal(5, Utility.SESSION_SPT.MasaPjk)

        Using f As New BukaSpt
            f.Show()
            Dim baris = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("idSpt").Value) = CStr(idMaret))
            ' The row is picked with mouse events, as a user would, before Button1 opens it.
            Sesi.KlikBaris(baris)
            Assert.Empty(Sesi.Klik(f.Button1))
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        Assert.Equal(CStr(idMaret), CStr(Utility.SESSION_SPT.Id))
        ' Both the Id and the month show that the masa 3 SPT is now in the session.
        Assert.Equal(3, Utility.SESSION_SPT.MasaPjk)
    End Sub

    <Fact>
    Public Sub HapusPembetulanDeletesItAndReactivatesTheEarlierSlips()
        Sesi.BukaSptBaru(3)
        IsiSpt()
        Dim idAwal = Utility.SESSION_SPT.Id
        BuatSpt(3, 1)
        Dim id = Utility.SESSION_SPT.Id

        Using f As New HapusSpt
            f.Show()
            Dim baris = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("idSpt").Value) = CStr(id))
            ' The current cell is placed on the revision's row, and Button1 deletes that SPT.
            f.DataGridView1.CurrentCell = baris.Cells("RevNo")
            ' A Konfirmasi box is answered Yes, and then an Info box. Afterwards only the earlier
            ' SPT is left in the list.
            Assert.Equal({"Konfirmasi", "Info"}, Klik(f.Button1))
            Assert.Equal(1, f.DataGridView1.Rows.Count)
        End Using
        ' The deleted revision was the open SPT, so the session is emptied.
        Assert.Null(Utility.SESSION_SPT)
        ' The header row stays in the table, with FgDelete set to 1.
        Assert.Equal({"1"}, Nilai("SELECT FgDelete FROM TbHeaderSpt WHERE IdSpt = " & id))
        ' The earlier revision's slips go back to FgActive 0, the value they had before the
        ' pembetulan set them to 1.
        Assert.Equal({"0|0"}, Nilai("SELECT MIN(bp.FgActive), MAX(bp.FgActive) FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp WHERE lp.IdSpt = " & idAwal & " AND bp.IdLampiran = lp.IdLampiran"))
        Assert.Equal({"0"}, Nilai("SELECT bp.FgActive FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongB bp WHERE lp.IdSpt = " & idAwal & " AND bp.IdLampiran = lp.IdLampiran"))
        ' The revision's own slips are marked as deleted, not removed.
        Assert.Equal({"1|1"}, Nilai("SELECT MIN(bp.FgDelete), MAX(bp.FgDelete) FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp WHERE lp.IdSpt = " & id & " AND bp.IdLampiran = lp.IdLampiran"))
    End Sub

    <Fact>
    Public Sub LampiranIIISavesTheDepositLinesAndTheInduk()
        Sesi.BukaSptBaru(3)
        Using f As New FormulirI3Old
            f.Show()
            ' Amounts are typed with dots as thousands separators, as shown in id-ID.
            f.A1.Text = "3" : f.A2.Text = "10.000.000" : f.A3.Text = "2.000.000"
            f.A10.Text = "1" : f.A11.Text = "4.000.000" : f.A12.Text = "800.000"
            Assert.Equal({"Info"}, Sesi.Klik(f.Button1))
        End Using
        Assert.Equal({"29|3|10000000|2000000", "30|0|0|0", "31|0|0|0", "32|1|4000000|800000"},
                     Nilai("SELECT d.IdJenisPenghasilan, d.JumlahNasabah, d.NilaiObjekPajak, d.PPh FROM TbPPh42LampiranSpt lp, TbPPh42LampiranSptDepositoDtl d " &
                           "WHERE lp.IdSpt = " & Utility.SESSION_SPT.Id & " AND d.IdLampiran = lp.IdLampiran ORDER BY d.IdJenisPenghasilan"))
        ' The lampiran totals: 10,000,000 + 4,000,000 = 14,000,000 and 2,000,000 + 800,000 =
        ' 2,800,000.
        Assert.Equal({"14000000|2800000"}, Nilai("SELECT A1, A2 FROM TbPPh42LampiranSpt WHERE IdFormulir = 18 AND IdSpt = " & Utility.SESSION_SPT.Id))
        ' The induk gets each line and a rate of 20, since 2,000,000 / 10,000,000 and 800,000 /
        ' 4,000,000 are both 20%, plus the totals in A70 and A71.
        Assert.Equal({"10000000|20|2000000|4000000|20|800000|14000000|2800000"},
                     Nilai("SELECT A1, A2, A3, A10, A11, A12, A70, A71 FROM TbPPh42IndukSpt WHERE IdSpt = " & Utility.SESSION_SPT.Id))
    End Sub

    ''' <summary>
    ''' Answers each form that FormulirSS's Button1 opens: PilihanBpSS first picks the kind, then
    ''' the chosen slip form is filled and saved.
    ''' </summary>
    Private Shared Sub Isi(jenis As Integer, m As Form)
        Dim p = TryCast(m, PilihanBpSS)
        If p IsNot Nothing Then
            ' Only the radio button matching jenis ends up checked.
            p.Bp12.Checked = jenis = 12 : p.Bp14.Checked = jenis = 14 : p.Bp15.Checked = jenis = 15
            p.Button1.PerformClick()
        ElseIf TypeOf m Is Bp12 Then
            Dim f = DirectCast(m, Bp12)
            ' The date is typed as eight digits, and it is exported later as 15/03/2021.
            f.A1.Text = "1200000000000001" : f.A39.Text = "15032021"
            f.Button4.PerformClick()
            f.TextBox2.Text = "10000000" : f.TextBox4.Text = "250000"
            f.Button5.PerformClick()
            f.Button1.PerformClick()
        ElseIf TypeOf m Is Bp14 Then
            Dim f = DirectCast(m, Bp14)
            f.A1.Text = "1400000000000001" : f.A39.Text = "16032021" : f.A10.Text = "317101000100100010" : f.A8.Text = "Jakarta"
            f.Button4.PerformClick()
            f.TextBox2.Text = "20000000" : f.TextBox4.Text = "2000000"
            f.Button5.PerformClick()
            f.Button1.PerformClick()
        Else
            Dim f = DirectCast(m, Bp15)
            f.A1.Text = "1500000000000001" : f.A39.Text = "17032021"
            ' Bp15's amounts go straight into its fields. A37 and A38 are the totals: 30,000,000 +
            ' 5,000,000 and 900,000 + 200,000.
            f.A7.Text = "30.000.000" : f.A9.Text = "900.000" : f.A11.Text = "5.000.000" : f.A13.Text = "200.000"
            f.A37.Text = "35.000.000" : f.A38.Text = "1.100.000"
            f.Button1.PerformClick()
        End If
    End Sub

    <Fact>
    Public Sub MenyetorSendiriAddsEachKindSearchesAndExports()
        Sesi.BukaSptBaru(3)
        Using f As New FormulirSS
            f.Show()
            For Each jenis In {12, 14, 15}
                ' Each kind's save must end in a single Info box.
                Assert.Equal({"Info"}, Klik(f.Button1, Sub(m) Isi(jenis, m)))
            Next
            Assert.Equal({"1200000000000001", "1400000000000001", "1500000000000001"},
                         f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Nomor").Value)).OrderBy(Function(s) s).ToArray())
            ' A73 counts 3 slips. A70 = 10,000,000 + 20,000,000 + 35,000,000 = 65,000,000, and A71
            ' = 250,000 + 2,000,000 + 1,100,000 = 3,350,000.
            Assert.Equal({"3|20000000|2000000|30000000|900000|5000000|200000|10000000|250000|65000000|3350000"},
                         Nilai("SELECT A73, A28, A30, A40, A42, A34, A36, A49, A51, A70, A71 FROM TbPPh42IndukSpt WHERE IdSpt = " & Utility.SESSION_SPT.Id))

            ' Filtering on the rental kind leaves only the Bp14 slip.
            f.ComboBox1.SelectedItem = "Penghasilan Dari Persewaan Tanah dan/atau Bangunan (Meyetor Sendiri)"
            Klik(f.Button4)
            Assert.Equal({"1400000000000001"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Nomor").Value)).ToArray())
            f.ComboBox1.SelectedIndex = 0
            ' The text "15" is found only in 1500000000000001.
            f.TextBox1.Text = "15"
            Klik(f.Button4)
            Assert.Equal({"1500000000000001"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Nomor").Value)).ToArray())
            f.TextBox1.Text = ""
            ' Clearing the search brings back all three slips before the export.
            Klik(f.Button4)

            Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
            IO.Directory.CreateDirectory(folder)
            ' The folder dialog is answered with folder, and the call waits for at least one
            ' message box, since the export's Info may come later.
            Assert.Equal({"Info"}, Klik(f.Button6, berkas:=folder, pesanMin:=1))
            ' The program joins the names with backslashes, as Windows paths.
            Dim berkas = folder & "\" & "\DaftarBupotExpor"
            ' The second line of each file holds the slip's fields, joined and ended by
            ' semicolons.
            Assert.Equal("012345674000000;PT CONTOH;;1200000000000001;15/03/2021;10000000;250000;", IO.File.ReadAllLines(berkas & "FAlihTnhBgn.csv")(1))
            Assert.Equal("012345674000000;PT CONTOH;;317101000100100010;JAKARTA;1400000000000001;16/03/2021;20000000;2000000;", IO.File.ReadAllLines(berkas & "FSewaTnhBgn.csv")(1))
            Assert.Equal("012345674000000;PT CONTOH;;1500000000000001;17/03/2021;30000000;900000;5000000;200000;0;0;35000000;1100000;", IO.File.ReadAllLines(berkas & "FJasaKonstruksi.csv")(1))
            ' The exported files and the folder are removed so nothing is left in the temp
            ' directory.
            For Each s In {"FAlihTnhBgn", "FSewaTnhBgn", "FJasaKonstruksi"}
                IO.File.Delete(berkas & s & ".csv")
            Next
            IO.Directory.Delete(folder)
        End Using
    End Sub
End Class
