Imports PPh42.eSPT
Imports PPh42.eSPT.PPh42

''' <summary>
''' Main's Utility menu (Setting Tarif, Lawan Transaksi, Impor Bukti Potong, Impor Data
''' Pembayaran) and the slip forms of Daftar Bukti Pemotongan, driven through their own buttons.
''' </summary>
Public Class UtilityJobTests

    ''' <summary>
    ''' Types into the named box as a user does: it gets the focus, so leaving it later runs its
    ''' Leave handler.
    ''' </summary>
    Private Shared Sub Ketik(m As Form, nama As String, teks As String)
        ' Giving the box the focus before setting its text means the next focus change, such as
        ' Tekan on a button, leaves this box and runs its Leave handler, as when a user types and
        ' moves on.
        Dim c = m.Controls.Find(nama, True).Single()
        c.Focus()
        c.Text = teks
    End Sub

    ''' <summary>
    ''' Moving the focus to the button first makes the box being typed in lose the focus, so its
    ''' Leave handler runs before the click.
    ''' </summary>
    Private Shared Sub Tekan(m As Form, nama As String)
        Dim b = DirectCast(m.Controls.Find(nama, True).Single(), Button)
        b.Focus()
        b.PerformClick()
    End Sub

    ''' <summary>
    ''' One worksheet row: strings as inline strings, numbers as values, Nothing as an empty cell.
    ''' </summary>
    Private Shared Function Baris(r As Integer, ParamArray isi() As Object) As String
        ' Cells are lettered from A by position, which gives at most 26 columns; for example,
        ' Baris(4, "x", Nothing, 5) gives an inline string in A4, nothing in B4 and the value 5 in
        ' C4.
        Dim s = "<row r=""" & r & """>"
        For i = 0 To isi.Length - 1
            Dim ref = ChrW(65 + i) & r
            If TypeOf isi(i) Is String Then
                s &= "<c r=""" & ref & """ t=""inlineStr""><is><t>" & isi(i) & "</t></is></c>"
            ElseIf isi(i) IsNot Nothing Then
                ' Numbers go through CDbl and the invariant culture, so the value always has a dot
                ' as its decimal separator, whatever the test machine's culture.
                s &= "<c r=""" & ref & """><v>" & CDbl(isi(i)).ToString(Globalization.CultureInfo.InvariantCulture) & "</v></c>"
            End If
        Next
        Return s & "</row>"
    End Function

    ''' <summary>
    ''' Every sheet in names gets a row 3 with "NPWP" in A3. Sheets with a key in data then get that
    ''' data row after it, so listed sheets without data hold only row 3.
    ''' </summary>
    Private Shared Function BukuBaru(names As String(), data As Dictionary(Of String, String)) As String
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "impor-" & Guid.NewGuid().ToString("N") & ".xlsx")
        ' Sheets are numbered in the order of names, and the rows array follows the same order.
        Xlsx.WriteWorkbook(file, names, names.Select(Function(n) Baris(3, "NPWP") & If(data.ContainsKey(n), data(n), "")).ToArray())
        Return file
    End Function

    <Fact>
    Public Sub SettingTarifSavesTheRateAndMainReadsItBack()
        Sesi.BukaSptBaru()
        Using f As New SettingTarif
            f.Show()
            Ketik(f, "A2", "25")
            ' A rate box takes digits and the comma, and refuses letters.
            Dim onKeyPress = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' OnKeyPress is protected, so it is called by reflection; Handled becomes True for a
            ' refused key, so '2' and ',' pass and 'x' is refused.
            Assert.Equal({False, False, True}, "2,x".Select(Function(c)
                                                               Dim k As New KeyPressEventArgs(c)
                                                               onKeyPress.Invoke(f.A2, {k})
                                                               Return k.Handled
                                                           End Function).ToArray())
            ' Saving shows a single "Info" message and nothing else.
            Assert.Equal({"Info"}, Klik(f.Button1).ToArray())
        End Using
        ' The shared TARIF42 takes the new rate in memory at once, without a reload.
        Assert.Equal(25.0, Utility.TARIF42.BungaDeposito)
        Using da As New DataAccess.Referensi(Utility.ACCESS_FILE_PATH)
            da.Open()
            Dim r = da.GetListOfRefTarifPPh42().Rows(0)
            Assert.Equal(25.0, CDbl(r("BungaDeposito")))
            ' Undian is compared with the value in memory, so the other rates are checked to be
            ' saved alongside the one that changed.
            Assert.Equal(Utility.TARIF42.Undian, CDbl(r("Undian")))
            da.Close()
        End Using
    End Sub

    <Fact>
    Public Sub LawanTransaksiIsAddedEditedAndDeleted()
        Sesi.BukaSptBaru()
        Using f As New LawanTransaksi
            f.Show()
            Klik(f.Button1)
            f.TbNpwp.Text = "240000001000000" : f.TbNama.Text = "pt mitra" : f.TbAlamat.Text = "jakarta"
            Assert.Equal({"Info"}, Klik(f.Button5).ToArray())
            Dim baris = Function() f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("npwp").Value & " " & r.Cells("nama").Value & " " & r.Cells("alamat").Value).ToArray()
            Klik(f.Button1)
            f.TbNpwp.Text = "240000002000000" : f.TbNama.Text = "pt dua" : f.TbAlamat.Text = "bandung"
            Assert.Equal({"Info"}, Klik(f.Button5).ToArray())
            ' Name and address come back in upper case ("pt mitra" becomes "PT MITRA"), and rows
            ' are listed in NPWP order.
            Assert.Equal({"240000001000000 PT MITRA JAKARTA", "240000002000000 PT DUA BANDUNG"}, baris())

            ' The edit saves over the row it opened, whatever NPWP the box holds.
            Sesi.KlikBaris(f.DataGridView1.Rows(0))
            Klik(f.Button2)
            ' The NPWP box is locked while editing, and the test still writes the other row's NPWP
            ' into it to show that the edit keys on the opened row.
            Assert.False(f.TbNpwp.Enabled)
            f.TbNpwp.Text = "240000002000000" : f.TbNama.Text = "pt mitra baru"
            Assert.Equal({"Info"}, Klik(f.Button5).ToArray())
            Assert.Equal({"240000001000000 PT MITRA BARU JAKARTA", "240000002000000 PT DUA BANDUNG"}, baris())

            Sesi.KlikBaris(f.DataGridView1.Rows(0))
            ' Deleting asks for confirmation first and then reports with an Info message.
            Assert.Equal({"Konfirmasi", "Info"}, Klik(f.Button3).ToArray())
            Assert.Equal({"240000002000000 PT DUA BANDUNG"}, baris())
        End Using
    End Sub

    <Fact>
    Public Sub ImporBuktiPotongParsesThenSavesTheSlipsIntoTheSpt()
        Sesi.BukaSptBaru()
        ' Twelve sheets are named, but only F113309 and F113319 get a data row, so the other ten
        ' hold nothing below row 3.
        Dim file = BukuBaru({"F113309", "F113310", "F113311", "F113312", "F113316", "F113317", "F113319", "F113321", "PP23", "FAlihTnhBgn", "FSewaTnhBgn", "FJasaKonstruksi"},
                            New Dictionary(Of String, String) From {
                                {"F113309", Baris(4, "240000001000000", "PENERIMA HADIAH", "JAKARTA", "IMP-1", "15/01/2021", "MOBIL", 10000000)},
                                {"F113319", Baris(4, "240000002000000", "ANGGOTA", "BANDUNG", "IMP-2", "20/01/2021", 2000000)}})
        Using f As New ImporBp
            f.Show()
            f.TextBox2.Text = "2021" : f.ComboBox1.SelectedIndex = 0 : f.TextBox4.Text = "0"
            ' The berkas argument supplies the workbook to open, and selesai waits until Button1
            ' is enabled again, which marks the end of the parse. An empty result means no message
            ' was shown.
            Assert.Empty(Klik(f.Button1, berkas:=file, selesai:=Function() f.Button1.Enabled))
            ' Both data rows land in the first grid and none in the second.
            Assert.Equal(2, f.DataGridView1.Rows.Count)
            Assert.Equal(0, f.DataGridView2.Rows.Count)
            ' Button4 saves the parsed rows; the same selesai condition waits for the save to
            ' finish.
            Assert.Empty(Klik(f.Button4, selesai:=Function() f.Button1.Enabled))
            Assert.Equal(0, f.DataGridView2.Rows.Count)
            ' Saved slips cannot be saved a second time; only a new parse offers Simpan again.
            Assert.False(f.Button4.Enabled)
        End Using
        Using da As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
            da.Open()
            ' Rows are sorted by Nomor so the comparison does not depend on storage order.
            Dim bp = da.GetListOfBpLamp2(Utility.SESSION_SPT.Id).Rows.Cast(Of DataRow).OrderBy(Function(r) CStr(r("Nomor"))).ToList()
            ' Worked numbers: 2,500,000 is 25% of 10,000,000 for form 4, and 200,000 is 10% of
            ' 2,000,000 for form 10.
            Assert.Equal({"IMP-1 4 10000000 2500000", "IMP-2 10 2000000 200000"},
                         bp.Select(Function(r) r("Nomor") & " " & r("IdFormulir") & " " & r("JumlahBruto") & " " & r("JumlahPPh")).ToArray())
            da.Close()
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub ImporDataPembayaranParsesThenSavesSspAndPbk()
        Sesi.BukaSptBaru()
        Dim file = BukuBaru({"SSP", "PBK"}, New Dictionary(Of String, String) From {
                                {"SSP", Baris(4, "411128", "199", "NTPN0001", 150000, "25/01/2021")},
                                {"PBK", Baris(4, "PBK-01", 50000, "20/01/2021")}})
        Using f As New ImporSspBpk
            f.Show()
            f.TextBox2.Text = "2021" : f.ComboBox1.SelectedIndex = 0 : f.TextBox4.Text = "0"
            Assert.Empty(Klik(f.Button1, berkas:=file, selesai:=Function() f.Button1.Enabled))
            Assert.Equal(2, f.DataGridView1.Rows.Count)
            Assert.Empty(Klik(f.Button4, selesai:=Function() f.Button1.Enabled))
            Assert.Equal(0, f.DataGridView2.Rows.Count)
            Assert.False(f.Button4.Enabled)
        End Using
        Using ssp As New DataAccess.SuratSetoranPajak(Utility.ACCESS_FILE_PATH), pbk As New DataAccess.Pemindahbukuan(Utility.ACCESS_FILE_PATH)
            ssp.Open()
            pbk.Open()
            Dim s = ssp.GetListOfSsp(Utility.SESSION_SPT.Id).Rows.Cast(Of DataRow).Single()
            ' The dates were written as strings in the workbook ("25/01/2021") and come back from
            ' the database in the same day/month/year text.
            Assert.Equal("411128 199 NTPN0001 150000 25/01/2021", s("Kap") & " " & s("Kjs") & " " & s("Ntpn") & " " & s("Jumlah") & " " & s("TglSsp"))
            Dim p = pbk.GetListOfPbk(Utility.SESSION_SPT.Id).Rows.Cast(Of DataRow).Single()
            Assert.Equal("PBK-01 50000 20/01/2021", p("NomorPbk") & " " & p("JumlahPbk") & " " & p("TanggalPbk"))
            ssp.Close()
            pbk.Close()
        End Using
        IO.File.Delete(file)
    End Sub

    ''' <summary>
    ''' Fills the slip's header (number, NPWP, name, address); the form's own fields follow.
    ''' </summary>
    Private Shared Sub Kepala(m As Form, nomor As String)
        Ketik(m, "A1", nomor) : Ketik(m, "A2", "240000001000000") : Ketik(m, "A5", "PENERIMA") : Ketik(m, "A6", "JAKARTA")
    End Sub

    ''' <summary>
    ''' A slip with one detail line entered in the form's panel: Tambah, Bruto, Simpan line.
    ''' </summary>
    Private Shared Sub IsiDetil(m As Form)
        Tekan(m, "Button4")
        Ketik(m, "TextBox2", "10000000")
        Tekan(m, "Button5")
    End Sub

    <Fact>
    Public Sub EachSlipFormSavesItsSlipThroughSimpan()
        Sesi.BukaSptBaru()
        ' Each entry fills only the fields that are particular to its slip kind; Kepala fills the
        ' shared header before the entry runs.
        Dim isi As New Dictionary(Of String, Action(Of Form)) From {
            {"Bp5", Sub(m) Ketik(m, "A7", "10000000")},
            {"Bp6", Sub(m) Ketik(m, "A7", "10000000")},
            {"Bp7", Sub(m)
                        ' Bp7 needs A10, A8 and a detail line, where Bp5, Bp6 and Bp8 take a
                        ' single amount in A7.
                        Ketik(m, "A10", "123456789012345678") : Ketik(m, "A8", "JAKARTA")
                        IsiDetil(m)
                    End Sub},
            {"Bp8", Sub(m) Ketik(m, "A7", "10000000")},
            {"Bp10", AddressOf IsiDetil},
            {"Bp11", AddressOf IsiDetil},
            {"Bp16", AddressOf IsiDetil},
            {"Bp19", AddressOf IsiDetil}}
        Dim hasil As New List(Of String)
        Using f As New FormulirI2
            f.Show()
            ' A slip begun without an NPWP and left unsaved: leaving its address stores no counterparty.
            Assert.Empty(Klik(f.Button1, pilihan:="Bp5", isi:=Sub(m)
                                                                Ketik(m, "A6", "JAKARTA")
                                                                Ketik(m, "A7", "10000000")
                                                            End Sub))
            For Each jenis In isi.Keys
                ' Bp16 gets a 16-digit number and the other kinds get "NO-" plus their kind; the
                ' check below rebuilds the same numbers.
                Dim nomor = If(jenis = "Bp16", "1234567890123456", "NO-" & jenis)
                Dim pesan = Klik(f.Button1, pilihan:=jenis, isi:=Sub(m)
                                                       Kepala(m, nomor)
                                                       isi(jenis)(m)
                                                       ' Button1 on the slip form is its Simpan.
                                                       Tekan(m, "Button1")
                                                   End Sub)
                ' Results are collected and asserted together, so a failure shows the outcome for
                ' every kind at once.
                hasil.Add(jenis & ": " & String.Join(",", pesan))
            Next
        End Using
        Assert.Equal(isi.Keys.Select(Function(j) j & ": Info").ToArray(), hasil.ToArray())
        Using da As New DataAccess.PPh42.BuktiPotong(Utility.ACCESS_FILE_PATH)
            da.Open()
            ' Rows are keyed by IdFormulir, which matches the digits after "Bp", for example "5"
            ' for "Bp5"; a duplicate IdFormulir would make ToDictionary throw.
            Dim bp = da.GetListOfBpLamp2(Utility.SESSION_SPT.Id).Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r("IdFormulir")), Function(r) r("Nomor") & " " & r("JumlahBruto") & " " & r("JumlahPPh"))
            ' Each form takes its own rate: 10,000,000 at the rate of its income kind.
            Dim t = Utility.TARIF42
            Dim tarif As New Dictionary(Of String, Double) From {
                {"Bp5", t.BungaDeposito}, {"Bp6", t.SahamPendiri}, {"Bp7", t.SewaTanah}, {"Bp8", t.JaskonPelaksanaKecil},
                {"Bp10", t.Koperasi}, {"Bp11", t.Deviden}, {"Bp16", t.Pp23}, {"Bp19", t.SewakhususCovid}}
            For Each jenis In isi.Keys
                Dim nomor = If(jenis = "Bp16", "1234567890123456", "NO-" & jenis)
                ' 100000 * rate equals 10,000,000 * rate / 100; at a rate of 20 the expected line
                ' would be "NO-Bp5 10000000 2000000".
                Assert.Equal(nomor & " 10000000 " & (100000 * tarif(jenis)), bp(jenis.Substring(2)))
            Next
            da.Close()
        End Using
        Using lt As New DataAccess.LawanTransaksi(Utility.ACCESS_FILE_PATH)
            lt.Open()
            ' Eight slips were saved under the same header NPWP, yet exactly one counterparty row
            ' exists, so repeated NPWPs do not add rows.
            Assert.Equal({"240000001000000"}, lt.GetListLawanTransaksi().Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Npwp"))).ToArray())
            lt.Close()
        End Using
    End Sub
End Class
