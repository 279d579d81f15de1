' Reads and writes rows of the TbLawanTransaksi table in an Access database, keyed by the Npwp
' column, through the connection inherited from MsAccess. Each method builds its own parameterized
' OleDbCommand on koneksi, runs it and disposes the command in a Finally block. Open on the base
' class must be called first, because koneksi stays Nothing until then. Lookups map rows into
' DataTemplate.LawanTransaksi objects, and the write methods return the affected row count from
' ExecuteNonQuery.
Imports System.Data.OleDb
Imports DataTemplate

Public Class LawanTransaksi
    Inherits MsAccess

    Public Sub New(ByVal filePath As String)
        MyBase.New(filePath)
    End Sub

    Public Function IsLawanTransaksiExist(ByVal npwp As String) As Boolean
        Dim cmd As New OleDbCommand
        Dim adapter As New OleDbDataAdapter
        Dim tbl As New DataTable
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT COUNT(1) FROM TbLawanTransaksi WHERE Npwp = @id"
            cmd.Parameters.AddWithValue("@id", npwp)
            adapter.SelectCommand = cmd
            adapter.Fill(tbl)
            ' COUNT(1) yields exactly one row, so Rows(0) always exists; the result is True when
            ' at least one row has the given Npwp, so a count of 2 also returns True.
            If tbl.Rows(0).Item(0) > 0 Then
                Return True
            End If
            Return False
        Finally
            cmd.Dispose()
        End Try
    End Function

    Public Function GetListLawanTransaksi() As DataTable
        Dim cmd As New OleDbCommand
        Dim adapter As New OleDbDataAdapter
        Dim tbl As New DataTable

        Try
            cmd.Connection = koneksi
            ' Returns only the three summary columns for every row in the table, with no filter or
            ' ordering.
            cmd.CommandText = "SELECT Npwp, Nama, Alamat FROM TbLawanTransaksi "
            adapter.SelectCommand = cmd
            adapter.Fill(tbl)
            Return tbl
        Finally
            tbl.Dispose()
            adapter.Dispose()
            cmd.Dispose()
        End Try
    End Function

    Public Function GetLawanTransaksi(ByVal npwp As String) As DataTemplate.LawanTransaksi
        Dim st As New DataTemplate.LawanTransaksi
        Dim cmd As New OleDbCommand
        Dim adapter As New OleDbDataAdapter
        Dim tbl As New DataTable

        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT * FROM TbLawanTransaksi WHERE Npwp = @id"
            cmd.Parameters.AddWithValue("@id", npwp)
            adapter.SelectCommand = cmd
            adapter.Fill(tbl)

            ' When no row matches, the new object with unset fields is returned rather than
            ' Nothing, so callers must inspect its fields to detect a miss; a DBNull in any of the
            ' five columns makes CStr or CInt throw.
            If tbl.Rows.Count > 0 Then
                With tbl.Rows(0)
                    st.Npwp = CStr(.Item("Npwp"))
                    st.Nama = CStr(.Item("Nama"))
                    st.Alamat = CStr(.Item("Alamat"))
                    st.KodeId = CInt(.Item("KodeId"))
                    st.NomorIdentitas = CStr(.Item("NomorIdentitas"))
                End With
            End If

            Return st
        Finally
            tbl.Dispose()
            adapter.Dispose()
            cmd.Dispose()
        End Try
    End Function

    Public Function InsertLawanTransaksi(ByVal f As DataTemplate.LawanTransaksi) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "INSERT INTO TbLawanTransaksi (Npwp, Nama, Alamat, KodeId, NomorIdentitas)" & _
                " VALUES (@Npwp, @Nama, @Alamat, @KodeId, @NomorIdentitas)"

            ' OleDb binds parameters by position, not by name, so they are added in the same order
            ' as the placeholders in the VALUES list.
            cmd.Parameters.AddWithValue("@Npwp", f.Npwp)
            cmd.Parameters.AddWithValue("@Nama", f.Nama)
            cmd.Parameters.AddWithValue("@Alamat", f.Alamat)
            cmd.Parameters.AddWithValue("@KodeId", f.KodeId)
            cmd.Parameters.AddWithValue("@NomorIdentitas", f.NomorIdentitas)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    Public Function UpdateLawanTransaksi(ByVal f As DataTemplate.LawanTransaksi) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbLawanTransaksi" & _
                " SET Nama = @Nama, Alamat = @Alamat, KodeId = @KodeId," & _
                " NomorIdentitas = @NomorIdentitas WHERE Npwp = @Npwp"

            ' Because binding is positional, @Npwp is added last to match its place in the WHERE
            ' clause; adding it first would bind the Npwp value to Nama.
            cmd.Parameters.AddWithValue("@Nama", f.Nama)
            cmd.Parameters.AddWithValue("@Alamat", f.Alamat)
            cmd.Parameters.AddWithValue("@KodeId", f.KodeId)
            cmd.Parameters.AddWithValue("@NomorIdentitas", f.NomorIdentitas)
            cmd.Parameters.AddWithValue("@Npwp", f.Npwp)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Deletes the row with the given Npwp and returns the number of rows removed, 0 when none
    ''' match.
    ''' </summary>
    Public Function HapusLawanTransaksi(ByVal npwp As String) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "DELETE FROM TbLawanTransaksi WHERE Npwp = @Npwp"
            cmd.Parameters.AddWithValue("@Npwp", npwp)
            Return cmd.ExecuteNonQuery
        Finally
            cmd.Dispose()
        End Try
    End Function

End Class
