Imports PPh42.eSPT

''' <summary>
''' Slips on the jobs' paths: Lapor SPT's paid amount, the shares import, the Induk print.
''' </summary>
Public Class SlipTests
    <Fact>
    Public Sub LaporSptCountsThePPhOfSelfPaidSlipsAsPaid()
        ' Gives a fresh patched database with a profile and a masa 1 SPT of 2021 in
        ' Utility.SESSION_SPT.
        Sesi.BukaSptBaru()
        UbahInduk(Sub(i) i.A71 = 30000)
        Using lp As New DataAccess.PPh42.LampiranSpt(Utility.ACCESS_FILE_PATH), bp As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
            lp.Open()
            bp.Open()
            ' A self-paid slip, form 12, on the SPT's form 13 lampiran, with PPh 30000, the same
            ' amount as A71 above.
            bp.SimpanBpA(New DataTemplate.PPh42.BuktiPotongA With {.IdLampiran = lp.GetLampiranSpt(Utility.SESSION_SPT.Id, "13").Id, .IdFormulir = "12", .JumlahBruto = 1000000, .JumlahPPh = 30000, .Nomor = "SS-1", .Tanggal = "05/01/2026"})
            lp.Close()
            bp.Close()
        End Using
        Using f As New LaporSpt
            f.Show()
            ' Clearing the current cell first makes setting row 0 a real change, so the form
            ' reacts even if row 0 was already current.
            f.DataGridView1.CurrentCell = Nothing
            f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells("no")
            ' The paid amount shown must be 30000, as formatted by FormatRupiah, so the slip's PPh
            ' is counted as paid.
            Assert.Equal(Utility.FormatRupiah("30000"), f.TextBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ImportedSharesSlipTakesEachKindsRate()
        Sesi.BukaSptBaru()
        Dim t As New DataTable
        For c = 0 To 6
            t.Columns.Add()
        Next
        ' Seven text columns. The last two are the two bruto amounts, 1,000,000 and 2,000,000, one
        ' for each kind.
        Dim r = t.Rows.Add("013456789012000", "A", "B", "S-1", "05/01/2026", 1000000.0, 2000000.0)
        Dim f As New PPh42.eSPT.PPh42.ImporBp
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' The private TplL2 gets an empty LampiranSpt before ConvertToTemplate is called by
        ' reflection, without the form being shown.
        GetType(PPh42.eSPT.PPh42.ImporBp).GetField("TplL2", flags).SetValue(f, New DataTemplate.PPh42.LampiranSpt)
        Dim bp As DataTemplate.PPh42.BuktiPotongA = GetType(PPh42.eSPT.PPh42.ImporBp).GetMethod("ConvertToTemplate", flags).Invoke(f, {"F113311", r})
        ' 5000 on 1,000,000 and 2000 on 2,000,000 give different rates per kind, 0.5% and 0.1%,
        ' and JumlahPPh is their sum, 7000.
        Assert.Equal(5000, bp.GetDetilData(10).PPh)
        Assert.Equal(2000, bp.GetDetilData(11).PPh)
        Assert.Equal(7000, bp.JumlahPPh)
    End Sub

    <Fact>
    Public Sub MenuCetakanPrintsTheIndukPageWithItsSigningDate()
        Sesi.BukaSptBaru()
        UbahInduk(Sub(i)
                      ' A91 is the signing date, and the amounts set here are the ones the page
                      ' check below looks for.
                      i.A91 = "15/02/2026"
                      i.A22 = 40000000 : i.A52 = 5000000 : i.A55 = 6000000 : i.A67 = 3000000 : i.A76 = 7
                  End Sub)
        Using f As New ListCetak
            f.Show()
            f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(1)
            ' Printing row 0 must open no message box.
            Assert.Empty(Klik(f.Button1))
            ' The preview opens as an MDI child of Main, and exactly one is expected.
            Dim preview = Global.PPh42.eSPT.My.MyProject.Forms.Main.MdiChildren.OfType(Of MyPrintPreviewDialog).Single()
            ' Amounts stand on their labelled rows: rows 4, 8, 10 and 11c (y 431, 686, 746, 806) show
            ' theirs left of x 580 in the object value column, rows 9 and 11a (716, 776) none; the
            ' C.3 count stands in its box on line 3 (y 925). A zero prints only "0" at the right edge.
            Assert.Equal(1, Sesi.JumlahHalaman(preview.Document, Sub(bmp)
                                                                     ' Looks for ink in a ten-pixel band starting 3
                                                                     ' pixels below each given row y.
                                                                     Dim tinta = Function(x1 As Integer, x2 As Integer, y As Integer) Sesi.Tinta(bmp, x1, x2, y + 3, y + 13)
                                                                     Assert.Equal({True, True, True, True, False, False, True}, {431, 686, 746, 806, 716, 776}.Select(Function(y) tinta(452, 580, y)).Concat({tinta(353, 397, 925)}))
                                                                 End Sub))
            preview.Dispose()
        End Using
    End Sub
End Class
