Imports PPh42.eSPT

''' <summary>
''' Induk SPT (PPh42.FormulirI1) on a new SPT made by BuatSpt on a fresh empty database.
''' </summary>
Public Class IndukSptTests

    Public Sub New()
        ' The program runs only under id-ID (Main refuses any other culture).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("id-ID")
    End Sub

    ''' <summary>What the user does on leaving a box: the box's own Leave handlers run.</summary>
    Private Shared Sub Isi(ByVal kotak As TextBox, ByVal teks As String)
        ' Control.OnLeave raises the Leave event, so the box's Leave handlers run on the new text
        ' without moving focus.
        kotak.Text = teks
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(kotak, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Reads the induk of the session SPT fresh from the database on each call; Using disposes the
    ''' connection.
    ''' </summary>
    Private Shared Function Induk() As DataTemplate.PPh42.IndukSpt
        Using da As New DataAccess.PPh42.IndukSpt(Utility.ACCESS_FILE_PATH)
            da.Open()
            Return da.GetInduk(Utility.SESSION_SPT.Id)
        End Using
    End Function

    <Fact>
    Public Sub SimpanSavesTheRowsPPhAndTheTotals()
        Sesi.BukaSptBaru()
        Using f As New PPh42.eSPT.PPh42.FormulirI1
            f.Show()
            ' Values go in through Isi so each box's Leave handling fills the computed boxes, as
            ' A3 shows below.
            Isi(f.A1, "1000000")
            Isi(f.A2, "15")
            Isi(f.A10, "2000000")
            Isi(f.A11, "10")
            ' A3 = 1,000,000 × 15 % = 150,000, shown with id-ID's dot grouping.
            Assert.Equal("150.000", f.A3.Text)
            f.A91.Text = "15022021"
            Assert.Equal({"Info"}, Klik(f.Button1))
        End Using

        Dim tpl = Induk()
        ' The saved values follow the same arithmetic: A12 = 2,000,000 × 10 % = 200,000, A70 =
        ' 1,000,000 + 2,000,000 and A71 = 150,000 + 200,000.
        Assert.Equal(1000000, tpl.A1)
        Assert.Equal(15, tpl.A2)
        Assert.Equal(150000, tpl.A3)
        Assert.Equal(200000, tpl.A12)
        Assert.Equal(3000000, tpl.A70)
        Assert.Equal(350000, tpl.A71)
    End Sub

    <Fact>
    Public Sub SimpanWithoutASignerNameWarnsOnTheSignerTab()
        Sesi.BukaSptBaru()
        Using f As New PPh42.eSPT.PPh42.FormulirI1
            f.Show()
            f.A89.Text = ""
            Assert.Equal({"Perhatian"}, Klik(f.Button1))
            ' Besides the "Perhatian", the form brings TabPage5 to the front.
            Assert.Same(f.TabPage5, f.TabControl1.SelectedTab)
        End Using
    End Sub

    <Fact>
    Public Sub ResyncTwiceGivesTheSameDepositTotalsAsOnce()
        Sesi.BukaSptBaru()
        ' A deposit interest slip (Bp5, in the country) on attachment 2, as Bp5 saves it.
        Using da As New DataAccess.PPh42.LampiranSpt(Utility.ACCESS_FILE_PATH), bp As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
            da.Open()
            bp.Open()
            ' IdFormulir 5 goes on the Id of attachment 2, with a single detail of 1,000,000 at 20
            ' % = 200,000.
            Dim slip As New DataTemplate.PPh42.BuktiPotongA With {.IdLampiran = da.GetLampiranSpt(Utility.SESSION_SPT.Id, "2").Id, .IdFormulir = "5",
                .Npwp = "012345674000000", .Nama = "BANK", .Nomor = "1", .Tanggal = "31/01/2021", .JumlahBruto = 1000000, .JumlahPPh = 200000}
            slip.DetilBp.Add(New DataTemplate.PPh42.DetilBuktiPotongA With {.IdJenisPenghasilan = 2, .Bruto = 1000000, .Tarif = 20, .PPh = 200000, .Opsi = "DN"})
            bp.SimpanBpA(slip)
        End Using

        Dim totals As New List(Of Double())
        Using f As New PPh42.eSPT.PPh42.FormulirI1
            ' Two passes run over the same data. Attachment 18 must show the slip's 1,000,000 and
            ' 200,000 after each pass, not 2,000,000 and 400,000 after the second, so a resync
            ' recomputes rather than adds.
            For i As Integer = 1 To 2
                f.ResyncIndukLampiran()
                Using da As New DataAccess.PPh42.LampiranSpt(Utility.ACCESS_FILE_PATH)
                    da.Open()
                    Dim lamp = da.GetLampiranSpt(Utility.SESSION_SPT.Id, "18")
                    totals.Add({lamp.A1, lamp.A2})
                End Using
            Next
        End Using

        Assert.Equal({1000000.0, 200000.0}, totals(0))
        Assert.Equal(totals(0), totals(1))
        ' The resync also carries the deposit bruto into the induk's A1.
        Assert.Equal(1000000, Induk().A1)
    End Sub

End Class
