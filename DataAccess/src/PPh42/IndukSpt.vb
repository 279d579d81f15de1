' Reads and writes the main-form row of a PPh42 return in TbPPh42IndukSpt, keyed by IdSpt and
' holding six identity columns plus 91 numbered columns A1 to A91. Each method builds its SQL on
' the inherited koneksi connection, binds values as OleDb parameters and disposes its objects in
' Finally. The 91-column lists come from loops, so the select, insert, update and copy statements
' must all use the same range to stay in step with the template's Data and SetData indexes.
Imports DataAccess.MsAccess
Imports DataTemplate.PPh42
Imports System.Data.OleDb

Namespace PPh42
Public Class IndukSpt
    Inherits MsAccess

    ''' <summary>
    ''' filePath goes unchanged to the base constructor, which supplies the koneksi connection every
    ''' command here uses.
    ''' </summary>
    Public Sub New(ByVal filePath As String)
        MyBase.New(filePath)
    End Sub

    ''' <summary>
    ''' True only when a header row for idSpt has FgDelete = 0 and a main-form row shares its IdSpt;
    ''' a header marked deleted gives a count of 0, so False even if its main-form row remains.
    ''' </summary>
    Public Function IsIndukExist(ByVal idSpt As String) As Boolean
        Dim cmd As New OleDbCommand
        cmd.Connection = Me.koneksi
        cmd.CommandText = "SELECT COUNT(1) FROM TbHeaderSpt dh, TbPPh42IndukSpt id WHERE dh.IdSpt = @id AND FgDelete = 0 AND dh.idSpt = id.idSpt"
        cmd.Parameters.AddWithValue("@id", idSpt)

        Dim adp As New OleDbDataAdapter
        Dim tbl As New DataTable
        Try
            adp.SelectCommand = cmd
            adp.Fill(tbl)

            ' COUNT always returns exactly one row, so Rows(0) is present even when nothing
            ' matches.
            If tbl.Rows(0).Item(0) > 0 Then
                Return True
            End If
            Return False
        Finally
            tbl.Dispose()
            adp.Dispose()
            cmd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Fills a template from the first matching row; with no row it returns a new template at its
    ''' defaults, so a missing row is not an error here, unlike the attachment readers in
    ''' LampiranSpt.
    ''' </summary>
    Public Function GetInduk(ByVal idSpt) As DataTemplate.PPh42.IndukSpt
        Dim ind As New DataTemplate.PPh42.IndukSpt

        Dim cmd As New OleDbCommand
        Dim adp As New OleDbDataAdapter
        Dim tbl As New DataTable

        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "SELECT IdSpt, Npwp, Nama, KodeId, NomorId, Alamat"
            For i = 1 To 91
                cmd.CommandText &= ", A" & i
            Next
            cmd.CommandText &= " FROM TbPPh42IndukSpt WHERE IdSpt = @id"
            cmd.Parameters.AddWithValue("@id", idSpt)

            adp.SelectCommand = cmd
            adp.Fill(tbl)

            If tbl.Rows.Count > 0 Then
                ' A DBNull in any of these columns makes its CType throw, and the exception leaves
                ' after the Finally cleanup.
                ind.IdSpt = CType(tbl.Rows(0)("IdSpt"), Integer)
                ind.Npwp = CType(tbl.Rows(0)("Npwp"), String)
                ind.Nama = CType(tbl.Rows(0)("Nama"), String)
                ind.KodeId = CType(tbl.Rows(0)("KodeId"), Integer)
                ind.NomorId = CType(tbl.Rows(0)("NomorId"), String)
                ind.Alamat = CType(tbl.Rows(0)("Alamat"), String)
                ' Column names A1 to A91 map one-to-one onto SetData indexes 1 to 91.
                For i = 1 To 91
                    Dim u As Object = tbl.Rows(0).Item("A" & CStr(i))
                    ind.SetData(i) = u
                Next
            End If
            Return ind
        Finally
            tbl.Dispose()
            adp.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' The column list and placeholder list come from identical 1-to-91 loops and the parameters
    ''' are added in that same order, because OleDb binds parameters by position rather than by
    ''' name.
    ''' </summary>
    Public Sub SimpanInduk(ByVal f As DataTemplate.PPh42.IndukSpt)
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "INSERT INTO TbPPh42IndukSpt (IdSpt, Npwp, Nama, KodeId, NomorId, Alamat"
            For i = 1 To 91
                cmd.CommandText &= ", A" & i
            Next
            cmd.CommandText &= ") VALUES (@id, @npwp, @nama, @kodeid, @nomorid, @alamat"
            For i = 1 To 91
                cmd.CommandText &= ", @a" & i
            Next
            cmd.CommandText &= ")"

            cmd.Parameters.AddWithValue("@id", f.IdSpt)
            cmd.Parameters.AddWithValue("@npwp", f.Npwp)
            cmd.Parameters.AddWithValue("@nama", f.Nama)
            cmd.Parameters.AddWithValue("@kodeid", f.KodeId)
            cmd.Parameters.AddWithValue("@nomorid", f.NomorId)
            cmd.Parameters.AddWithValue("@alamat", f.Alamat)
            For i = 1 To 91
                cmd.Parameters.AddWithValue("@a" & i, f.Data(i))
            Next
            cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the number of rows updated, 0 when no row has f.IdSpt; IdSpt itself is never
    ''' changed.
    ''' </summary>
    Public Function EditInduk(ByVal f As DataTemplate.PPh42.IndukSpt) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "UPDATE TbPPh42IndukSpt SET Npwp = @npwp, Nama = @nama, KodeId = @kodeid, " & _
                              "NomorId = @nomorid, Alamat = @alamat, A1 = @a1"
            ' A1 is written in the opening text so every later pair can start with a comma.
            For i = 2 To 91
                cmd.CommandText &= ", A" & i & " = @a" & i
            Next
            cmd.CommandText &= " WHERE IdSpt = @id"

            cmd.Parameters.AddWithValue("@npwp", f.Npwp)
            cmd.Parameters.AddWithValue("@nama", f.Nama)
            cmd.Parameters.AddWithValue("@kodeid", f.KodeId)
            cmd.Parameters.AddWithValue("@nomorid", f.NomorId)
            cmd.Parameters.AddWithValue("@alamat", f.Alamat)
            For i = 1 To 91
                cmd.Parameters.AddWithValue("@a" & i, f.Data(i))
            Next
            ' @id is bound last because its placeholder sits in the WHERE clause after all the SET
            ' placeholders.
            cmd.Parameters.AddWithValue("@id", f.IdSpt)

            Return cmd.ExecuteNonQuery
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Duplicates the idSource row under idTujuan with one INSERT ... SELECT and returns the rows
    ''' inserted, 0 if idSource has no row.
    ''' </summary>
    Public Function CopyDataInduk(ByVal idTujuan As String, ByVal idSource As String) As Integer
        Dim cmd As New OleDbCommand

        Try
            cmd.Connection = Me.koneksi

            cmd.CommandText = "INSERT INTO TbPPh42IndukSpt (IdSpt, Npwp, Nama, KodeId, NomorId, Alamat"
            For i As Integer = 1 To 91
                cmd.CommandText &= ", A" & CStr(i)
            Next
            cmd.CommandText &= ") SELECT @idTujuan, Npwp, Nama, KodeId, NomorId, Alamat"
            For i As Integer = 1 To 91
                cmd.CommandText &= ", A" & CStr(i)
            Next
            cmd.CommandText &= " FROM TbPPh42IndukSpt WHERE IdSpt = @id"

            cmd.Parameters.AddWithValue("@idTujuan", idTujuan)
            cmd.Parameters.AddWithValue("@id", idSource)

            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

End Class
End Namespace
