Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Public Class Users
    Inherits MsAccess

    Public Sub New(ByVal filePath As String)
        MyBase.New(filePath)

    End Sub


    ''' <summary>
    ''' Counts the TbUsers rows whose username and Password both match, so any match of one or more
    ''' rows gives True.
    ''' </summary>
    Public Function LoginValid(ByVal usr As String, ByVal pwd As String) As Boolean
        Dim cmd As OleDbCommand = New OleDbCommand

        cmd.Connection = koneksi
        cmd.CommandText = "SELECT COUNT(1) FROM TbUsers WHERE username = @usr AND Password = @pwd"
        ' OleDb binds parameters by position, not by name, so these must be added in the same
        ' order as the placeholders in the SQL text.
        cmd.Parameters.AddWithValue("@usr", usr)
        cmd.Parameters.AddWithValue("@pwd", pwd)

        Dim adapter As New System.Data.OleDb.OleDbDataAdapter
        Dim datas As New System.Data.DataTable
        adapter.SelectCommand = cmd
        adapter.Fill(datas)

        ' COUNT always returns exactly one row, so Rows(0) exists even when nothing matches.
        If datas.Rows(0)(0) > 0 Then
            'sukses login
            Return True
        Else
            'gagal  login
            Return False
        End If
    End Function

    Public Function EditPassword(ByVal usr As String, ByVal pwd As String) As Integer
        Dim cmd As OleDbCommand = New OleDbCommand

        cmd.Connection = koneksi
        cmd.CommandText = "UPDATE TbUsers SET TbUsers.password = @pwd WHERE username = @usr "
        ' Added password first because @pwd appears before @usr in the UPDATE, and OleDb matches
        ' them by position.
        cmd.Parameters.AddWithValue("@pwd", pwd)
        cmd.Parameters.AddWithValue("@usr", usr)

        ' Returns how many rows were updated, so 0 means no user has that username.
        Return cmd.ExecuteNonQuery

    End Function


    ''' <summary>
    ''' Reads Versi from the first TbUsers row returned, or gives an empty string when the table has
    ''' no rows.
    ''' </summary>
    Public Function GetVersionDb() As String
        Dim cmd As OleDbCommand = New OleDbCommand

        cmd.Connection = koneksi
        cmd.CommandText = "SELECT Versi FROM TbUsers"
        Dim adapter As New System.Data.OleDb.OleDbDataAdapter
        Dim datas As New System.Data.DataTable
        adapter.SelectCommand = cmd
        adapter.Fill(datas)

        If datas.Rows.Count > 0 Then
            Return datas.Rows(0)(0)

        End If

        Return ""

    End Function


    ''' <summary>
    ''' Patch database v1.0.1 pph 4(2)
    ''' </summary>
    Public Sub PatchDbV101()
        ' The steps run one by one, and any failure stops the rest. Nothing here undoes the
        ' statements that already ran.
        Try
            Dim cmdA As New OleDb.OleDbCommand

            'add column fasilitascovid
            cmdA.Connection = koneksi
            cmdA.CommandText = "ALTER TABLE TbPPh42BuktiPotongA ADD COLUMN FasilitasCovid BIT DEFAULT 0 NOT NULL"
            cmdA.ExecuteNonQuery()

            'add colum sewakhususcovid
            cmdA.Connection = koneksi
            cmdA.CommandText = "ALTER TABLE TbPPh42RefTarif ADD COLUMN SewakhususCovid SINGLE"
            cmdA.ExecuteNonQuery()

            'init T_SewakhususCovid
            cmdA.Connection = koneksi
            ' Fills the new column on existing rows, which would otherwise be null. The text '0'
            ' is converted to SINGLE.
            cmdA.CommandText = "UPDATE TbPPh42RefTarif SET SewakhususCovid = '0'"
            cmdA.ExecuteNonQuery()

            'add data referensi formulir
            cmdA.Connection = koneksi
            cmdA.CommandText = "INSERT INTO TbPPh42RefFormulir (IdFormulir, NamaFormulir) VALUES (19, 'Penghasilan Dari Persewaan dan Penghasilan Lain Sehubungan dengan Penggunaan Harta selain Sewa Tanah dan/atau Bangunan')"
            cmdA.ExecuteNonQuery()

            cmdA.Connection = koneksi
            ' This row points to IdFormulir 19, the form row inserted just before it, so the two
            ' inserts must keep this order.
            cmdA.CommandText = "INSERT INTO TbPPh42RefJenisPenghasilan (IdJenisPenghasilan, IdFormulir, Uraian) VALUES (34, 19, 'Penghasilan Dari Persewaan dan Penghasilan Lain Sehubungan dengan Penggunaan Harta selain Sewa Tanah dan/atau Bangunan')"
            cmdA.ExecuteNonQuery()


            'alter column to double
            cmdA.Connection = koneksi
            cmdA.CommandText = "ALTER TABLE TbPPh42IndukSpt ALTER COLUMN A73 DOUBLE"
            cmdA.ExecuteNonQuery()

            cmdA.Connection = koneksi
            cmdA.CommandText = "ALTER TABLE TbPPh42IndukSpt ALTER COLUMN A75 DOUBLE"
            cmdA.ExecuteNonQuery()

            cmdA.Connection = koneksi
            cmdA.CommandText = "ALTER TABLE TbPPh42IndukSpt ALTER COLUMN A76 DOUBLE"
            cmdA.ExecuteNonQuery()

            'update db version
            cmdA.CommandText = "UPDATE TbUsers SET TbUsers.Versi = '1.0.1'"
            cmdA.ExecuteNonQuery()


        Catch ex As Exception
            ' Rethrows the exception unchanged, with its original stack trace, to the caller.
            Throw
        End Try
    End Sub


End Class
