Imports PPh42.eSPT

''' <summary>
''' Login, Profile, Compact, GantiPassword and InputPbk, each driven through its own buttons on
''' a fresh empty database (user admin, password admin).
''' </summary>
Public Class DialogTests

    Public Sub New()
        ' The program runs only under id-ID (Main refuses any other culture).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("id-ID")
    End Sub

    ''' <summary>
    ''' Counts the rows GetKjs gives for 411128; it is taken before and after compacting to show
    ''' that no row was lost. The Finally closes the connection after the count is read.
    ''' </summary>
    Private Shared Function JumlahKjs() As Integer
        Using rf As New DataAccess.Referensi(Utility.ACCESS_FILE_PATH)
            rf.Open()
            Try
                Return rf.GetKjs("411128").Rows.Count
            Finally
                rf.Close()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Opens its own Users connection on the current file for each check, so it sees what the form
    ''' under test wrote.
    ''' </summary>
    Private Shared Function LoginValid(ByVal pwd As String) As Boolean
        Using usr As New DataAccess.Users(Utility.ACCESS_FILE_PATH)
            usr.Open()
            Try
                Return usr.LoginValid("admin", pwd)
            Finally
                usr.Close()
            End Try
        End Using
    End Function

    <Fact>
    Public Sub LoginRefusesAWrongPasswordAndAcceptsTheRightOne()
        ' Each test makes its own empty database and points the shared ACCESS_FILE_PATH, which the
        ' forms read, at it.
        Utility.ACCESS_FILE_PATH = TestDb.NewDatabase()
        ' Cleared first, so the Null check below shows that a refused login does not set the user
        ' name.
        Utility.NAMA_PENGGUNA = Nothing
        Using f As New Login
            f.Show()
            f.TextBox1.Text = "admin"
            f.TextBox2.Text = "salah"
            Assert.Equal({"Perhatian"}, Klik(f.Button1))
            ' DialogResult stays None after the refusal, so the dialog stays up for another try.
            Assert.Equal(DialogResult.None, f.DialogResult)
            Assert.Null(Utility.NAMA_PENGGUNA)

            f.TextBox2.Text = "admin"
            Assert.Empty(Klik(f.Button1))
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal("admin", Utility.NAMA_PENGGUNA)
        End Using
    End Sub

    <Fact>
    Public Sub ProfileSavesANewProfileAndMainShowsIt()
        Utility.ACCESS_FILE_PATH = TestDb.NewDatabase()
        Using f As New Profile
            f.Show()
            f.TbNpwp.Text = "012345674000000"
            f.TbNama.Text = "PT Contoh"
            f.TbNpwpSpt.Text = "123"
            ' A three-digit TbNpwpSpt is refused; left empty, the profile saves.
            Assert.Equal({"Perhatian"}, Klik(f.Button1))

            f.TbNpwpSpt.Text = ""
            Assert.Equal({"Info"}, Klik(f.Button1))
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using

        Using prf As New DataAccess.ProfileWajibPajak(Utility.ACCESS_FILE_PATH)
            prf.Open()
            Assert.Equal("PT Contoh", prf.GetProfile().Nama)
            prf.Close()
        End Using
        Assert.Equal("PT Contoh", Global.PPh42.eSPT.My.MyProject.Forms.Main.ToolStripStatusLabel2.Text)
        Assert.Equal("01.234.567.4-000.000", Global.PPh42.eSPT.My.MyProject.Forms.Main.ToolStripStatusLabel3.Text)
    End Sub

    <Fact>
    Public Sub CompactLeavesASmallerFileWithTheSameRows()
        Utility.ACCESS_FILE_PATH = TestDb.NewDatabase()
        ' Writes straight to the SQLite file. A 100,000-byte random blob as hex is 200,000
        ' characters, and dropping the table leaves the freed pages in the file, so the file is
        ' larger than its data and a compacted copy must be smaller.
        Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Utility.ACCESS_FILE_PATH)
            c.Open()
            Using cmd = c.CreateCommand()
                cmd.CommandText = "CREATE TABLE Sampah (x TEXT); INSERT INTO Sampah VALUES (hex(randomblob(100000))); DROP TABLE Sampah;"
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Dim ukuranAwal = New IO.FileInfo(Utility.ACCESS_FILE_PATH).Length
        Dim barisAwal = JumlahKjs()
        Assert.True(barisAwal > 0)

        Using f As New Compact
            f.Show()
            Assert.Equal({"Info"}, Klik(f.Button1))
        End Using

        ' The checks read the file again at the same path: it is smaller, the rows are all there,
        ' and admin/admin still logs in.
        Assert.True(New IO.FileInfo(Utility.ACCESS_FILE_PATH).Length < ukuranAwal)
        Assert.Equal(barisAwal, JumlahKjs())
        Assert.True(LoginValid("admin"))
    End Sub

    <Fact>
    Public Sub GantiPasswordChangesThePassword()
        Utility.ACCESS_FILE_PATH = TestDb.NewDatabase()
        ' Sets the logged-in user so the change lands on admin. TextBox1 takes the current
        ' password, and TextBox2 and TextBox3 take the new one twice.
        Utility.NAMA_PENGGUNA = "admin"
        Using f As New GantiPassword
            f.Show()
            f.TextBox1.Text = "admin"
            f.TextBox2.Text = "rahasia"
            f.TextBox3.Text = "rahasia"
            Assert.Equal({"Info"}, Klik(f.Button1))
        End Using

        ' The new password works and the old one no longer does.
        Assert.True(LoginValid("rahasia"))
        Assert.False(LoginValid("admin"))
    End Sub

    <Fact>
    Public Sub InputPbkAddsAndEditsARowOfTheOpenSpt()
        Utility.ACCESS_FILE_PATH = TestDb.NewDatabase()
        Using hdr As New DataAccess.HeaderSpt(Utility.ACCESS_FILE_PATH)
            hdr.Open()
            ' InputPbk adds to the SPT in SESSION_SPT, so one is made and read back first.
            hdr.CreateSpt(New DataTemplate.HeaderSpt With {.ThnPjk = 2024, .MasaPjk = 3, .RevNo = 0, .JnsSpt = 0})
            Utility.SESSION_SPT = hdr.GetHeaderSpt(0, 2024, 3, 0)
            hdr.Close()
        End Using

        Using f As New InputPbk
            f.Show()
            ' Under id-ID, "1.500.000" reads as 1,500,000, and the number is stored upper-case as
            ' PBK-001.
            f.TextBox1.Text = "15/04/2024"
            f.TextBox2.Text = "pbk-001"
            f.TextBox3.Text = "1.500.000"
            Assert.Equal({"Info"}, Klik(f.Button1))
        End Using

        ' The saved row is copied into a Pbk, Id included, so that the edit below targets this
        ' row.
        Dim pbk = New DataTemplate.Pbk
        Using dao As New DataAccess.Pemindahbukuan(Utility.ACCESS_FILE_PATH)
            dao.Open()
            Dim row = dao.GetListOfPbk(Utility.SESSION_SPT.Id).Rows.Cast(Of DataRow).Single()
            Assert.Equal("15/04/2024", row("TanggalPbk"))
            Assert.Equal("PBK-001", row("NomorPbk"))
            Assert.Equal(1500000.0, CDbl(row("JumlahPbk")))
            pbk.Id = row("IdPbk")
            pbk.TanggalPbk = row("TanggalPbk")
            pbk.NomorPbk = row("NomorPbk")
            pbk.JumlahPbk = row("JumlahPbk")
            dao.Close()
        End Using

        ' Editing goes through ShowDialog(True, pbk), as ListPbk opens it.
        Using f As New InputPbk
            Dim pesan As String() = Nothing
            ' ShowDialog blocks the test. A WinForms Timer ticks on the same thread inside the
            ' dialog's message loop, so it edits the amount and clicks Button1 while the dialog is
            ' up. Stopping it first keeps it to one tick, and Close ends ShowDialog if the save
            ' left the dialog open.
            Using t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       t.Stop()
                                       f.TextBox3.Text = "2.000.000"
                                       pesan = Klik(f.Button1)
                                       If f.Visible Then f.Close()
                                   End Sub
                t.Start()
                Assert.Equal(DialogResult.OK, f.ShowDialog(True, pbk))
            End Using
            Assert.Equal({"Info"}, pesan)
        End Using

        Using dao As New DataAccess.Pemindahbukuan(Utility.ACCESS_FILE_PATH)
            dao.Open()
            ' Still one row: the edit changed the amount in place and kept the number.
            Dim row = dao.GetListOfPbk(Utility.SESSION_SPT.Id).Rows.Cast(Of DataRow).Single()
            Assert.Equal(2000000.0, CDbl(row("JumlahPbk")))
            Assert.Equal("PBK-001", row("NomorPbk"))
            dao.Close()
        End Using
    End Sub
End Class
