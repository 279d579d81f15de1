' Queries and edits rows of TbPbk, each linked by IdSpt to a header row in TbHeaderSpt, using the
' connection from MsAccess. The read methods join TbPbk to TbHeaderSpt and see only entries whose
' header has FgDelete = 0, while the edit and delete methods work on TbPbk alone by IdPbk or
' IdSpt. Each command is parameterized, disposed in a Finally block, and needs Open to have been
' called on the base class first.
Imports System.Data.OleDb
Imports DataTemplate

Public Class Pemindahbukuan
    Inherits MsAccess

    Public Sub New(ByVal filePath As String)
        MyBase.New(filePath)
    End Sub

    Public Function GetCountPbk(ByVal idspt As String) As Integer
        Dim cmd As New OleDbCommand
        Dim adapter As New OleDbDataAdapter
        Dim tbl As New DataTable

        Try
            cmd.Connection = koneksi
            ' The join on idspt with FgDelete = 0 means entries under a header flagged as deleted
            ' are not counted, so the result is 0 for such an SPT even when TbPbk rows exist for
            ' it.
            cmd.CommandText = "SELECT COUNT(1) FROM TbPbk ss, TbHeaderSpt dh" & _
                " WHERE dh.IdSpt = @id AND dh.FgDelete = 0 AND dh.idspt = ss.idspt "
            cmd.Parameters.AddWithValue("@id", idspt)
            adapter.SelectCommand = cmd
            adapter.Fill(tbl)
            If tbl.Rows.Count > 0 Then
                Return CInt(tbl.Rows(0).Item(0))
            End If
            Return 0
        Finally
            tbl.Dispose()
            adapter.Dispose()
            cmd.Dispose()
        End Try
    End Function

    Public Function GetSumPbk(ByVal idspt As String) As Double
        Dim cmd As New OleDbCommand
        Dim adapter As New OleDbDataAdapter
        Dim tbl As New DataTable

        Try
            cmd.Connection = koneksi
            ' GROUP BY makes the query return no row at all when nothing matches, instead of one
            ' row holding a null SUM, so the Rows.Count check returns 0; with two entries of 100
            ' and 250 the result is 350.
            cmd.CommandText = "SELECT SUM(ss.JumlahPbk) FROM TbPbk ss, TbHeaderSpt dh" & _
                " WHERE dh.IdSpt = @id AND dh.FgDelete = 0 AND dh.idspt = ss.idspt GROUP BY ss.idspt"
            cmd.Parameters.AddWithValue("@id", idspt)
            adapter.SelectCommand = cmd
            adapter.Fill(tbl)
            If tbl.Rows.Count > 0 Then
                Return CDbl(tbl.Rows(0).Item(0))
            End If
            Return 0
        Finally
            tbl.Dispose()
            adapter.Dispose()
            cmd.Dispose()
        End Try
    End Function

    Public Function GetListOfPbk(ByVal idspt As String) As DataTable
        Dim cmd As New OleDbCommand
        Dim adapter As New OleDbDataAdapter
        Dim tbl As New DataTable

        Try
            cmd.Connection = koneksi
            ' Uses the same join and FgDelete filter as the count and sum, so the number of rows
            ' returned agrees with GetCountPbk for the same idspt.
            cmd.CommandText = "SELECT ss.IdPbk, ss.IdSpt, ss.TanggalPbk, ss.NomorPbk, ss.JumlahPbk" & _
                " FROM TbPbk ss, TbHeaderSpt dh WHERE dh.IdSpt = @id AND dh.FgDelete = 0 AND dh.idspt = ss.idspt"
            cmd.Parameters.AddWithValue("@id", idspt)
            adapter.SelectCommand = cmd
            adapter.Fill(tbl)
            Return tbl
        Finally
            tbl.Dispose()
            adapter.Dispose()
            cmd.Dispose()
        End Try
    End Function

    Public Function SimpanPbk(ByVal pbk As Pbk) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "INSERT INTO TbPbk (IdSpt, TanggalPbk, NomorPbk, JumlahPbk)" & _
                " VALUES (@idSpt, @TanggalPbk, @NomorPbk, @JumlahPbk)"

            ' Parameters bind by position, so they follow the column order of the INSERT; IdPbk is
            ' not set here.
            cmd.Parameters.AddWithValue("@idSpt", pbk.IdSpt)
            cmd.Parameters.AddWithValue("@TanggalPbk", pbk.TanggalPbk)
            cmd.Parameters.AddWithValue("@NomorPbk", pbk.NomorPbk)
            cmd.Parameters.AddWithValue("@JumlahPbk", pbk.JumlahPbk)

            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    Public Function EditPbk(ByVal pbk As Pbk) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbPbk" & _
                " SET TanggalPbk = @TanggalPbk, NomorPbk = @NomorPbk, JumlahPbk = @JumlahPbk WHERE IdPbk = @id"

            cmd.Parameters.AddWithValue("@TanggalPbk", pbk.TanggalPbk)
            cmd.Parameters.AddWithValue("@NomorPbk", pbk.NomorPbk)
            cmd.Parameters.AddWithValue("@JumlahPbk", pbk.JumlahPbk)
            ' @id is added last because OleDb matches parameters by position and the WHERE
            ' placeholder comes after the three SET values.
            cmd.Parameters.AddWithValue("@id", pbk.Id)

            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    Public Function HapusPbk(ByVal id As String) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "DELETE FROM TbPbk WHERE IdPbk = @id"
            cmd.Parameters.AddWithValue("@id", id)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Removes every TbPbk entry for the given IdSpt without checking the header's FgDelete flag,
    ''' and returns the number of rows deleted.
    ''' </summary>
    Public Function HapusAllPbk(ByVal id As String) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "DELETE FROM TbPbk WHERE IdSpt = @id"
            cmd.Parameters.AddWithValue("@id", id)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

End Class
