''' <summary>
''' Stores and reads the taxpayer profile in the Access table TbProfile through the inherited
''' Koneksi connection. IsProfileExist counts rows, InsertProfile adds one, EditProfile rewrites the
''' row whose npwp matches, and GetProfile maps the first row into a DataTemplate.ProfileWajibPajak.
''' Insert, edit and read use the same column-to-property mapping, so a value written by one comes
''' back through the others. Because OleDb binds parameters by position, the order of the
''' AddWithValue calls in each method is what ties each value to its column.
''' </summary>
Public Class ProfileWajibPajak
    Inherits MsAccess
    Public Sub New(filePath As String)
        MyBase.New(filePath)
    End Sub

    ''' <summary>
    ''' The count covers the whole table with no key, so any row at all makes this True.
    ''' </summary>
    Public Function IsProfileExist() As Boolean
        Dim cmd = New OleDb.OleDbCommand()
        cmd.Connection = Koneksi

        cmd.CommandText = "SELECT COUNT(1) FROM TbProfile"

        Dim da = New OleDb.OleDbDataAdapter()
        Dim dt = New DataTable()
        Try
            da.SelectCommand = cmd
            da.Fill(dt)

            If dt.Rows(0)(0) > 0 Then
                Return True
            End If
            Return False
        Finally
            dt.Dispose()
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    Public Sub InsertProfile(ByVal f As DataTemplate.ProfileWajibPajak)
        Dim cmd = New OleDb.OleDbCommand()

        Try
            cmd.Connection = Koneksi
            ' With no column list, the 17 values fill the table's columns in the table's own
            ' column order. The placeholder order and the AddWithValue order below must both
            ' follow that layout.
            cmd.CommandText = "INSERT INTO TbProfile VALUES (@npwp, @nama, @telp, @fax, @alamat, @kota, @kodepos, @npwpspt, @namaspt," _
                & " @npwpkuasa, @namakuasa, @npwpbp, @namabp, @kodeid, @nomoridentitas, @namakpp, @jabatanbp)"
            cmd.Parameters.AddWithValue("@npwp", f.Npwp)
            cmd.Parameters.AddWithValue("@nama", f.Nama)
            cmd.Parameters.AddWithValue("@telp", f.Telp)
            cmd.Parameters.AddWithValue("@fax", f.Fax)
            cmd.Parameters.AddWithValue("@alamat", f.Alamat)
            cmd.Parameters.AddWithValue("@kota", f.Kota)
            cmd.Parameters.AddWithValue("@kodepos", f.KodePos)
            cmd.Parameters.AddWithValue("@npwpspt", f.NpwpSpt)
            cmd.Parameters.AddWithValue("@namaspt", f.NamaSpt)
            cmd.Parameters.AddWithValue("@npwpkuasa", f.NpwpKuasa)
            cmd.Parameters.AddWithValue("@namakuasa", f.NamaKuasa)
            cmd.Parameters.AddWithValue("@npwpbp", f.NpwpBp)
            cmd.Parameters.AddWithValue("@namabp", f.NamaBp)
            cmd.Parameters.AddWithValue("@kodeid", f.KodeId)
            ' The Email property is written to the nomoridentitas column, and GetProfile reads it
            ' back from that same column.
            cmd.Parameters.AddWithValue("@nomoridentitas", f.Email)
            cmd.Parameters.AddWithValue("@namakpp", f.NamaKpp)
            cmd.Parameters.AddWithValue("@jabatanbp", f.JabatanBp)

            cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' npwp selects the row and is not itself changed. The return value is the number of rows
    ''' updated, which is 0 when no profile has this npwp.
    ''' </summary>
    Public Function EditProfile(ByVal f As DataTemplate.ProfileWajibPajak) As Integer
        Dim cmd = New OleDb.OleDbCommand()

        Try
            cmd.Connection = Koneksi
            cmd.CommandText = "UPDATE TbProfile SET nama = @nama, telp = @telp, fax = @fax, alamat = @alamat, kota = @kota, kodepos = @kodepos, " _
                & "npwpspt = @npwpspt, namaspt = @namaspt, npwpkuasa = @npwpkuasa, namakuasa = @namakuasa, npwpbp = @npwpbp, namabp = @namabp, " _
                & "kodeid = @kodeid, nomoridentitas = @nomoridentitas, namakpp = @namakpp, jabatanbp = @jabatanbp WHERE npwp = @npwp"

            cmd.Parameters.AddWithValue("@nama", f.Nama)
            cmd.Parameters.AddWithValue("@telp", f.Telp)
            cmd.Parameters.AddWithValue("@fax", f.Fax)
            cmd.Parameters.AddWithValue("@alamat", f.Alamat)
            cmd.Parameters.AddWithValue("@kota", f.Kota)
            cmd.Parameters.AddWithValue("@kodepos", f.KodePos)
            cmd.Parameters.AddWithValue("@npwpspt", f.NpwpSpt)
            cmd.Parameters.AddWithValue("@namaspt", f.NamaSpt)
            cmd.Parameters.AddWithValue("@npwpkuasa", f.NpwpKuasa)
            cmd.Parameters.AddWithValue("@namakuasa", f.NamaKuasa)
            cmd.Parameters.AddWithValue("@npwpbp", f.NpwpBp)
            cmd.Parameters.AddWithValue("@namabp", f.NamaBp)
            cmd.Parameters.AddWithValue("@kodeid", f.KodeId)
            cmd.Parameters.AddWithValue("@nomoridentitas", f.Email)
            cmd.Parameters.AddWithValue("@namakpp", f.NamaKpp)
            cmd.Parameters.AddWithValue("@jabatanbp", f.JabatanBp)
            ' npwp is added last because its placeholder is the last one in the SQL, in the WHERE
            ' clause. Binding is positional, so moving this line would shift every value into the
            ' wrong column.
            cmd.Parameters.AddWithValue("@npwp", f.Npwp)

            Return cmd.ExecuteNonQuery
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Only the first row is read. An empty table yields a new, unfilled ProfileWajibPajak rather
    ''' than Nothing.
    ''' </summary>
    Public Function GetProfile() As DataTemplate.ProfileWajibPajak
        Dim p = New DataTemplate.ProfileWajibPajak()
        Dim cmd = New OleDb.OleDbCommand()
        Dim da = New OleDb.OleDbDataAdapter()
        Dim dt = New DataTable()
        Try
            cmd.Connection = Koneksi
            cmd.CommandText = "SELECT * FROM TbProfile"
            da.SelectCommand = cmd
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                With dt.Rows(0)
                    p.Npwp = .Item("npwp")
                    p.Nama = .Item("nama")
                    p.Telp = .Item("telp")
                    p.Fax = .Item("fax")
                    p.Alamat = .Item("alamat")
                    p.Kota = .Item("kota")
                    p.KodePos = .Item("kodepos")
                    p.NpwpSpt = .Item("npwpspt")
                    p.NamaSpt = .Item("namaspt")
                    p.NpwpKuasa = .Item("npwpkuasa")
                    p.NamaKuasa = .Item("namakuasa")
                    p.NpwpBp = .Item("npwpbp")
                    p.NamaBp = .Item("namabp")
                    p.KodeId = .Item("kodeid")
                    p.Email = .Item("nomoridentitas")
                    p.NamaKpp = .Item("namakpp")
                    p.JabatanBp = .Item("jabatanbp")
                End With
            End If

            Return p
        Finally
            dt.Dispose()
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
