''' <summary>
''' Provides reference data and maintenance for the Access database. It reads identity codes, PPh
''' 4(2) tariffs, SSP KJS entries and fixed subsets of PPh 4(2) forms, and it updates all tariff
''' rates in one statement. The query methods build their own command and adapter on the inherited
''' Koneksi connection and return the filled DataTable. CompactDatabaseEspt works on database files
''' through DAO instead, without using that connection.
''' </summary>
Public Class Referensi
    Inherits MsAccess

    ''' <summary>
    ''' Uses DAO's DBEngine.CompactDatabase to write a compacted copy of PathOldFile to PathNewFile.
    ''' The skipped arguments keep their defaults, and the last argument is the connect string that
    ''' carries the database password. DAO raises an error if PathNewFile already exists.
    ''' </summary>
    Public Sub CompactDatabaseEspt(ByVal PathOldFile As String, ByVal PathNewFile As String)
        Dim obj As New Microsoft.Office.Interop.Access.Dao.DBEngine

        obj.CompactDatabase(PathOldFile, PathNewFile, , , ";pwd=<database-password>")
    End Sub

    Public Sub New(filePath As String)
        MyBase.New(filePath)
    End Sub

    ''' <summary>
    ''' Returns every identity code with its name, sorted by IdKode.
    ''' </summary>
    Public Function GetListOfRefIdentitas() As DataTable
        Dim cmd = New OleDb.OleDbCommand()
        Dim da = New OleDb.OleDbDataAdapter()
        Dim dt = New DataTable()
        Try
            cmd.Connection = Koneksi
            cmd.CommandText = "SELECT IdKode, NamaIdentitas FROM TbRefKodeIdentitas ORDER BY IdKode"
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Finally
            dt.Dispose()
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns all columns of the tariff table. These are the same columns that EditTarifPPh42
    ''' overwrites.
    ''' </summary>
    Public Function GetListOfRefTarifPPh42() As DataTable
        Dim cmd = New OleDb.OleDbCommand()
        Dim da = New OleDb.OleDbDataAdapter()
        Dim dt = New DataTable()
        Try
            cmd.Connection = Koneksi
            cmd.CommandText = "SELECT * FROM TbPPh42RefTarif"
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Finally
            dt.Dispose()
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' a1 to a16 map in order to the columns from Undian through SewakhususCovid. The statement has
    ''' no WHERE clause, so every row in TbPPh42RefTarif receives these values. The return value is
    ''' the number of rows updated.
    ''' </summary>
    Public Function EditTarifPPh42(ByVal a1 As Double, ByVal a2 As Double, ByVal a3 As Double, ByVal a4 As Double, _
                                   ByVal a5 As Double, ByVal a6 As Double, ByVal a7 As Double, ByVal a8 As Double, _
                                   ByVal a9 As Double, ByVal a10 As Double, ByVal a11 As Double, ByVal a12 As Double, _
                                   ByVal a13 As Double, ByVal a14 As Double, ByVal a15 As Double, ByVal a16 As Double) As Integer
        Dim cmd = New OleDb.OleDbCommand()

        Try
            cmd.Connection = Koneksi
            cmd.CommandText = "UPDATE TbPPh42RefTarif SET Undian = @a1, BungaDeposito = @a2, SahamPendiri = @a3, SahamBukanPendiri = @a4, SewaTanah = @a5, JaskonPelaksanaKecil = @a6, " _
                & "JaskonPelaksanaNonKualifikasi = @a7, JaskonPelaksanaLainnya = @a8, JaskonPerencana = @a9, JaskonPerencanaNonKualifikasi = @a10, " _
                & "BungaDiskonto = @a11, Koperasi = @a12, Derivatif = @a13, Deviden = @a14, PP23 = @a15, SewakhususCovid = @a16 "
            cmd.Parameters.AddWithValue("@a1", a1)
            cmd.Parameters.AddWithValue("@a2", a2)
            cmd.Parameters.AddWithValue("@a3", a3)
            cmd.Parameters.AddWithValue("@a4", a4)
            cmd.Parameters.AddWithValue("@a5", a5)
            cmd.Parameters.AddWithValue("@a6", a6)
            cmd.Parameters.AddWithValue("@a7", a7)
            cmd.Parameters.AddWithValue("@a8", a8)
            cmd.Parameters.AddWithValue("@a9", a9)
            cmd.Parameters.AddWithValue("@a10", a10)
            cmd.Parameters.AddWithValue("@a11", a11)
            cmd.Parameters.AddWithValue("@a12", a12)
            cmd.Parameters.AddWithValue("@a13", a13)
            cmd.Parameters.AddWithValue("@a14", a14)
            cmd.Parameters.AddWithValue("@a15", a15)
            cmd.Parameters.AddWithValue("@a16", a16)


            Return cmd.ExecuteNonQuery
        Finally
            cmd.Dispose()
        End Try
    End Function

    Public Function GetKjs(ByVal kap As String) As DataTable
        Dim cmd = New OleDb.OleDbCommand()
        Dim da = New OleDb.OleDbDataAdapter()
        Dim dt = New DataTable()
        Try
            cmd.Connection = Koneksi
            cmd.CommandText = "SELECT Kjs, Uraian FROM TbRefSsp WHERE Kap = @kap ORDER BY Kjs"
            ' The name "kap" lacks the @ used in the SQL, but OleDb binds by position, so this
            ' value still fills the single @kap placeholder.
            cmd.Parameters.AddWithValue("kap", kap)
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Finally
            dt.Dispose()
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the ten forms whose IdFormulir is in the fixed list, sorted by id. A form missing
    ''' from TbPPh42RefFormulir is simply absent from the result.
    ''' </summary>
    Public Function GetListOfPPh42RefBpLamp2() As DataTable
        Dim cmd = New OleDb.OleDbCommand()
        Dim da = New OleDb.OleDbDataAdapter()
        Dim dt = New DataTable()
        Try
            '4,5,6,7,8,9,10,11,16,19

            cmd.Connection = Koneksi
            cmd.CommandText = "SELECT IdFormulir, NamaFormulir FROM TbPPh42RefFormulir " _
                & "WHERE IdFormulir IN (4, 5, 6, 7, 8, 9, 10, 11, 16, 19) ORDER BY IdFormulir"
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Finally
            dt.Dispose()
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Only IdFormulir 5 qualifies, so the result has at most one row, assuming the id is unique.
    ''' </summary>
    Public Function GetListOfPPh42RefBpLamp3() As DataTable
        Dim cmd = New OleDb.OleDbCommand()
        Dim da = New OleDb.OleDbDataAdapter()
        Dim dt = New DataTable()
        Try
            cmd.Connection = Koneksi
            cmd.CommandText = "SELECT IdFormulir, NamaFormulir FROM TbPPh42RefFormulir " _
                & "WHERE IdFormulir IN (5) ORDER BY IdFormulir"
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Finally
            dt.Dispose()
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the forms with IdFormulir 12, 14 and 15, sorted by id, so the result has at most
    ''' three rows if the ids are unique.
    ''' </summary>
    Public Function GetListOfPPh42RefBpLampS() As DataTable
        Dim cmd = New OleDb.OleDbCommand()
        Dim da = New OleDb.OleDbDataAdapter()
        Dim dt = New DataTable()
        Try
            cmd.Connection = Koneksi
            cmd.CommandText = "SELECT IdFormulir, NamaFormulir FROM TbPPh42RefFormulir " _
                & "WHERE IdFormulir IN (12, 14, 15) ORDER BY IdFormulir"
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Finally
            dt.Dispose()
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
