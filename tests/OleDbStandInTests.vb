Imports DataTemplate
Imports DataTemplate.PPh42

''' <summary>
''' The DataAccess classes and MsExcel as the program calls them, on the OleDb stand-in (stubs/).
''' </summary>
Public Class OleDbStandInTests

    ''' <summary>
    ''' Makes a 2021 header and looks it up again with the same four values to get its Id, which the
    ''' tests pass on as idSpt.
    ''' </summary>
    Private Shared Function NewSpt(ByVal db As String) As String
        Dim hdr As New DataAccess.HeaderSpt(db)
        hdr.Open()
        hdr.CreateSpt(New DataTemplate.HeaderSpt With {.ThnPjk = 2021, .MasaPjk = 1, .RevNo = 0, .JnsSpt = 1})
        Return hdr.GetHeaderSpt(1, 2021, 1, 0).Id
    End Function

    <Fact>
    Public Sub SspBindsByPositionAndFailsOnAMissingValue()
        ' Each test gets its own database from TestDb.NewDatabase, so rows saved in one test never
        ' reach another.
        Dim db = TestDb.NewDatabase()
        Dim idSpt = NewSpt(db)
        Dim ssp As New DataAccess.SuratSetoranPajak(db)
        ssp.Open()

        ' @tglspt is added for the placeholder @tglssp.
        ssp.SimpanSsp(idSpt, New SSP With {.TglSsp = "25/01/2021", .Kap = "411128", .Kjs = "402", .Jumlah = 100000, .Ntpn = "N1"})
        ' Row 0 is the slip just saved, since it is the only one on this SPT so far.
        Dim row = ssp.GetListOfSsp(idSpt).Rows(0)
        Assert.Equal("25/01/2021", row("TglSsp"))
        ' The slip to edit is chosen by the IdSsp read from the row. The asserts below then see
        ' one edited slip, not two: count 1, sum 250000 and date 02/01/2021.
        ssp.EditSsp(New SSP With {.Id = row("IdSsp"), .TglSsp = "02/01/2021", .Kap = "411128", .Kjs = "402", .Jumlah = 250000, .Ntpn = "N2"})
        Assert.Equal(250000.0, ssp.GetSumSsp(idSpt))
        Assert.Equal(1, ssp.GetCountSsp(idSpt))
        Assert.Equal("02/01/2021", ssp.GetMaxTanggal(idSpt))

        ' SSP's text fields start as Nothing: ACE refuses the command.
        Assert.ThrowsAny(Of Exception)(Sub() ssp.SimpanSsp(idSpt, New SSP With {.TglSsp = "25/01/2021", .Kap = "411128", .Kjs = "402"}))

        ' "kap" without @ binds to the only placeholder.
        Dim ref As New DataAccess.Referensi(db)
        ref.Open()
        ' Any row for KAP 411128 shows that the lone placeholder got the value.
        Assert.NotEqual(0, ref.GetKjs("411128").Rows.Count)
    End Sub

    <Fact>
    Public Sub PatchV101AndPasswordUpdateUseJetDdlAndQualifiedColumns()
        Dim db = TestDb.NewDatabase()
        Dim usr As New DataAccess.Users(db)
        usr.Open()
        ' A fresh database starts at 1.0.0. PatchDbV101 moves it to 1.0.1 and adds the
        ' SewakhususCovid rate column and the form 19 reference row checked next.
        Assert.Equal("1.0.0", usr.GetVersionDb())
        usr.PatchDbV101()
        Assert.Equal("1.0.1", usr.GetVersionDb())

        Dim ref As New DataAccess.Referensi(db)
        ref.Open()
        Assert.True(ref.GetListOfRefTarifPPh42().Columns.Contains("SewakhususCovid"))
        Assert.Contains(ref.GetListOfPPh42RefBpLamp2().Rows.Cast(Of DataRow), Function(r) r("IdFormulir") = 19)

        ' A73 was a whole-number column before the patch.
        Dim idSpt = NewSpt(db)
        Dim induk As New DataAccess.PPh42.IndukSpt(db)
        induk.Open()
        Dim f As New DataTemplate.PPh42.IndukSpt With {.IdSpt = idSpt}
        ' Every one of the 91 fields gets a value before saving, and then only field 73 is given a
        ' fraction.
        For i = 1 To 91
            f.SetData(i) = 0
        Next
        f.SetData(73) = 2.5
        induk.SimpanInduk(f)
        ' Reading back 2.5, not 2 or 3, shows that the patch changed A73 so it keeps decimals.
        Assert.Equal(2.5, CDbl(induk.GetInduk(idSpt).Data(73)))

        ' One changed row is expected. The login then succeeds with the name in upper case and the
        ' new password.
        Assert.Equal(1, usr.EditPassword("admin", "rahasia"))
        Assert.True(usr.LoginValid("ADMIN", "rahasia"))
    End Sub

    <Fact>
    Public Sub SlipInsertReadsIdentityAndSearchBindsThreeValuesToFourPlaceholders()
        Dim db = TestDb.NewDatabase()
        Dim usr As New DataAccess.Users(db)
        usr.Open()
        ' The patch runs first, as it does after a login in the program, before any lampiran or
        ' slip is made.
        usr.PatchDbV101()
        Dim idSpt = NewSpt(db)

        Dim lamp As New DataAccess.PPh42.LampiranSpt(db)
        lamp.Open()
        Dim l2 As New LampiranSpt With {.IdFormulir = 2}
        ' CreateLampiranSpt fills l2.Id, which the slips below use as their IdLampiran.
        lamp.CreateLampiranSpt(l2, idSpt)

        Dim bp As New DataAccess.PPh42.BuktiPotong(db)
        bp.Open()
        Dim a As New BuktiPotongA With {.IdLampiran = l2.Id, .IdFormulir = "4", .Nama = "Budi", .Nomor = "0012/A", .Tanggal = "25/01/2021"}
        a.DetilBp.Add(New DetilBuktiPotongA With {.IdJenisPenghasilan = 1, .Bruto = 1000, .Tarif = 25, .PPh = 250})
        ' SimpanBpA fills a.Id from the inserted row's identity, and GetBpA(a.Id) relies on it.
        ' The slip's one detail line is saved along with it.
        bp.SimpanBpA(a)
        ' A second slip with no detail lines, so the list below holds 2 rows.
        bp.SimpanBpA(New BuktiPotongA With {.IdLampiran = l2.Id, .IdFormulir = "6", .Nama = "Sari", .Nomor = "0099/B"})

        Assert.Equal("Budi", bp.GetBpA(a.Id).Nama)
        Assert.Equal(250.0, bp.GetBpA(a.Id).DetilBp(0).PPh)
        Assert.Equal(2, bp.GetListOfBpLamp2(idSpt).Rows.Count)
        ' "0012" matches part of a number, so only "0012/A" is found and "0099/B" is not.
        Dim found = bp.GetListOfBpLamp2(idSpt, "Nomor Bukti", "0012")
        Assert.Equal("0012/A", Assert.Single(found.Rows.Cast(Of DataRow))("Nomor"))
        ' "sa" finds "Sari" despite the difference in case, and it does not find "Budi".
        Assert.Single(bp.GetListOfBpLamp2(idSpt, "Nama", "sa").Rows.Cast(Of DataRow))
    End Sub

    <Fact>
    Public Sub CompactWritesACopyAndRefusesAnExistingTarget()
        Dim db = TestDb.NewDatabase()
        Dim copy = db & ".compact.accdb"
        Dim ref As New DataAccess.Referensi(db)
        ' Compacting needs no Open call. It reads db and writes the copy, which must then open as
        ' a database still at version 1.0.0.
        ref.CompactDatabaseEspt(db, copy)
        Dim usr As New DataAccess.Users(copy)
        usr.Open()
        Assert.Equal("1.0.0", usr.GetVersionDb())
        ' The target file now exists, so a second compact to the same path has to throw.
        Assert.ThrowsAny(Of Exception)(Sub() ref.CompactDatabaseEspt(db, copy))
    End Sub

    <Fact>
    Public Sub ExcelRangeKeepsBlankRowsAndItsColumns()
        ' A new GUID in the name keeps each run's workbook separate.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "impor-" & Guid.NewGuid().ToString("N") & ".xlsx")
        ' SSP: header on row 3, data on rows 4 and 6, row 5 blank, a value beyond column J on row 7.
        Xlsx.WriteWorkbook(file, {"SSP", "PBK"}, {
            "<row r=""1""><c r=""A1"" t=""inlineStr""><is><t>Impor SSP</t></is></c></row>" &
            "<row r=""3""><c r=""A3"" t=""inlineStr""><is><t>NPWP</t></is></c><c r=""B3"" t=""inlineStr""><is><t>Tanggal</t></is></c><c r=""C3"" t=""inlineStr""><is><t>Jumlah</t></is></c></row>" &
            "<row r=""4""><c r=""A4"" t=""inlineStr""><is><t>012345678901000</t></is></c><c r=""B4"" s=""1""><v>44221</v></c><c r=""C4""><v>150000</v></c></row>" &
            "<row r=""6""><c r=""A6"" t=""inlineStr""><is><t>098765432109000</t></is></c><c r=""C6""><v>2500.5</v></c></row>" &
            "<row r=""7""><c r=""K7""><v>1</v></c></row>",
            "<row r=""3""><c r=""A3"" t=""inlineStr""><is><t>Nomor</t></is></c></row>"})

        ' The caller's culture is saved here and restored in Finally, so id-ID does not carry over
        ' into later tests.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("id-ID")
        Try
            Dim xls As New DataExcel.MsExcel(file)
            xls.Open()
            ' With sheets named SSP and PBK, the file passes the payment-import check and fails
            ' the slip-import check.
            Assert.True(xls.CekSignImporPembayaran())
            Assert.False(xls.CekSignImporBp())
            ' The count is 3: rows 4, 5 and 6 under the header on row 3, blank row 5 included. Row
            ' 7 adds nothing, because its only value lies past column J.
            Assert.Equal(3, xls.GetCountAllRecordBayar())
            Dim t = xls.GetDataSSP()
            xls.Close()

            ' The range runs from A to J, ten columns, and the names come from header row 3.
            Assert.Equal(10, t.Columns.Count)
            Assert.Equal("NPWP", t.Columns(0).ColumnName)
            Assert.Equal(3, t.Rows.Count)
            ' B4 holds 44221 with style 1, and it is expected back as the date text "25/01/2021".
            Assert.Equal("25/01/2021", CStr(t.Rows(0)(1)))
            Assert.Equal(150000.0, t.Rows(0)(2))
            ' Blank row 5 is kept as a row of DBNull values, not dropped.
            Assert.True(t.Rows(1).ItemArray.All(Function(v) IsDBNull(v)))
            Assert.True(IsDBNull(t.Rows(2)(1)))
            ' This assignment must not throw, so the date column takes an empty string.
            t.Rows(2)(1) = ""
            ' 2500.5 comes back with its fraction, even though id-ID uses a comma for decimals.
            Assert.Equal(2500.5, CDbl(t.Rows(2)(2)))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub
End Class
