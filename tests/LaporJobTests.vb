Imports PPh42.eSPT

''' <summary>
''' Main's Lapor SPT menu on a new SPT of January 2021: Rekam SSP, Menu Cetakan SPT and Lapor Data
''' SPT ke KPP, driven through their own buttons.
''' </summary>
Public Class LaporJobTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test sets id-ID on its thread before
    ''' touching the forms.
    ''' </summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("id-ID")
    End Sub

    ''' <summary>
    ''' A complete SPT: induk due 100,000 and signed, a Bp4 slip, deposit interest of 5 customers
    ''' and an SSP of 100,000 that pays the amount due.
    ''' </summary>
    Private Shared Sub IsiSpt()
        ' Builds the SPT through the data layer without forms: UbahInduk changes the induk, and
        ' the other records are saved directly.
        UbahInduk(Sub(i)
                      i.A71 = 100000
                      i.A91 = "15/02/2021"
                  End Sub)
        Using lp As New DataAccess.PPh42.LampiranSpt(Utility.ACCESS_FILE_PATH), bp As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH),
              ssp As New DataAccess.SuratSetoranPajak(Utility.ACCESS_FILE_PATH)
            lp.Open() : bp.Open() : ssp.Open()
            ' A Bp4 slip on attachment 2; its numbers reappear in the first row of the print list
            ' checked further down.
            bp.SimpanBpA(New DataTemplate.PPh42.BuktiPotongA With {.IdLampiran = lp.GetLampiranSpt(Utility.SESSION_SPT.Id, "2").Id, .IdFormulir = "4",
                         .Npwp = "240000001000000", .Nama = "PENERIMA HADIAH", .Nomor = "BP4-001", .Tanggal = "15/01/2021", .JumlahBruto = 10000000, .JumlahPPh = 2500000})
            Dim dep = lp.GetLampiranSpt(Utility.SESSION_SPT.Id, "18")
            ' Single needs exactly one detail row with IdJenisPenghasilan "29" already on the new
            ' SPT's attachment 18. It gets 5 customers and 2,000,000 with 400,000 tax, which is 20
            ' %.
            With dep.DtlDeposito.Single(Function(d) d.IdJenisPenghasilan = "29")
                .JumlahNasabah = 5 : .NilaiObjekPajak = 2000000 : .Pph = 400000
            End With
            ' A1 and A2 get the same 2,000,000 and 400,000 as the detail row so that the
            ' attachment's totals agree with it.
            dep.A1 = 2000000 : dep.A2 = 400000
            lp.EditLampiranSpt(dep)
            ' The SSP's 100,000 equals A71, the amount due set above.
            ssp.SimpanSsp(Utility.SESSION_SPT.Id, New DataTemplate.SSP With {.TglSsp = "10/02/2021", .Kap = "411128", .Kjs = "199", .Jumlah = 100000, .Ntpn = "0123456789ABCDEF"})
            lp.Close() : bp.Close() : ssp.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Reads the SSP list from the database, apart from the grid, so the checks see what was saved.
    ''' </summary>
    Private Shared Function DaftarSsp() As DataTable
        Using da As New DataAccess.SuratSetoranPajak(Utility.ACCESS_FILE_PATH)
            da.Open()
            Dim t = da.GetListOfSsp(Utility.SESSION_SPT.Id)
            da.Close()
            Return t
        End Using
    End Function

    <Fact>
    Public Sub RekamSspAddsEditsAndDeletesASlip()
        Sesi.BukaSptBaru()
        Using f As New ListSsp
            f.Show()
            ' Without a Jenis Setoran the slip is refused with a warning and nothing is saved.
            Assert.Equal({"Perhatian"}, Klik(f.Button1, Sub(m)
                                                            With DirectCast(m, InputSsp)
                                                                .TextBox2.Text = "0123456789abcdef"
                                                                .TextBox3.Text = "1500000"
                                                                .TextBox4.Text = "15022021"
                                                                .Button4.PerformClick()
                                                            End With
                                                        End Sub))
            Assert.Equal(0, DaftarSsp().Rows.Count)
            ' With a Jenis Setoran picked, the same entries save. The row below shows the date
            ' from 15022021, Kap 411128, Kjs 300 and the NTPN in upper case.
            Assert.Equal({"Info"}, Klik(f.Button1, Sub(m)
                                                       With DirectCast(m, InputSsp)
                                                           .ComboBox1.SelectedIndex = 1
                                                           .TextBox2.Text = "0123456789abcdef"
                                                           .TextBox3.Text = "1500000"
                                                           .TextBox4.Text = "15022021"
                                                           .Button4.PerformClick()
                                                       End With
                                                   End Sub))
            Assert.Equal(1, f.DataGridView1.Rows.Count)
            Dim r = DaftarSsp().Rows(0)
            Assert.Equal({"15/02/2021", "411128", "300", "1500000", "0123456789ABCDEF"},
                         {r("TglSsp"), r("Kap"), r("Kjs"), CStr(r("Jumlah")), r("Ntpn")})
            ' InputSsp counts the SSP in the induk: A72 flags that one exists, A73 counts them.
            Using da As New DataAccess.PPh42.IndukSpt(Utility.ACCESS_FILE_PATH)
                da.Open()
                Dim ind = da.GetInduk(Utility.SESSION_SPT.Id)
                Assert.Equal({1.0, 1}, {ind.A72, ind.A73})
                da.Close()
            End Using

            ' Button2 edits the saved slip. Only the amount changes; the date and Kjs stay as
            ' saved.
            Assert.Equal({"Info"}, Klik(f.Button2, Sub(m)
                                                       With DirectCast(m, InputSsp)
                                                           .TextBox3.Text = "2000000"
                                                           .Button4.PerformClick()
                                                       End With
                                                   End Sub))
            r = DaftarSsp().Rows(0)
            Assert.Equal({"15/02/2021", "300", "2000000"}, {r("TglSsp"), r("Kjs"), CStr(r("Jumlah"))})

            ' Deletion asks first and then reports; afterwards both the grid and the table are
            ' empty.
            Assert.Equal({"Konfirmasi", "Info"}, Klik(f.Button3))
            Assert.Equal(0, f.DataGridView1.Rows.Count)
            Assert.Equal(0, DaftarSsp().Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub MenuCetakanDrawsTheSlipListAndTheDepositPage()
        Sesi.BukaSptBaru()
        IsiSpt()
        ' 45 more slips of 1 put the list on two pages, and the SPT is not signed yet.
        UbahInduk(Sub(i) i.A91 = "")
        Using lp As New DataAccess.PPh42.LampiranSpt(Utility.ACCESS_FILE_PATH), bp As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
            lp.Open() : bp.Open()
            Dim idLamp = lp.GetLampiranSpt(Utility.SESSION_SPT.Id, "2").Id
            ' BP4-2 to BP4-46 are 45 more slips of bruto 1 each, so the list holds 46 rows and
            ' sums to 10,000,000 + 45 = 10,000,045.
            For n = 2 To 46
                bp.SimpanBpA(New DataTemplate.PPh42.BuktiPotongA With {.IdLampiran = idLamp, .IdFormulir = "4", .Npwp = "240000001000000", .Nama = "PENERIMA HADIAH", .Nomor = "BP4-" & n, .Tanggal = "15/01/2021", .JumlahBruto = 1, .JumlahPPh = 1})
            Next
            lp.Close() : bp.Close()
        End Using
        Using f As New ListCetak
            f.Show()
            Dim main = Global.PPh42.eSPT.My.MyProject.Forms.Main
            For Each baris In {1, 2}
                ' The current cell picks what Button1 prints: row 1 gives the two-page document
                ' and row 2 the one-page one.
                f.DataGridView1.CurrentCell = f.DataGridView1.Rows(baris).Cells(1)
                Assert.Empty(Klik(f.Button1))
                ' Single holds because each preview is disposed at the end of its loop pass,
                ' leaving one MDI child at a time.
                Dim preview = main.MdiChildren.OfType(Of MyPrintPreviewDialog).Single()
                ' The eight date boxes (19 px apart) stay empty; the last page's JUMLAH row (y 207)
                ' shows 10.000.045, the whole list, not the 1 of that page alone.
                Dim kotak = If(baris = 1, New Point(628, 1121), New Point(605, 392))
                ' Each date box is probed inside its 4-pixel border. For k = 0 on row 1 that is x
                ' 632 to 643 and y 1125 to 1136, and each next box is 19 pixels further right.
                Assert.Equal(If(baris = 1, 2, 1), Sesi.JumlahHalaman(preview.Document,
                    Sub(bmp) Assert.False(Enumerable.Range(0, 8).Any(Function(k) Sesi.Tinta(bmp, kotak.X + k * 19 + 4, kotak.X + k * 19 + 15, kotak.Y + 4, kotak.Y + 15))),
                    Sub(bmp) If baris = 1 Then Assert.True(Sesi.Tinta(bmp, 600, 680, 209, 219))))
                preview.Dispose()
            Next
            ' The slip list page draws the rows read when the document was made.
            Dim dtCetak = CType(GetType(ListCetak).GetField("dtCetak", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), DataTable)
            Assert.Equal(46, dtCetak.Rows.Count)
            Assert.Equal({"240000001000000", "PENERIMA HADIAH", "BP4-001", "10000000", "2500000"},
                         {"npwp", "nama", "nomor", "bruto", "pph"}.Select(Function(c) CStr(dtCetak.Rows(0)(c))))
        End Using
    End Sub

    <Fact>
    Public Sub LaporSptWritesTheEncryptedGzippedFileAndMarksTheHeader()
        Sesi.BukaSptBaru()
        IsiSpt()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Using f As New LaporSpt
            f.Show()
            ' Cleared first so that choosing row 0 is a change of current cell even when row 0 was
            ' already current.
            f.DataGridView1.CurrentCell = Nothing
            f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells("no")
            Assert.Equal({"Info"}, Klik(f.Button1, berkas:=folder, pesanMin:=1))
        End Using
        ' NPWP, masa twice, year, revision, then the form code; the program joins it with "\".
        Dim nama = "012345674000000" & "01" & "01" & "2021" & "00" & "F1132041218" & ".csv"
        Dim isi As New IO.MemoryStream
        ' The path uses the same backslash join as the program, so it names the file the program
        ' wrote. GZipStream fails on anything that is not gzip data.
        Using gz As New IO.Compression.GZipStream(IO.File.OpenRead(folder & "\" & nama), IO.Compression.CompressionMode.Decompress)
            gz.CopyTo(isi)
        End Using
        ' No file of that bare name is left directly in the temp folder.
        Assert.False(IO.File.Exists(IO.Path.Combine(IO.Path.GetTempPath(), nama)))
        ' The decompressed content is only checked to be a whole number of 16-byte blocks.
        Assert.Equal(0, isi.Length Mod 16)
        Using da As New DataAccess.HeaderSpt(Utility.ACCESS_FILE_PATH)
            da.Open()
            ' One header row, now with FgCsv 1 after the report.
            Assert.Equal(1, CInt(da.GetListOfHeaderSpt().Rows.Cast(Of DataRow).Single()("FgCsv")))
            da.Close()
        End Using
        IO.File.Delete(folder & "\" & nama)
        IO.Directory.Delete(folder)
    End Sub

End Class
