' Keeps the rows of TbSsp for a return identified by IdSpt, each with a date, Kap, Kjs, a summable
' Jumlah and Ntpn. Every read joins TbHeaderSpt and keeps only headers with FgDelete = 0, so rows
' under a return marked deleted count as absent, while inserts, edits and deletes touch TbSsp
' alone by IdSpt or IdSsp without that check. Each method uses its own command on the inherited
' koneksi and disposes it in Finally.
Imports System.Data.OleDb
Imports DataTemplate
Imports DataAccess.MsAccess
Public Class SuratSetoranPajak
    Inherits MsAccess
    Public Sub New(ByVal filePath As String)
        MyBase.New(filePath)
    End Sub

    ''' <summary>
    ''' COUNT always yields one row, so the result is the number of TbSsp rows for a non-deleted
    ''' return, 0 when there are none or the header is deleted.
    ''' </summary>
    Public Function GetCountSsp(ByVal idspt As String) As Integer
        Dim cmd As New OleDbCommand
        Dim adp As New OleDbDataAdapter
        Dim tbl As New DataTable

        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "SELECT COUNT(1) FROM TbSsp ss, TbHeaderSpt dh WHERE dh.IdSpt = @id AND dh.FgDelete = 0 AND dh.idspt = ss.idspt "
            cmd.Parameters.AddWithValue("@id", idspt)
            adp.SelectCommand = cmd
            adp.Fill(tbl)

            If tbl.Rows.Count > 0 Then
                Return CType(tbl.Rows(0).Item(0), Integer)
            End If

            Return 0
        Finally
            tbl.Dispose()
            adp.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' GROUP BY makes the query return no row, rather than a null sum, when nothing matches, so
    ''' that case falls through to 0; for example rows of 100 and 250 give 350.
    ''' </summary>
    Public Function GetSumSsp(ByVal idspt As String) As Double
        Dim cmd As New OleDbCommand
        Dim adp As New OleDbDataAdapter
        Dim tbl As New DataTable

        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "SELECT SUM(ss.Jumlah) FROM TbSsp ss, TbHeaderSpt dh WHERE dh.IdSpt = @id AND dh.FgDelete = 0 AND dh.idspt = ss.idspt GROUP BY ss.idspt"
            cmd.Parameters.AddWithValue("@id", idspt)
            adp.SelectCommand = cmd
            adp.Fill(tbl)

            If tbl.Rows.Count > 0 Then
                Return CType(tbl.Rows(0).Item(0), Double)
            End If

            Return 0
        Finally
            tbl.Dispose()
            adp.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Columns are listed explicitly so only TbSsp fields come back, not the joined header's.
    ''' </summary>
    Public Function GetListOfSsp(ByVal idspt As String) As DataTable
        Dim cmd As New OleDbCommand
        Dim adp As New OleDbDataAdapter
        Dim tbl As New DataTable

        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "SELECT ss.IdSsp, ss.IdSpt, ss.TglSsp, ss.Kap, ss.Kjs, ss.Jumlah, ss.Ntpn " &
                              "FROM TbSsp ss, TbHeaderSpt dh WHERE dh.IdSpt = @id AND dh.FgDelete = 0 AND dh.idspt = ss.idspt"
            cmd.Parameters.AddWithValue("@id", idspt)
            adp.SelectCommand = cmd
            adp.Fill(tbl)

            Return tbl
        Finally
            tbl.Dispose()
            adp.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns rows inserted; OleDb binds parameters by position, not by name, so the AddWithValue
    ''' calls must stay in the order of the VALUES list whatever names they carry.
    ''' </summary>
    Public Function SimpanSsp(ByVal idSpt As String, ByVal ssp As SSP) As Integer
        Dim cmd As New OleDbCommand

        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "INSERT INTO TbSsp (IdSpt, TglSsp, Kap, Kjs, Jumlah, Ntpn) VALUES (@idSpt, @tglssp, @kap, @kjs, @jumlah, @ntpn)"
            cmd.Parameters.AddWithValue("@idSpt", idSpt)
            cmd.Parameters.AddWithValue("@tglspt", ssp.TglSsp)
            cmd.Parameters.AddWithValue("@kap", ssp.Kap)
            cmd.Parameters.AddWithValue("@kjs", ssp.Kjs)
            cmd.Parameters.AddWithValue("@jumlah", ssp.Jumlah)
            cmd.Parameters.AddWithValue("@ntpn", ssp.Ntpn)

            Return cmd.ExecuteNonQuery
        Finally
            cmd.Dispose()
        End Try
    End Function

    Public Function EditSsp(ByVal ssp As SSP) As Integer
        Dim cmd As New OleDbCommand

        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "UPDATE TbSsp " & _
                              "SET TglSsp = @tglssp, Kap = @kap, Kjs = @kjs, Jumlah = @jumlah, " & _
                              "Ntpn = @ntpn " & _
                              "WHERE IdSsp = @id"
            cmd.Parameters.AddWithValue("@tglspt", ssp.TglSsp)
            cmd.Parameters.AddWithValue("@kap", ssp.Kap)
            cmd.Parameters.AddWithValue("@kjs", ssp.Kjs)
            cmd.Parameters.AddWithValue("@jumlah", ssp.Jumlah)
            cmd.Parameters.AddWithValue("@ntpn", ssp.Ntpn)
            cmd.Parameters.AddWithValue("@id", ssp.Id)

            Return cmd.ExecuteNonQuery
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Deletes a single row by its IdSsp and returns the count removed.
    ''' </summary>
    Public Function HapusSsp(ByVal id As String) As Integer
        Dim cmd As New OleDbCommand

        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "DELETE FROM TbSsp WHERE IdSsp = @id"
            cmd.Parameters.AddWithValue("@id", id)

            Return cmd.ExecuteNonQuery
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Deletes every row of the return by IdSpt and returns how many were removed, 0 when it had
    ''' none.
    ''' </summary>
    Public Function HapusAllSsp(ByVal id As String) As Integer
        Dim cmd As New OleDbCommand

        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "DELETE FROM TbSsp WHERE IdSpt = @id"
            cmd.Parameters.AddWithValue("@id", id)

            Return cmd.ExecuteNonQuery
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Gives the latest date among a non-deleted return's rows as text; GROUP BY yields no row when
    ''' there are none, which falls through to the final Return.
    ''' </summary>
    Public Function GetMaxTanggal(ByVal idSpt As String) As String
        Dim cmd As New OleDbCommand
        Dim adp As New OleDbDataAdapter
        Dim tbl As New DataTable

        Try
            cmd.Connection = Me.koneksi
            ' MAX works on the dates themselves; only the result is formatted as dd/MM/yyyy
            ' text.
            cmd.CommandText = "SELECT FORMAT(MAX(ss.TglSsp), 'dd/MM/yyyy') FROM TbSsp ss, TbHeaderSpt dh " & _
                              "WHERE dh.IdSpt = @id AND dh.FgDelete = 0 AND dh.idspt = ss.idspt GROUP BY ss.idspt"
            cmd.Parameters.AddWithValue("@id", idSpt)
            adp.SelectCommand = cmd
            adp.Fill(tbl)

            If tbl.Rows.Count > 0 Then
                Return CType(tbl.Rows(0).Item(0), String)
            End If

            Return 0
        Finally
            tbl.Dispose()
            adp.Dispose()
            cmd.Dispose()
        End Try
    End Function

End Class
