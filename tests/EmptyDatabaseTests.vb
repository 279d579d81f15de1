''' <summary>
''' Checks the data layer directly on fresh databases from TestDb, mostly without forms. The first
''' test logs in on a 1.0.0 file, then runs Main's private CekVersiDb by reflection against the same
''' file. It then reads version 1.0.1, the SewakhususCovid column, an IdFormulir 19 reference row, a
''' saved FasilitasCovid flag and a fractional A73. The other tests check that login ignores case in
''' both user name and password, and that Ids passed as text find rows and keep counting up after a
''' delete.
''' </summary>
Public Class EmptyDatabaseTests

    <Fact>
    Public Sub FirstLoginPatchesTheTemplateTo101()
        Dim file = TestDb.NewDatabase()
        Dim usr As New DataAccess.Users(file)
        usr.Open()
        Assert.True(usr.LoginValid("admin", "admin"))
        Assert.Equal("1.0.0", usr.GetVersionDb())
        usr.Close()

        ' Main runs its version check after the login.
        Using main As New PPh42.eSPT.Main
            ' Set after Main is built and before CekVersiDb runs, so the check works on the file
            ' this test opened.
            PPh42.eSPT.Utility.ACCESS_FILE_PATH = file
            GetType(PPh42.eSPT.Main).GetMethod("CekVersiDb", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, Nothing)
        End Using

        ' The same Users object is opened again after Close to read the version the check wrote.
        usr.Open()
        Assert.Equal("1.0.1", usr.GetVersionDb())
        usr.Close()

        Dim ref As New DataAccess.Referensi(file)
        ref.Open()
        Assert.True(ref.GetListOfRefTarifPPh42().Columns.Contains("SewakhususCovid"))
        Assert.Contains(ref.GetListOfPPh42RefBpLamp2().Rows.Cast(Of DataRow)(), Function(r) CInt(r("IdFormulir")) = 19)
        ref.Close()

        ' FasilitasCovid is saved with a slip; A73 keeps its fraction once it is DOUBLE.
        Dim bp As New DataAccess.PPh42.BuktiPotong(file)
        bp.Open()
        Dim slip As New DataTemplate.PPh42.BuktiPotongA With {.IdLampiran = "1", .IdFormulir = "19", .FasilitasCovid = 1}
        bp.SimpanBpA(slip)
        Assert.NotEqual(0, CInt(bp.GetBpA(slip.Id).FasilitasCovid))
        bp.Close()
        Dim induk As New DataAccess.PPh42.IndukSpt(file)
        induk.Open()
        induk.SimpanInduk(New DataTemplate.PPh42.IndukSpt With {.IdSpt = 1, .A73 = 1.5})
        Assert.Equal(1.5, induk.GetInduk("1").A73)
        induk.Close()
    End Sub

    <Fact>
    Public Sub LoginIgnoresCaseAndRejectsAWrongPassword()
        Dim usr As New DataAccess.Users(TestDb.NewDatabase())
        usr.Open()
        Assert.True(usr.LoginValid("ADMIN", "Admin"))
        Assert.False(usr.LoginValid("admin", "salah"))
        usr.Close()
    End Sub

    <Fact>
    Public Sub IdsGivenAsTextFindRowsAndAreNeverReused()
        Dim file = TestDb.NewDatabase()
        Dim hdr As New DataAccess.HeaderSpt(file)
        hdr.Open()
        hdr.CreateSpt(New DataTemplate.HeaderSpt With {.ThnPjk = 2021, .MasaPjk = 3, .RevNo = 0, .JnsSpt = 1})
        Dim idSpt As String = hdr.GetHeaderSpt(1, 2021, 3, 0).Id
        Assert.True(hdr.IsSptExists(idSpt))
        hdr.Close()

        Dim pbk As New DataAccess.Pemindahbukuan(file)
        pbk.Open()
        Dim p As New DataTemplate.Pbk With {.IdSpt = idSpt, .TanggalPbk = "01/03/2021", .NomorPbk = "PBK1", .JumlahPbk = 1000}
        pbk.SimpanPbk(p)
        pbk.HapusPbk(CStr(pbk.GetListOfPbk(idSpt).Rows(0)("IdPbk")))
        pbk.SimpanPbk(p)
        ' The first row took Id 1; after it is deleted, the next save gets 2 rather than 1 again.
        Assert.Equal(2, CInt(pbk.GetListOfPbk(idSpt).Rows(0)("IdPbk")))
        pbk.Close()
    End Sub

End Class
