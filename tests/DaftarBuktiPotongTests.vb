Imports PPh42.eSPT
Imports PPh42.eSPT.PPh42

''' <summary>
''' Daftar Bukti Pemotongan (FormulirI2) on a new SPT for March 2021, driven through its own
''' buttons; slips are entered through PilihanBp and the Bp4, Bp5 and Bp9 forms that its buttons open.
''' </summary>
Public Class DaftarBuktiPotongTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this runs before every test and sets id-ID on
    ''' the thread that drives the forms.
    ''' </summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("id-ID")
    End Sub

    ''' <summary>
    ''' Fills the Bp4 form that Klik hands over: the header boxes first, Button4 before the detail
    ''' boxes and Button5 after them, then Button1 last. The F113309 export row checked below
    ''' repeats these values.
    ''' </summary>
    Private Shared Sub IsiBp4(m As Form)
        Dim f = DirectCast(m, Bp4)
        f.A1.Text = "BP4-001" : f.A2.Text = "240000001000000" : f.A5.Text = "PENERIMA HADIAH" : f.A6.Text = "JAKARTA"
        f.Button4.PerformClick()
        f.TextBox1.Text = "MOBIL" : f.TextBox2.Text = "10000000" : f.TextBox4.Text = "2500000"
        f.Button5.PerformClick()
        f.Button1.PerformClick()
    End Sub

    Private Shared Sub IsiBp5(m As Form)
        Dim f = DirectCast(m, Bp5)
        f.A1.Text = "BP5-001" : f.A2.Text = "240000003000000" : f.A5.Text = "PENABUNG" : f.A6.Text = "SURABAYA"
        ' Focus moves into A7 before the value is set and then on to Button1, so whatever A7 does
        ' on entering and leaving runs around the new amount, as it would when a user types it.
        f.A7.Focus() : f.A7.Text = "5000000" : f.Button1.Focus()
        f.Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' Face value 100,000,000 at 5 %, bought at 98,000,000 and sold at 99,000,000: Diskonto
    ''' 1,000,000 + Bunga 5,000,000 = Bruto 6,000,000, PPh 15 % = 900,000.
    ''' </summary>
    Private Shared Sub IsiBp9(m As Form)
        Dim f = DirectCast(m, Bp9)
        f.A1.Text = "BP9-001" : f.A2.Text = "240000002000000" : f.A5.Text = "PEMEGANG OBLIGASI" : f.A6.Text = "BANDUNG"
        f.A7.Text = "ORI 015" : f.A8.Text = "ORI015" : f.A9.Text = "100000000" : f.A10.Text = "5"
        ' Dates are typed as ddMMyyyy digits; the F113317 row below shows them as 15/10/2021,
        ' 01/01/2021 and 10/03/2021.
        f.A11.Text = "15102021" : f.A12.Text = "01012021" : f.A13.Text = "10032021"
        f.A14.Text = "98000000" : f.A15.Text = "99000000"
        f.Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' Single throws when no row, or more than one row, has this Nomor, so the grid must hold the
    ''' full, unfiltered list. The row is clicked as a user would, and its IdBp is returned for
    ''' reading the slip back.
    ''' </summary>
    Private Shared Function Pilih(f As FormulirI2, nomor As String) As Integer
        Dim baris = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("Nomor").Value) = nomor)
        Sesi.KlikBaris(baris)
        Return CInt(baris.Cells("IdBp").Value)
    End Function

    ''' <summary>
    ''' The numbers are sorted so that the assertions do not depend on the order the grid shows.
    ''' </summary>
    Private Shared Function Nomor(f As FormulirI2) As String()
        Return f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Nomor").Value)).OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub SlipsAreAddedExportedEditedFoundAndDeleted()
        Sesi.BukaSptBaru(3)
        Using f As New FormulirI2
            f.Show()
            ' Each slip ends in exactly one "Info", and the sorted numbers below show that all
            ' three were listed.
            Assert.Equal({"Info"}, Klik(f.Button1, AddressOf IsiBp4, "Bp4"))
            Assert.Equal({"Info"}, Klik(f.Button1, AddressOf IsiBp5, "Bp5"))
            Assert.Equal({"Info"}, Klik(f.Button1, AddressOf IsiBp9, "Bp9"))
            Assert.Equal({"BP4-001", "BP5-001", "BP9-001"}, Nomor(f))

            ' A fresh folder under the temp path keeps files from other runs out of the export.
            Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
            IO.Directory.CreateDirectory(folder)
            Assert.Equal({"Info"}, Klik(f.Button6, berkas:=folder, pesanMin:=1))
            ' The program joins the names with backslashes, as Windows paths.
            Dim berkas = folder & "\" & "\DaftarBupotExpor"
            ' Row 0 of each csv is the heading line, so row (1) is the single slip. Fields end
            ' with a trailing ";", and the last two are the withholder's NPWP and name, which the
            ' slip forms never took.
            Assert.Equal("240000001000000;PENERIMA HADIAH;JAKARTA;BP4-001;01/03/2021;MOBIL;10000000;2500000;012345674000000;PT PEMOTONG;",
                         IO.File.ReadAllLines(berkas & "F113309.csv")(1))
            Assert.Equal("240000002000000;PEMEGANG OBLIGASI;BANDUNG;BP9-001;01/03/2021;ORI 015;100000000;ORI015;5;15/10/2021;01/01/2021;10/03/2021;98000000;99000000;1000000;5000000;6000000;900000;012345674000000;PT PEMOTONG;",
                         IO.File.ReadAllLines(berkas & "F113317.csv")(1))
            ' Each F113310 row has its header's fields, each value under its own heading.
            Dim f113310 = IO.File.ReadAllLines(berkas & "F113310.csv").Select(Function(l) l.Split(";"c)).ToArray()
            Assert.Equal(f113310(0).Length, f113310(1).Length)
            Assert.Equal({"5000000", "012345674000000", "PT PEMOTONG"},
                         {"Deposito Rp Bruto", "Npwp Pemotong", "Nama Pemotong"}.Select(Function(h) f113310(1)(Array.IndexOf(f113310(0), h))).ToArray())
            IO.File.Delete(berkas & "F113309.csv") : IO.File.Delete(berkas & "F113310.csv") : IO.File.Delete(berkas & "F113317.csv") : IO.Directory.Delete(folder)

            ' Sold well below cost: Diskonto -8,000,000 + Bunga 5,000,000 gives a negative Bruto and PPh 0.
            Dim IdBp9 = Pilih(f, "BP9-001")
            ' Button2 opens the selected slip in Bp9. Only the sale price A15 changes, from
            ' 99,000,000 to 90,000,000, so Diskonto becomes 90,000,000 − 98,000,000.
            Assert.Equal({"Info"}, Klik(f.Button2, isi:=Sub(m)
                                                           DirectCast(m, Bp9).A15.Text = "90000000"
                                                           DirectCast(m, Bp9).Button1.PerformClick()
                                                       End Sub))
            Using da As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
                da.Open()
                Dim bp = da.GetBpB(IdBp9)
                ' The values are read back from the database, not the grid. Bruto is −3,000,000 =
                ' −8,000,000 + 5,000,000, and PPh stays 0 rather than 15 % of it, −450,000.
                Assert.Equal({-8000000.0, 5000000, -3000000, 0}, {bp.Diskonto, bp.Bunga, bp.JumlahBruto, bp.JumlahPPh})
                da.Close()
            End Using

            ' TextBox1 with Button4 narrows the grid to matching numbers. Clearing the box and
            ' searching again restores all three rows, which Pilih needs below.
            f.TextBox1.Text = "BP9"
            Klik(f.Button4)
            Assert.Equal({"BP9-001"}, Nomor(f))
            f.TextBox1.Text = ""
            Klik(f.Button4)

            Pilih(f, "BP4-001")
            ' The "Konfirmasi" comes before the "Info", and only after both is BP4-001 gone from
            ' the grid.
            Assert.Equal({"Konfirmasi", "Info"}, Klik(f.Button3))
            Assert.Equal({"BP5-001", "BP9-001"}, Nomor(f))
        End Using
    End Sub

    <Fact>
    Public Sub CetakDrawsOnePagePerSelectedSlip()
        Sesi.BukaSptBaru(3)
        Using f As New FormulirI2
            f.Show()
            Klik(f.Button1, AddressOf IsiBp4, "Bp4")
            Klik(f.Button1, AddressOf IsiBp9, "Bp9")
            For Each r As DataGridViewRow In f.DataGridView1.Rows
                r.Selected = True
            Next
            ' Printing raises no message; the preview opens as an MDI child of Main instead.
            Assert.Empty(Klik(f.Button5))

            Dim ppd = Global.PPh42.eSPT.My.MyProject.Forms.Main.MdiChildren.OfType(Of MyPrintPreviewDialog).Single()
            Assert.Equal(2, Sesi.JumlahHalaman(ppd.Document))
            ' The preview is disposed here so it does not stay among Main's MDI children, where a
            ' later Single would find two.
            ppd.Dispose()
        End Using
    End Sub

End Class
