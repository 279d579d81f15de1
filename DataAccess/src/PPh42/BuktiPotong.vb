' Reads, writes, soft-deletes, totals and copies slip records in an Access database through OleDb,
' over TbPPh42BuktiPotongA with its detail table TbPPh42DetilBuktiPotongA and over
' TbPPh42BuktiPotongB. Slips belong to an SPT only through a join on IdLampiran with
' TbPPh42LampiranSpt. The read queries filter on FgDelete = 0, so deleting a slip means setting
' that flag, while detail rows are physically removed. The A loaders fill a BuktiPotongA from its
' header row and then call GetListOfDetilBpA to fill DetilBp. SimpanBpA and UpdateBpA write the
' header first and then pass each detail, stamped with the header's IdBp, to SimpanDetilBpA.
' Count, sum and list queries are built by concatenating filter clauses chosen by option strings,
' with values bound through AddWithValue.
Imports System.Data.OleDb
Imports DataTemplate.PPh42

Namespace PPh42

''' <summary>
''' Data access for the A and B slip tables over the inherited koneksi connection. Methods that call
''' ExecuteNonQuery or ExecuteScalar need koneksi already open, because unlike OleDbDataAdapter.Fill
''' those calls do not open a closed connection themselves.
''' </summary>
Public Class BuktiPotong
    Inherits MsAccess

#Region "INITIAL"
    ''' <summary>
    ''' The koneksi connection used by every query method here comes from the MsAccess base class,
    ''' which receives this file path.
    ''' </summary>
    Public Sub New(filePath As String)
        MyBase.New(filePath)
    End Sub
#End Region

#Region "GETS"
    ''' <summary>
    ''' Returns the last autonumber generated on koneksi, so it must run on the same connection
    ''' straight after the INSERT whose id is wanted. Any later insert, including a detail insert,
    ''' replaces the value. The Object from ExecuteScalar is converted to Integer on return.
    ''' </summary>
    Public Function GetIdentity() As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT @@IDENTITY"
            Return cmd.ExecuteScalar
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Counts distinct form-5 A slips of an SPT that have detail rows matching opsi. The inner
    ''' query groups the joined detail rows by bp.IdBp, so a slip with several matching details
    ''' counts once, and the outer COUNT counts those groups. For example, a slip with positive
    ''' details of kinds 2, 3 and 7, all with Opsi 'DN', gives 1 for "1a", 1 for "2" and 0 for "3".
    ''' Any other opsi, including the default empty string, adds no detail filter. The return type
    ''' is undeclared, so the count comes back as Object.
    ''' </summary>
    Public Function GetCountBpBungaDepositoSbiJasaGiro(idSpt As String, Optional opsi As String = "")
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As DataTable
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT COUNT(1) FROM (" & _
                "SELECT bp.IdBp " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp, TbPPh42DetilBuktiPotongA dtl " & _
                "WHERE lp.IdSpt = @id " & _
                "AND lp.IdLampiran = bp.IdLampiran AND FgDelete = 0 " & _
                "AND bp.IdBp = dtl.IdBp AND bp.IdFormulir = 5 "
            ' Options "1a" and "1b" select the same income kinds 2 to 6 and differ only in Opsi
            ' 'DN' versus 'LN'. Every branch also drops detail rows whose Bruto and PPh are both
            ' zero or below.
            If opsi = "1a" Then
                cmd.CommandText += "AND dtl.IdJenisPenghasilan IN (2, 3, 4, 5, 6) AND (dtl.Bruto > 0 OR dtl.PPh > 0) AND Opsi = 'DN' "
            ElseIf opsi = "1b" Then
                cmd.CommandText += "AND dtl.IdJenisPenghasilan IN (2, 3, 4, 5, 6) AND (dtl.Bruto > 0 OR dtl.PPh > 0) AND Opsi = 'LN' "
            ElseIf opsi = "2" Then
                ' Kinds 7 and 8 have their own options with no Opsi condition, so details count
                ' whatever their Opsi value is.
                cmd.CommandText += "AND dtl.IdJenisPenghasilan = 7 AND (dtl.Bruto > 0 OR dtl.PPh > 0) "
            ElseIf opsi = "3" Then
                cmd.CommandText += "AND dtl.IdJenisPenghasilan = 8 AND (dtl.Bruto > 0 OR dtl.PPh > 0) "
            End If
            ' Each branch ends its text with a space, which keeps this GROUP BY apart from the
            ' last condition. The closing parenthesis ends the derived table.
            cmd.CommandText += "GROUP BY bp.IdBp)"
            cmd.Parameters.AddWithValue("@id", idSpt)
            da.SelectCommand = cmd
            dt = New DataTable
            da.Fill(dt)
            ' COUNT over the derived table without an outer GROUP BY always yields exactly one
            ' row, so Rows(0) exists and reads 0 when nothing matches.
            Return dt.Rows(0)(0)
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Counts the live slips of an SPT. It counts A slips whose form id is in one of two fixed
    ''' lists, picked by SspAsBp, and then adds every B slip of the SPT whatever SspAsBp is. For
    ''' example, with SspAsBp True and A slips of forms 12 and 4, only the form-12 slip is counted
    ''' before the B count is added.
    ''' </summary>
    Public Function GetCountBp(idSpt As String, SspAsBp As Boolean) As Integer
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As DataTable
        Try
            ' The form list is spliced into the SQL text rather than bound, because one OleDb
            ' parameter carries one value and cannot stand for an IN list. The list comes only
            ' from the two literals below.
            Dim idFormulir As String
            If SspAsBp Then
                idFormulir = "12, 14, 15, 16"
            Else
                idFormulir = "4, 6, 7, 8, 9, 10, 11, 19"
            End If
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT COUNT(1) FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp " & _
                "WHERE lp.IdSpt = @id " & _
                "AND lp.IdLampiran = bp.IdLampiran AND FgDelete = 0 " & _
                "AND bp.IdFormulir IN (" & idFormulir & ")"
            cmd.Parameters.AddWithValue("@id", idSpt)
            da.SelectCommand = cmd
            dt = New DataTable
            da.Fill(dt)
            ' COUNT without GROUP BY returns one row, so Rows(0) is always present here.
            Dim sum As Integer = dt.Rows(0)(0)
            ' The command and adapter are reused for the B table, and a new DataTable keeps the B
            ' count apart from the first result before it is added to sum.
            cmd.CommandText = "SELECT COUNT(1) FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongB bp " & _
                "WHERE lp.IdSpt = @id " & _
                "AND lp.IdLampiran = bp.IdLampiran AND FgDelete = 0"
            cmd.Parameters.AddWithValue("@id", idSpt)
            da.SelectCommand = cmd
            dt = New DataTable
            da.Fill(dt)
            sum += dt.Rows(0)(0)
            Return sum
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Lists the live A slips of one lampiran together with NamaFormulir from TbPPh42RefFormulir,
    ''' ordered by IdBp. The result is an unbound DataTable for the caller to display or read.
    ''' </summary>
    Public Function GetListOfBpA(idLampiran As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT bp.IdBp, bp.IdLampiran, bp.IdFormulir, rf.NamaFormulir, " & _
                "bp.Npwp, bp.KodeId, bp.NomorIdentitas, Nama, Nomor, " & _
                "Tanggal, JumlahBruto, JumlahPPh " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp, TbPPh42RefFormulir rf " & _
                "WHERE lp.IdLampiran = @id " & _
                "AND lp.IdLampiran = bp.IdLampiran AND FgDelete = 0 " & _
                "AND bp.IdFormulir = rf.IdFormulir " & _
                "ORDER BY bp.IdBp"
            cmd.Parameters.AddWithValue("@id", idLampiran)
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Lists the live slips under the SPT's lampiran with IdFormulir 2. It UNIONs A slips of the
    ''' listed form ids with all B slips, and both halves select the same twelve columns so the
    ''' union lines up. UNION also drops rows that are identical in every column. A non-empty cari
    ''' with jnsCari "Nomor Bukti", "NPWP" or "Nama" adds a prefix match on that column, and
    ''' "Tanggal" adds an exact date match. Any other jnsCari, or an empty cari, adds no filter.
    ''' </summary>
    Public Function GetListOfBpLamp2(idSpt As String, Optional jnsCari As String = "", Optional cari As String = "") As DataTable
        Dim dt As New DataTable
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT bp.IdBp, bp.IdLampiran, bp.IdFormulir, rf.NamaFormulir, " & _
                "bp.Npwp, bp.KodeId, bp.NomorIdentitas, Nama, Nomor, " & _
                "Tanggal, JumlahBruto, JumlahPPh " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp, TbPPh42RefFormulir rf " & _
                "WHERE lp.IdSpt = @id AND lp.IdFormulir = 2 " & _
                "AND lp.IdLampiran = bp.IdLampiran AND bp.IdFormulir IN (4, 5, 6, 7, 8, 9, 10, 11, 16, 19) " & _
                "AND bp.IdFormulir = rf.IdFormulir AND FgDelete = 0 "
            cmd.Parameters.AddWithValue("@id", idSpt)
            If cari <> "" Then
                If jnsCari = "Nomor Bukti" Then
                    ' In Access SQL, & joins strings, so @nomor & '%' forms a prefix pattern. A
                    ' cari of "BP-01" matches every Nomor that starts with BP-01.
                    cmd.CommandText += "AND Nomor LIKE @nomor & '%' "
                    cmd.Parameters.AddWithValue("@nomor", cari)
                ElseIf jnsCari = "NPWP" Then
                    cmd.CommandText += "AND Npwp LIKE @npwp & '%' "
                    cmd.Parameters.AddWithValue("@npwp", cari)
                ElseIf jnsCari = "Nama" Then
                    cmd.CommandText += "AND Nama LIKE @nama & '%' "
                    cmd.Parameters.AddWithValue("@nama", cari)
                ElseIf jnsCari = "Tanggal" Then
                    cmd.CommandText += "AND Tanggal = @tanggal "
                    cmd.Parameters.AddWithValue("@tanggal", cari)
                End If
            End If
            ' The B half appends the same search clause as the A half, so both sides of the UNION
            ' are narrowed alike. Every appended clause ends in a space so the next keyword stays
            ' separate.
            cmd.CommandText += "UNION " & _
                "SELECT bp.IdBp, bp.IdLampiran, bp.IdFormulir, rf.NamaFormulir, " & _
                "bp.Npwp, bp.KodeId, bp.NomorIdentitas, Nama, Nomor, " & _
                "Tanggal, JumlahBruto, JumlahPPh " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongB bp, TbPPh42RefFormulir rf " & _
                "WHERE lp.IdSpt = @id AND lp.IdFormulir = 2 " & _
                "AND lp.IdLampiran = bp.IdLampiran AND bp.IdFormulir = rf.IdFormulir AND FgDelete = 0 "
            If cari <> "" Then
                If jnsCari = "Nomor Bukti" Then
                    cmd.CommandText += "AND Nomor LIKE @nomor & '%' "
                ElseIf jnsCari = "NPWP" Then
                    cmd.CommandText += "AND Npwp LIKE @npwp & '%' "
                ElseIf jnsCari = "Nama" Then
                    cmd.CommandText += "AND Nama LIKE @nama & '%' "
                ElseIf jnsCari = "Tanggal" Then
                    cmd.CommandText += "AND Tanggal = @tanggal "
                End If
            End If
            cmd.Parameters.AddWithValue("@id", idSpt)
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    Public Function GetListOfBpLamp2A(idSpt As String, idFormulir As Integer, jnsCari As String, cari As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT bp.IdBp, bp.IdLampiran, bp.IdFormulir, rf.NamaFormulir, " & _
                "bp.Npwp, bp.KodeId, bp.NomorIdentitas, Nama, Nomor, " & _
                "Tanggal, JumlahBruto, JumlahPPh " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp, TbPPh42RefFormulir rf " & _
                "WHERE lp.IdSpt = @id AND lp.IdFormulir = 2 " & _
                "AND lp.IdLampiran = bp.IdLampiran AND bp.IdFormulir = @idf " & _
                "AND bp.IdFormulir = rf.IdFormulir AND FgDelete = 0 "
            cmd.Parameters.AddWithValue("@id", idSpt)
            cmd.Parameters.AddWithValue("@idf", idFormulir)
            ' These clauses end without a trailing space, which works because nothing is appended
            ' after them.
            If cari <> "" Then
                If jnsCari = "Nomor Bukti" Then
                    cmd.CommandText += "AND Nomor LIKE @nomor & '%'"
                    cmd.Parameters.AddWithValue("@nomor", cari)
                ElseIf jnsCari = "NPWP" Then
                    cmd.CommandText += "AND Npwp LIKE @npwp & '%'"
                    cmd.Parameters.AddWithValue("@npwp", cari)
                ElseIf jnsCari = "Nama" Then
                    cmd.CommandText += "AND Nama LIKE @nama & '%'"
                    cmd.Parameters.AddWithValue("@nama", cari)
                ElseIf jnsCari = "Tanggal" Then
                    cmd.CommandText += "AND Tanggal = @tanggal"
                    cmd.Parameters.AddWithValue("@tanggal", cari)
                End If
            End If
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Runs the B half of GetListOfBpLamp2 on its own, for lampiran with IdFormulir 2, using the
    ''' same search rules.
    ''' </summary>
    Public Function GetListOfBpLamp2B(idSpt As String, jnsCari As String, cari As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT bp.IdBp, bp.IdLampiran, bp.IdFormulir, rf.NamaFormulir, " & _
                "bp.Npwp, bp.KodeId, bp.NomorIdentitas, Nama, Nomor, " & _
                "Tanggal, JumlahBruto, JumlahPPh " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongB bp, TbPPh42RefFormulir rf " & _
                "WHERE lp.IdSpt = @id AND lp.IdFormulir = 2 " & _
                "AND lp.IdLampiran = bp.IdLampiran AND bp.IdFormulir = rf.IdFormulir AND FgDelete = 0 "
            cmd.Parameters.AddWithValue("@id", idSpt)
            If cari <> "" Then
                If jnsCari = "Nomor Bukti" Then
                    cmd.CommandText += "AND Nomor LIKE @nomor & '%'"
                    cmd.Parameters.AddWithValue("@nomor", cari)
                ElseIf jnsCari = "NPWP" Then
                    cmd.CommandText += "AND Npwp LIKE @npwp & '%'"
                    cmd.Parameters.AddWithValue("@npwp", cari)
                ElseIf jnsCari = "Nama" Then
                    cmd.CommandText += "AND Nama LIKE @nama & '%'"
                    cmd.Parameters.AddWithValue("@nama", cari)
                ElseIf jnsCari = "Tanggal" Then
                    cmd.CommandText += "AND Tanggal = @tanggal"
                    cmd.Parameters.AddWithValue("@tanggal", cari)
                End If
            End If
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Lists live A slips of forms 12, 14 and 15 under the SPT's lampiran with IdFormulir 13. The
    ''' optional search filters match GetListOfBpLamp2, and there is no B half.
    ''' </summary>
    Public Function GetListOfBpLampSS(idSpt As String, Optional jnsCari As String = "", Optional cari As String = "") As DataTable
        Dim dt As New DataTable
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT bp.IdBp, bp.IdLampiran, bp.IdFormulir, rf.NamaFormulir, " & _
                "bp.Npwp, bp.KodeId, bp.NomorIdentitas, Nama, Nomor, " & _
                "Tanggal, JumlahBruto, JumlahPPh " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp, TbPPh42RefFormulir rf " & _
                "WHERE lp.IdSpt = @id AND lp.IdFormulir = 13 " & _
                "AND lp.IdLampiran = bp.IdLampiran AND bp.IdFormulir IN (12, 14, 15) " & _
                "AND bp.IdFormulir = rf.IdFormulir AND FgDelete = 0 "
            cmd.Parameters.AddWithValue("@id", idSpt)
            If cari <> "" Then
                If jnsCari = "Nomor Bukti" Then
                    cmd.CommandText += "AND Nomor LIKE @nomor & '%' "
                    cmd.Parameters.AddWithValue("@nomor", cari)
                ElseIf jnsCari = "NPWP" Then
                    cmd.CommandText += "AND Npwp LIKE @npwp & '%' "
                    cmd.Parameters.AddWithValue("@npwp", cari)
                ElseIf jnsCari = "Nama" Then
                    cmd.CommandText += "AND Nama LIKE @nama & '%' "
                    cmd.Parameters.AddWithValue("@nama", cari)
                ElseIf jnsCari = "Tanggal" Then
                    cmd.CommandText += "AND Tanggal = @tanggal "
                    cmd.Parameters.AddWithValue("@tanggal", cari)
                End If
            End If
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    Public Function GetListOfBpLampSSA(idSpt As String, idFormulir As Integer, jnsCari As String, cari As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT bp.IdBp, bp.IdLampiran, bp.IdFormulir, rf.NamaFormulir, " & _
                "bp.Npwp, bp.KodeId, bp.NomorIdentitas, Nama, Nomor, " & _
                "Tanggal, JumlahBruto, JumlahPPh " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp, TbPPh42RefFormulir rf " & _
                "WHERE lp.IdSpt = @id AND lp.IdFormulir = 13 " & _
                "AND lp.IdLampiran = bp.IdLampiran AND bp.IdFormulir = @idf " & _
                "AND bp.IdFormulir = rf.IdFormulir AND FgDelete = 0 "
            ' Parameters are added in the order their placeholders appear, @id, @idf and then the
            ' search value. This matters because OleDb binds parameters by position, not by name.
            cmd.Parameters.AddWithValue("@id", idSpt)
            cmd.Parameters.AddWithValue("@idf", idFormulir)
            If cari <> "" Then
                If jnsCari = "Nomor Bukti" Then
                    cmd.CommandText += "AND Nomor LIKE @nomor & '%'"
                    cmd.Parameters.AddWithValue("@nomor", cari)
                ElseIf jnsCari = "NPWP" Then
                    cmd.CommandText += "AND Npwp LIKE @npwp & '%'"
                    cmd.Parameters.AddWithValue("@npwp", cari)
                ElseIf jnsCari = "Nama" Then
                    cmd.CommandText += "AND Nama LIKE @nama & '%'"
                    cmd.Parameters.AddWithValue("@nama", cari)
                ElseIf jnsCari = "Tanggal" Then
                    cmd.CommandText += "AND Tanggal = @tanggal"
                    cmd.Parameters.AddWithValue("@tanggal", cari)
                End If
            End If
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Loads the first live A slip for a lampiran and form id, then its detail rows through
    ''' GetListOfDetilBpA. When nothing matches and canThrow is True, an exception is raised. With
    ''' canThrow False, the caller gets an unfilled new BuktiPotongA instead, so absence can be
    ''' checked without catching.
    ''' </summary>
    Public Function GetBpA(IdLampiran As String, IdFormulir As String, Optional canThrow As Boolean = True) As BuktiPotongA
        Dim bp As New BuktiPotongA
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT * FROM TbPPh42BuktiPotongA WHERE IdLampiran = @IdLampiran AND IdFormulir = @IdFormulir AND FgDelete = 0 "
            cmd.Parameters.AddWithValue("@IdLampiran", IdLampiran)
            cmd.Parameters.AddWithValue("@IdFormulir", IdFormulir)
            da.SelectCommand = cmd
            da.Fill(dt)
            ' Only Rows(0) is read, so if a lampiran holds several live slips of the same form,
            ' the others are ignored.
            If dt.Rows.Count > 0 Then
                bp.Id = dt.Rows(0)("IdBp")
                bp.IdLampiran = dt.Rows(0)("IdLampiran")
                bp.IdFormulir = dt.Rows(0)("IdFormulir")
                bp.Npwp = dt.Rows(0)("Npwp")
                bp.Nama = dt.Rows(0)("Nama")
                bp.Alamat = dt.Rows(0)("Alamat")
                bp.Nop = dt.Rows(0)("Nop")
                bp.Lokasi = dt.Rows(0)("Lokasi")
                bp.KodeId = dt.Rows(0)("KodeId")
                bp.NomorIdentitas = dt.Rows(0)("NomorIdentitas")
                bp.JumlahBruto = dt.Rows(0)("JumlahBruto")
                bp.JumlahPPh = dt.Rows(0)("JumlahPPh")
                bp.Nomor = dt.Rows(0)("Nomor")
                bp.Tanggal = dt.Rows(0)("Tanggal")
                bp.NpwpPemotong = dt.Rows(0)("NpwpPemotong")
                bp.NamaPemotong = dt.Rows(0)("NamaPemotong")
                bp.FasilitasCovid = dt.Rows(0)("FasilitasCovid")
                ' dt is reused for the detail rows, so the Finally disposes the detail table. Each
                ' detail's IdBp is taken from the header because the detail query does not select
                ' that column.
                dt = GetListOfDetilBpA(bp.Id)
                For Each dr As DataRow In dt.Rows
                    Dim dtl As New DetilBuktiPotongA
                    dtl.IdDetilBp = dr("IdDetilBP")
                    dtl.IdBp = bp.Id
                    dtl.IdJenisPenghasilan = dr("IdJenisPenghasilan")
                    dtl.Uraian = dr("Uraian")
                    dtl.Bruto = dr("Bruto")
                    dtl.Tarif = dr("Tarif")
                    dtl.PPh = dr("PPh")
                    dtl.Opsi = dr("Opsi")
                    bp.DetilBp.Add(dtl)
                Next
            Else
                If canThrow Then Throw New Exception("Data not found (Bukti Potong) !")
            End If
            Return bp
        Finally
            da.Dispose()
            cmd.Dispose()
            dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Loads one live A slip by IdBp, with its details. Unlike the other overload, a missing or
    ''' soft-deleted slip always throws.
    ''' </summary>
    Public Function GetBpA(IdBp As String) As BuktiPotongA
        Dim bp As New BuktiPotongA
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT * FROM TbPPh42BuktiPotongA WHERE IdBp = @id AND FgDelete = 0 "
            cmd.Parameters.AddWithValue("@id", IdBp)
            da.SelectCommand = cmd
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                bp.Id = dt.Rows(0)("IdBp")
                bp.IdLampiran = dt.Rows(0)("IdLampiran")
                bp.IdFormulir = dt.Rows(0)("IdFormulir")
                bp.Npwp = dt.Rows(0)("Npwp")
                bp.Nama = dt.Rows(0)("Nama")
                bp.Alamat = dt.Rows(0)("Alamat")
                bp.Nop = dt.Rows(0)("Nop")
                bp.Lokasi = dt.Rows(0)("Lokasi")
                bp.KodeId = dt.Rows(0)("KodeId")
                bp.NomorIdentitas = dt.Rows(0)("NomorIdentitas")
                bp.JumlahBruto = dt.Rows(0)("JumlahBruto")
                bp.JumlahPPh = dt.Rows(0)("JumlahPPh")
                bp.Nomor = dt.Rows(0)("Nomor")
                bp.Tanggal = dt.Rows(0)("Tanggal")
                bp.NpwpPemotong = dt.Rows(0)("NpwpPemotong")
                bp.NamaPemotong = dt.Rows(0)("NamaPemotong")
                bp.FasilitasCovid = dt.Rows(0)("FasilitasCovid")
                dt = GetListOfDetilBpA(bp.Id)
                For Each dr As DataRow In dt.Rows
                    Dim dtl As New DetilBuktiPotongA
                    dtl.IdDetilBp = dr("IdDetilBP")
                    dtl.IdBp = bp.Id
                    dtl.IdJenisPenghasilan = dr("IdJenisPenghasilan")
                    dtl.Uraian = dr("Uraian")
                    dtl.Bruto = dr("Bruto")
                    dtl.Tarif = dr("Tarif")
                    dtl.PPh = dr("PPh")
                    dtl.Opsi = dr("Opsi")
                    bp.DetilBp.Add(dtl)
                Next
            Else
                Throw New Exception("Data not found (Bukti Potong) !")
            End If
            Return bp
        Finally
            da.Dispose()
            cmd.Dispose()
            dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Loads one live B slip by IdBp. B slips have no detail table, so every value comes from the
    ''' single row. A missing or soft-deleted id throws.
    ''' </summary>
    Public Function GetBpB(IdBp As String) As BuktiPotongB
        Dim bp As New BuktiPotongB
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT * FROM TbPPh42BuktiPotongB WHERE IdBp = @id AND FgDelete = 0 "
            cmd.Parameters.AddWithValue("@id", IdBp)
            da.SelectCommand = cmd
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                bp.Id = dt.Rows(0)("IdBp")
                bp.IdLampiran = dt.Rows(0)("IdLampiran")
                bp.IdFormulir = dt.Rows(0)("IdFormulir")
                bp.Npwp = dt.Rows(0)("Npwp")
                bp.Nama = dt.Rows(0)("Nama")
                bp.Alamat = dt.Rows(0)("Alamat")
                bp.NamaObligasi = dt.Rows(0)("NamaObligasi")
                bp.JumlahNilai = dt.Rows(0)("JumlahNilai")
                bp.NomorSeri = dt.Rows(0)("NomorSeri")
                bp.TingkatBunga = dt.Rows(0)("TingkatBunga")
                bp.TanggalJatuhTempo = dt.Rows(0)("TanggalJatuhTempo")
                bp.TanggalPerolehan = dt.Rows(0)("TanggalPerolehan")
                bp.TanggalPenjualan = dt.Rows(0)("TanggalPenjualan")
                bp.JumlahHargaPerolehan = dt.Rows(0)("JumlahHargaPerolehan")
                bp.JumlahHargaJual = dt.Rows(0)("JumlahHargaJual")
                bp.Diskonto = dt.Rows(0)("Diskonto")
                bp.Bunga = dt.Rows(0)("Bunga")
                bp.KodeId = dt.Rows(0)("KodeId")
                bp.NomorIdentitas = dt.Rows(0)("NomorIdentitas")
                bp.JumlahBruto = dt.Rows(0)("JumlahBruto")
                bp.Tarif = dt.Rows(0)("Tarif")
                bp.JumlahPPh = dt.Rows(0)("JumlahPPh")
                bp.Nomor = dt.Rows(0)("Nomor")
                bp.Tanggal = dt.Rows(0)("Tanggal")
                bp.NpwpPemotong = dt.Rows(0)("NpwpPemotong")
                bp.NamaPemotong = dt.Rows(0)("NamaPemotong")
            Else
                Throw New Exception("Data not found (Bukti Potong) !")
            End If
            Return bp
        Finally
            da.Dispose()
            cmd.Dispose()
            dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the detail rows of an A slip whose header is live. Because the join requires
    ''' FgDelete = 0 on the header, a soft-deleted slip yields an empty table even though its detail
    ''' rows still exist.
    ''' </summary>
    Public Function GetListOfDetilBpA(IdBp As String) As DataTable
        Dim dt As New DataTable
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT dt.IdDetilBp, dt.IdJenisPenghasilan, dt.Uraian, " & _
                "dt.Bruto, dt.Tarif, dt.PPh, dt.Opsi FROM TbPPh42BuktiPotongA bp, " & _
                "TbPPh42DetilBuktiPotongA dt WHERE bp.IdBp = @id AND bp.FgDelete = 0 " & _
                "AND bp.IdBp = dt.IdBp"
            cmd.Parameters.AddWithValue("@id", IdBp)
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function
#End Region

#Region "INSERTS"
    Public Function SimpanBpA(f As BuktiPotongA) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "INSERT INTO TbPPh42BuktiPotongA " & _
                "(IdLampiran, IdFormulir, Npwp, KodeId, NomorIdentitas, Nama, " & _
                "Alamat, Nop, Lokasi, JumlahBruto, JumlahPPh, Nomor, Tanggal, " & _
                "NpwpPemotong, NamaPemotong, FasilitasCovid) " & _
                "VALUES (@IdLampiran, @IdFormulir, @Npwp, @KodeId, @NomorIdentitas, @Nama, " & _
                "@Alamat, @Nop, @Lokasi, @JumlahBruto, @JumlahPPh, @Nomor, @Tanggal, " & _
                "@NpwpPemotong, @NamaPemotong, @FasilitasCovid)"
            ' Values are added in the column order of the VALUES list, since OleDb binds them by
            ' position.
            cmd.Parameters.AddWithValue("@IdLampiran", f.IdLampiran)
            cmd.Parameters.AddWithValue("@IdFormulir", f.IdFormulir)
            cmd.Parameters.AddWithValue("@Npwp", f.Npwp)
            ' KodeId and NomorIdentitas are stored as the literal "0" instead of coming from f.
            ' SimpanBpB, UpdateBpA and UpdateBpB do the same.
            cmd.Parameters.AddWithValue("@KodeId", "0")
            cmd.Parameters.AddWithValue("@NomorIdentitas", "0")
            cmd.Parameters.AddWithValue("@Nama", f.Nama)
            cmd.Parameters.AddWithValue("@Alamat", f.Alamat)
            cmd.Parameters.AddWithValue("@Nop", f.Nop)
            cmd.Parameters.AddWithValue("@Lokasi", f.Lokasi)
            cmd.Parameters.AddWithValue("@JumlahBruto", f.JumlahBruto)
            cmd.Parameters.AddWithValue("@JumlahPPh", f.JumlahPPh)
            cmd.Parameters.AddWithValue("@Nomor", f.Nomor)
            cmd.Parameters.AddWithValue("@Tanggal", f.Tanggal)
            cmd.Parameters.AddWithValue("@NpwpPemotong", f.NpwpPemotong)
            cmd.Parameters.AddWithValue("@NamaPemotong", f.NamaPemotong)
            cmd.Parameters.AddWithValue("@FasilitasCovid", f.FasilitasCovid)
            ' A successful single-row insert returns 1.
            Dim i As Integer = cmd.ExecuteNonQuery()
            cmd.CommandText = "SELECT @@Identity"
            f.Id = cmd.ExecuteScalar()
            If i = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
            ' Each detail's IdBp is set just before saving, which links details built before the
            ' header had an id. The loop variable named dt is a DetilBuktiPotongA, not a table.
            For Each dt As DetilBuktiPotongA In f.DetilBp
                dt.IdBp = f.Id
                SimpanDetilBpA(dt)
            Next
            Return i
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Inserts one detail row under the IdBp already set on f and returns the affected count.
    ''' </summary>
    Public Function SimpanDetilBpA(f As DetilBuktiPotongA) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "INSERT INTO TbPPh42DetilBuktiPotongA " & _
                "(IdBp, IdJenisPenghasilan, Uraian, Bruto, Tarif, PPh, Opsi) VALUES " & _
                "(@IdBp, @IdJenisPenghasilan, @Uraian, @Bruto, @Tarif, @PPh, @Opsi)"
            cmd.Parameters.AddWithValue("@IdBp", f.IdBp)
            cmd.Parameters.AddWithValue("@IdJenisPenghasilan", f.IdJenisPenghasilan)
            cmd.Parameters.AddWithValue("@Uraian", f.Uraian)
            cmd.Parameters.AddWithValue("@Bruto", f.Bruto)
            cmd.Parameters.AddWithValue("@Tarif", f.Tarif)
            cmd.Parameters.AddWithValue("@PPh", f.PPh)
            cmd.Parameters.AddWithValue("@Opsi", f.Opsi)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Inserts one B slip and returns the affected count. The new id is not read back; a caller
    ''' that needs it can call GetIdentity next on the same connection.
    ''' </summary>
    Public Function SimpanBpB(f As BuktiPotongB) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "INSERT INTO TbPPh42BuktiPotongB " & _
                "(IdLampiran, IdFormulir, Npwp, KodeId, NomorIdentitas, " & _
                "Nama, Alamat, NamaObligasi, JumlahNilai, NomorSeri, " & _
                "TingkatBunga, TanggalJatuhTempo, TanggalPerolehan, " & _
                "TanggalPenjualan, JumlahHargaPerolehan, JumlahHargaJual, " & _
                "Diskonto, Bunga, JumlahBruto, Tarif, JumlahPPh, Nomor, Tanggal, " & _
                "NpwpPemotong, NamaPemotong) " & _
                "VALUES (@IdLampiran, @IdFormulir, @Npwp, @KodeId, @NomorIdentitas, " & _
                "@Nama, @Alamat, @NamaObligasi, @JumlahNilai, @NomorSeri, " & _
                "@TingkatBunga, @TanggalJatuhTempo, @TanggalPerolehan, " & _
                "@TanggalPenjualan, @JumlahHargaPerolehan, @JumlahHargaJual, " & _
                "@Diskonto, @Bunga, @JumlahBruto, @Tarif, @JumlahPPh, @Nomor, @Tanggal, " & _
                "@NpwpPemotong, @NamaPemotong) "
            cmd.Parameters.AddWithValue("@IdLampiran", f.IdLampiran)
            cmd.Parameters.AddWithValue("@IdFormulir", f.IdFormulir)
            cmd.Parameters.AddWithValue("@Npwp", f.Npwp)
            cmd.Parameters.AddWithValue("@KodeId", "0")
            cmd.Parameters.AddWithValue("@NomorIdentitas", "0")
            cmd.Parameters.AddWithValue("@Nama", f.Nama)
            cmd.Parameters.AddWithValue("@Alamat", f.Alamat)
            cmd.Parameters.AddWithValue("@NamaObligasi", f.NamaObligasi)
            cmd.Parameters.AddWithValue("@JumlahNilai", f.JumlahNilai)
            cmd.Parameters.AddWithValue("@NomorSeri", f.NomorSeri)
            cmd.Parameters.AddWithValue("@TingkatBunga", f.TingkatBunga)
            cmd.Parameters.AddWithValue("@TanggalJatuhTempo", f.TanggalJatuhTempo)
            cmd.Parameters.AddWithValue("@TanggalPerolehan", f.TanggalPerolehan)
            cmd.Parameters.AddWithValue("@TanggalPenjualan", f.TanggalPenjualan)
            cmd.Parameters.AddWithValue("@JumlahHargaPerolehan", f.JumlahHargaPerolehan)
            cmd.Parameters.AddWithValue("@JumlahHargaJual", f.JumlahHargaJual)
            cmd.Parameters.AddWithValue("@Diskonto", f.Diskonto)
            cmd.Parameters.AddWithValue("@Bunga", f.Bunga)
            cmd.Parameters.AddWithValue("@JumlahBruto", f.JumlahBruto)
            cmd.Parameters.AddWithValue("@Tarif", f.Tarif)
            cmd.Parameters.AddWithValue("@JumlahPPh", f.JumlahPPh)
            cmd.Parameters.AddWithValue("@Nomor", f.Nomor)
            cmd.Parameters.AddWithValue("@Tanggal", f.Tanggal)
            cmd.Parameters.AddWithValue("@NpwpPemotong", f.NpwpPemotong)
            cmd.Parameters.AddWithValue("@NamaPemotong", f.NamaPemotong)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function
#End Region

#Region "UPDATES"
    ''' <summary>
    ''' Rewrites an A header by IdBp and replaces its details. It deletes every detail row of the
    ''' slip, then inserts each item of f.DetilBp again, so details get new IdDetilBp values and any
    ''' detail absent from f.DetilBp is gone. If no header row has f.Id, it throws before any detail
    ''' is touched. IdLampiran and IdFormulir are never changed here.
    ''' </summary>
    Public Function UpdateBpA(f As BuktiPotongA) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbPPh42BuktiPotongA SET "
            cmd.CommandText += "Npwp = @Npwp, "
            cmd.CommandText += "KodeId = @KodeId, "
            cmd.CommandText += "NomorIdentitas = @NomorIdentitas, "
            cmd.CommandText += "Nama = @Nama, "
            cmd.CommandText += "Alamat = @Alamat, "
            cmd.CommandText += "Nop = @Nop, "
            cmd.CommandText += "Lokasi = @Lokasi, "
            cmd.CommandText += "JumlahBruto = @JumlahBruto, "
            cmd.CommandText += "JumlahPPh = @JumlahPPh, "
            cmd.CommandText += "Nomor = @Nomor, "
            cmd.CommandText += "Tanggal = @Tanggal, "
            cmd.CommandText += "NpwpPemotong = @NpwpPemotong, "
            cmd.CommandText += "NamaPemotong = @NamaPemotong, "
            cmd.CommandText += "FasilitasCovid = @FasilitasCovid WHERE IdBp = @id"
            cmd.Parameters.AddWithValue("@Npwp", f.Npwp)
            cmd.Parameters.AddWithValue("@KodeId", "0")
            cmd.Parameters.AddWithValue("@NomorIdentitas", "0")
            cmd.Parameters.AddWithValue("@Nama", f.Nama)
            cmd.Parameters.AddWithValue("@Alamat", f.Alamat)
            cmd.Parameters.AddWithValue("@Nop", f.Nop)
            cmd.Parameters.AddWithValue("@Lokasi", f.Lokasi)
            cmd.Parameters.AddWithValue("@JumlahBruto", f.JumlahBruto)
            cmd.Parameters.AddWithValue("@JumlahPPh", f.JumlahPPh)
            cmd.Parameters.AddWithValue("@Nomor", f.Nomor)
            cmd.Parameters.AddWithValue("@Tanggal", f.Tanggal)
            cmd.Parameters.AddWithValue("@NpwpPemotong", f.NpwpPemotong)
            cmd.Parameters.AddWithValue("@NamaPemotong", f.NamaPemotong)
            cmd.Parameters.AddWithValue("@FasilitasCovid", f.FasilitasCovid)
            ' @id is added last because the WHERE placeholder follows every SET placeholder in the
            ' text, and OleDb binds by position.
            cmd.Parameters.AddWithValue("@id", f.Id)
            Dim i As Integer = cmd.ExecuteNonQuery()
            If i = 0 Then Throw New Exception("Gagal Simpan Bukti Potong !")
            ' The DELETE has a single placeholder. Leaving the fifteen update values in place
            ' would bind its @id to the Npwp value, so the parameters are cleared first.
            cmd.Parameters.Clear()
            cmd.CommandText = "DELETE FROM TbPPh42DetilBuktiPotongA WHERE IdBp = @id"
            cmd.Parameters.AddWithValue("@id", f.Id)
            ' The DELETE's row count is not checked, so a slip with no earlier details goes
            ' through. The insert loop runs once per item in f.DetilBp, or not at all when the
            ' list is empty.
            cmd.ExecuteNonQuery()
            For Each dt As DetilBuktiPotongA In f.DetilBp
                dt.IdBp = f.Id
                SimpanDetilBpA(dt)
            Next
            Return i
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Rewrites every editable B column for f.Id and returns the affected count. A count of 0 means
    ''' no slip has that id, and no exception is raised.
    ''' </summary>
    Public Function UpdateBpB(f As BuktiPotongB) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbPPh42BuktiPotongB SET " & _
                "Npwp = @Npwp, " & _
                "KodeId = @KodeId, " & _
                "NomorIdentitas = @NomorIdentitas, " & _
                "Nama = @Nama, " & _
                "Alamat = @Alamat, " & _
                "NamaObligasi = @NamaObligasi, " & _
                "JumlahNilai = @JumlahNilai, " & _
                "NomorSeri = @NomorSeri, " & _
                "TingkatBunga = @TingkatBunga, " & _
                "TanggalJatuhTempo = @TanggalJatuhTempo, " & _
                "TanggalPerolehan = @TanggalPerolehan, " & _
                "TanggalPenjualan = @TanggalPenjualan, " & _
                "JumlahHargaPerolehan = @JumlahHargaPerolehan, " & _
                "JumlahHargaJual = @JumlahHargaJual, " & _
                "Diskonto = @Diskonto, " & _
                "Bunga = @Bunga, " & _
                "JumlahBruto = @JumlahBruto, " & _
                "Tarif = @Tarif, " & _
                "JumlahPPh = @JumlahPPh, " & _
                "Nomor = @Nomor, " & _
                "Tanggal = @Tanggal, " & _
                "NpwpPemotong = @NpwpPemotong, " & _
                "NamaPemotong = @NamaPemotong " & _
                "WHERE IdBp = @id"
            cmd.Parameters.AddWithValue("@Npwp", f.Npwp)
            cmd.Parameters.AddWithValue("@KodeId", "0")
            cmd.Parameters.AddWithValue("@NomorIdentitas", "0")
            cmd.Parameters.AddWithValue("@Nama", f.Nama)
            cmd.Parameters.AddWithValue("@Alamat", f.Alamat)
            cmd.Parameters.AddWithValue("@NamaObligasi", f.NamaObligasi)
            cmd.Parameters.AddWithValue("@JumlahNilai", f.JumlahNilai)
            cmd.Parameters.AddWithValue("@NomorSeri", f.NomorSeri)
            cmd.Parameters.AddWithValue("@TingkatBunga", f.TingkatBunga)
            cmd.Parameters.AddWithValue("@TanggalJatuhTempo", f.TanggalJatuhTempo)
            cmd.Parameters.AddWithValue("@TanggalPerolehan", f.TanggalPerolehan)
            cmd.Parameters.AddWithValue("@TanggalPenjualan", f.TanggalPenjualan)
            cmd.Parameters.AddWithValue("@JumlahHargaPerolehan", f.JumlahHargaPerolehan)
            cmd.Parameters.AddWithValue("@JumlahHargaJual", f.JumlahHargaJual)
            cmd.Parameters.AddWithValue("@Diskonto", f.Diskonto)
            cmd.Parameters.AddWithValue("@Bunga", f.Bunga)
            cmd.Parameters.AddWithValue("@JumlahBruto", f.JumlahBruto)
            cmd.Parameters.AddWithValue("@Tarif", f.Tarif)
            cmd.Parameters.AddWithValue("@JumlahPPh", f.JumlahPPh)
            cmd.Parameters.AddWithValue("@Nomor", f.Nomor)
            cmd.Parameters.AddWithValue("@Tanggal", f.Tanggal)
            cmd.Parameters.AddWithValue("@NpwpPemotong", f.NpwpPemotong)
            cmd.Parameters.AddWithValue("@NamaPemotong", f.NamaPemotong)
            cmd.Parameters.AddWithValue("@id", f.Id)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Overwrites only the two header totals of an A slip with the values given; nothing is
    ''' recomputed from the details. GetSumDetilBpA with an IdBp returns detail totals of the same
    ''' shape.
    ''' </summary>
    Public Function UpdateBpABrutoDanPPh(idBp As String, bruto As Double, pph As Double) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbPPh42BuktiPotongA SET " & _
                "JumlahBruto = @JumlahBruto, " & _
                "JumlahPPh = @JumlahPPh " & _
                "WHERE IdBp = @id"
            cmd.Parameters.AddWithValue("@JumlahBruto", bruto)
            cmd.Parameters.AddWithValue("@JumlahPPh", pph)
            cmd.Parameters.AddWithValue("@id", idBp)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Updates one detail row chosen by its IdDetilBp. IdBp and IdJenisPenghasilan stay as they
    ''' are.
    ''' </summary>
    Public Function UpdateDetilBpA(f As DetilBuktiPotongA) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbPPh42DetilBuktiPotongA SET " & _
                "Uraian = @Uraian, " & _
                "Bruto = @Bruto, " & _
                "Tarif = @Tarif, " & _
                "PPh = @PPh, " & _
                "Opsi = @Opsi " & _
                "WHERE IdDetilBp = @id"
            cmd.Parameters.AddWithValue("@Uraian", f.Uraian)
            cmd.Parameters.AddWithValue("@Bruto", f.Bruto)
            cmd.Parameters.AddWithValue("@Tarif", f.Tarif)
            cmd.Parameters.AddWithValue("@PPh", f.PPh)
            cmd.Parameters.AddWithValue("@Opsi", f.Opsi)
            cmd.Parameters.AddWithValue("@id", f.IdDetilBp)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Updates detail rows chosen by slip and income kind rather than by detail id. f.IdDetilBp is
    ''' ignored, and if the slip has several details of that kind, they all get the same values.
    ''' </summary>
    Public Function UpdateDetilBpA(f As DetilBuktiPotongA, IdBp As String, IdJenisPenghasilan As String) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbPPh42DetilBuktiPotongA SET " & _
                "Uraian = @Uraian, " & _
                "Bruto = @Bruto, " & _
                "Tarif = @Tarif, " & _
                "PPh = @PPh, " & _
                "Opsi = @Opsi " & _
                "WHERE IdBp = @id AND IdJenisPenghasilan = @id2"
            cmd.Parameters.AddWithValue("@Uraian", f.Uraian)
            cmd.Parameters.AddWithValue("@Bruto", f.Bruto)
            cmd.Parameters.AddWithValue("@Tarif", f.Tarif)
            cmd.Parameters.AddWithValue("@PPh", f.PPh)
            cmd.Parameters.AddWithValue("@Opsi", f.Opsi)
            cmd.Parameters.AddWithValue("@id", IdBp)
            cmd.Parameters.AddWithValue("@id2", IdJenisPenghasilan)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Sets FgActive to 1 on every A slip under the SPT, including soft-deleted ones. Slips with
    ''' FgActive 1 drop out of IsNomorBuktiPotongExist and the copy methods, which only take
    ''' FgActive = 0.
    ''' </summary>
    Public Function UpdateAllBpAInactive(IdSpt As String) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbPPh42BuktiPotongA SET FgActive = 1 " & _
                "WHERE IdLampiran IN " & _
                "(SELECT IdLampiran " & _
                "FROM TbPPh42LampiranSpt " & _
                "WHERE IdSpt = @id)"
            cmd.Parameters.AddWithValue("@id", IdSpt)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Sets FgActive to 1 on every B slip of the SPT, with the same effect on the number check and
    ''' the copies as the A version.
    ''' </summary>
    Public Function UpdateAllBpBInactive(IdSpt As String) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbPPh42BuktiPotongB SET FgActive = 1 " & _
                "WHERE IdLampiran IN " & _
                "(SELECT IdLampiran " & _
                "FROM TbPPh42LampiranSpt " & _
                "WHERE IdSpt = @id)"
            cmd.Parameters.AddWithValue("@id", IdSpt)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Sets FgActive back to 0 for the SPT's A slips, but only for those not soft-deleted. Deleted
    ''' slips keep whatever FgActive they had.
    ''' </summary>
    Public Function UpdateAllBpAActive(IdSpt As String) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbPPh42BuktiPotongA SET FgActive = 0 " & _
                "WHERE IdLampiran IN " & _
                "(SELECT IdLampiran " & _
                "FROM TbPPh42LampiranSpt " & _
                "WHERE IdSpt = @id) " & _
                "AND FgDelete = 0"
            cmd.Parameters.AddWithValue("@id", IdSpt)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Sets FgActive back to 0 for the SPT's live B slips only.
    ''' </summary>
    Public Function UpdateAllBpBActive(IdSpt As String) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbPPh42BuktiPotongB SET FgActive = 0 " & _
                "WHERE IdLampiran IN " & _
                "(SELECT IdLampiran " & _
                "FROM TbPPh42LampiranSpt " & _
                "WHERE IdSpt = @id) " & _
                "AND FgDelete = 0"
            cmd.Parameters.AddWithValue("@id", IdSpt)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function
#End Region

#Region "JUMLAH MAKSIMUM"
    ''' <summary>
    ''' Returns through ByRef the total Bruto and PPh of detail rows on form-5 slips of an SPT,
    ''' using the opsi filters of GetCountBpBungaDepositoSbiJasaGiro. The inner query sums per slip
    ''' and the outer query sums those subtotals. For example, details of 100 and 50 on one slip and
    ''' 200 on another give inner totals of 150 and 200, and an outer total of 350.
    ''' </summary>
    Public Sub GetSumBrutoPPhBpBungaDepositoSbiJasaGiro(ByRef SumBruto As Double, ByRef SumPPh As Double, idSpt As String, Optional opsi As String = "")
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT SUM(sumbruto), SUM(sumpph) FROM (" & _
                "SELECT bp.IdBp, SUM(dtl.Bruto) AS sumbruto, SUM(dtl.PPh) AS sumpph " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp, TbPPh42DetilBuktiPotongA dtl " & _
                "WHERE lp.IdSpt = @id " & _
                "AND lp.IdLampiran = bp.IdLampiran AND FgDelete = 0 " & _
                "AND bp.IdBp = dtl.IdBp AND bp.IdFormulir = 5 "
            If opsi = "1a" Then
                cmd.CommandText += "AND dtl.IdJenisPenghasilan IN (2, 3, 4, 5, 6) AND (dtl.Bruto > 0 OR dtl.PPh > 0) AND Opsi = 'DN' "
            ElseIf opsi = "1b" Then
                cmd.CommandText += "AND dtl.IdJenisPenghasilan IN (2, 3, 4, 5, 6) AND (dtl.Bruto > 0 OR dtl.PPh > 0) AND Opsi = 'LN' "
            ElseIf opsi = "2" Then
                cmd.CommandText += "AND dtl.IdJenisPenghasilan = 7 AND (dtl.Bruto > 0 OR dtl.PPh > 0) "
            ElseIf opsi = "3" Then
                cmd.CommandText += "AND dtl.IdJenisPenghasilan = 8 AND (dtl.Bruto > 0 OR dtl.PPh > 0) "
            ElseIf opsi = "4" Then
                ' Option "4" (income kind 9) exists only in this sum. In
                ' GetCountBpBungaDepositoSbiJasaGiro, "4" falls through to no detail filter.
                cmd.CommandText += "AND dtl.IdJenisPenghasilan = 9 AND (dtl.Bruto > 0 OR dtl.PPh > 0) "
            End If
            cmd.CommandText += "GROUP BY bp.IdBp)"
            cmd.Parameters.AddWithValue("@id", idSpt)
            da.SelectCommand = cmd
            Dim dt As New DataTable
            da.Fill(dt)
            ' With no matching rows, the outer SUM still returns one row holding NULLs, so DBNull
            ' is mapped to 0 before the Double is set.
            SumBruto = IIf(IsDBNull(dt.Rows(0)(0)), 0, dt.Rows(0)(0))
            SumPPh = IIf(IsDBNull(dt.Rows(0)(1)), 0, dt.Rows(0)(1))
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    Public Sub GetSumBpA(ByRef jmlBruto As Double, ByRef jmlPPh As Double, idSpt As String, idFormulir As String())
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT SUM(JumlahBruto) AS JmlA, SUM(JumlahPPh) AS JmlB " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp " & _
                "WHERE lp.IdSpt = @id AND lp.IdLampiran = bp.IdLampiran AND "
            cmd.Parameters.AddWithValue("@id", idSpt)
            cmd.CommandText += "bp.IdFormulir IN ("
            For Each f As String In idFormulir
                cmd.CommandText += "@idForm" & f & ", "
                cmd.Parameters.AddWithValue("@idForm" & f, f)
            Next
            ' Mid is 1-based, so keeping Length - 2 characters cuts the final ", " after the last
            ' placeholder.
            cmd.CommandText = Mid(cmd.CommandText, 1, cmd.CommandText.Length - 2)
            ' With GROUP BY lp.IdSpt, no match yields no row at all rather than a NULL row. That
            ' is why the Rows.Count = 0 branch sets both totals to 0.
            cmd.CommandText += ") AND FgDelete = 0 GROUP BY lp.IdSpt"
            da.SelectCommand = cmd
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                jmlBruto = 0
                jmlPPh = 0
            Else
                jmlBruto = dt.Rows(0)(0)
                jmlPPh = dt.Rows(0)(1)
            End If
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same as the other GetSumBpA, but restricted to lampiran rows whose IdFormulir equals lampKe.
    ''' Grouping by that single lampiran form yields at most one row.
    ''' </summary>
    Public Sub GetSumBpA(ByRef jmlA As Double, ByRef jmlB As Double, idSpt As String, lampKe As String, idFormulir As String())
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT SUM(JumlahBruto) AS JmlA, SUM(JumlahPPh) AS JmlB " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp " & _
                "WHERE lp.IdSpt = @id AND lp.IdFormulir = @lampKe AND lp.IdLampiran = bp.IdLampiran AND "
            cmd.Parameters.AddWithValue("@id", idSpt)
            cmd.Parameters.AddWithValue("@lampKe", lampKe)
            cmd.CommandText += "bp.IdFormulir IN ("
            For Each f As String In idFormulir
                cmd.CommandText += "@idForm" & f & ", "
                cmd.Parameters.AddWithValue("@idForm" & f, f)
            Next
            cmd.CommandText = Mid(cmd.CommandText, 1, cmd.CommandText.Length - 2)
            cmd.CommandText += ") AND FgDelete = 0 GROUP BY lp.IdFormulir"
            da.SelectCommand = cmd
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                jmlA = 0
                jmlB = 0
            Else
                jmlA = dt.Rows(0)(0)
                jmlB = dt.Rows(0)(1)
            End If
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Totals Bruto and PPh of the details of one income kind, on live slips of one form, under one
    ''' lampiran form. opsi is pasted into the SQL text as it is, so it must be empty or a complete
    ''' condition starting with AND. Grouping by the single IdJenisPenghasilan yields at most one
    ''' row, and none when nothing matches.
    ''' </summary>
    Public Sub GetSumDetilBpA(ByRef jmlA As Double, ByRef jmlB As Double, idSpt As String, lampKe As String, idFormulir As String, idJenisPenghasilan As String, Optional opsi As String = "")
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT SUM(Bruto) AS JmlA, SUM(PPh) AS JmlB " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp , TbPPh42DetilBuktiPotongA dtl " & _
                "WHERE lp.IdSpt = @id AND lp.IdFormulir = @lampKe AND lp.IdLampiran = bp.IdLampiran AND " & _
                "bp.IdFormulir = @idFormulir AND bp.FgDelete = 0 AND bp.IdBp = dtl.IdBp AND " & _
                "IdJenisPenghasilan = @idJenisPenghasilan " & opsi & " " & _
                "GROUP BY IdJenisPenghasilan"
            cmd.Parameters.AddWithValue("@id", idSpt)
            cmd.Parameters.AddWithValue("@lampKe", lampKe)
            cmd.Parameters.AddWithValue("@idFormulir", idFormulir)
            cmd.Parameters.AddWithValue("@idJenisPenghasilan", idJenisPenghasilan)
            da.SelectCommand = cmd
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                jmlA = 0
                jmlB = 0
            Else
                jmlA = dt.Rows(0)(0)
                jmlB = dt.Rows(0)(1)
            End If
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    Public Function GetListOfDetilBpA(idSpt As String, lampKe As String, idFormulir As String, idJenisPenghasilan() As String, Optional opsi As String = "") As DataTable
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT IdJenisPenghasilan, Uraian, Bruto, Tarif, PPh, Opsi " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp , TbPPh42DetilBuktiPotongA dtl " & _
                "WHERE lp.IdSpt = @id AND lp.IdFormulir = @lampKe AND lp.IdLampiran = bp.IdLampiran AND " & _
                "bp.FgDelete = 0 AND bp.IdFormulir = @idFormulir AND bp.IdBp = dtl.IdBp " & opsi
            cmd.Parameters.AddWithValue("@id", idSpt)
            cmd.Parameters.AddWithValue("@lampKe", lampKe)
            cmd.Parameters.AddWithValue("@idFormulir", idFormulir)
            cmd.CommandText += "AND dtl.IdJenisPenghasilan IN ("
            For Each id As String In idJenisPenghasilan
                cmd.CommandText += "@idJenisPenghasilan" & id & ", "
                cmd.Parameters.AddWithValue("@idJenisPenghasilan" & id, id)
            Next
            cmd.CommandText = Mid(cmd.CommandText, 1, cmd.CommandText.Length - 2)
            cmd.CommandText += ") "
            da.SelectCommand = cmd
            Dim dt As New DataTable
            da.Fill(dt)
            Return dt
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Totals Bruto and PPh over the details of one live A slip. A slip with no details, or a
    ''' soft-deleted one, forms no group and gives 0 and 0.
    ''' </summary>
    Public Sub GetSumDetilBpA(ByRef jmlA As Double, ByRef jmlB As Double, IdBp As String)
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT SUM(Bruto) AS JmlA, SUM(PPh) AS JmlB " & _
                "FROM TbPPh42BuktiPotongA bp, TbPPh42DetilBuktiPotongA dt " & _
                "WHERE bp.IdBp = @idBp AND bp.FgDelete = 0 AND bp.IdBp = dt.IdBp " & _
                "GROUP BY bp.IdBp"
            cmd.Parameters.AddWithValue("@idBp", IdBp)
            da.SelectCommand = cmd
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                jmlA = 0
                jmlB = 0
            Else
                jmlA = dt.Rows(0)(0)
                jmlB = dt.Rows(0)(1)
            End If
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Totals JumlahBruto and JumlahPPh of live B slips under the SPT's lampiran with IdFormulir 2.
    ''' No match means no group, so both totals become 0.
    ''' </summary>
    Public Sub GetSumBpB(ByRef jmlA As Double, ByRef jmlB As Double, idSpt As String)
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "SELECT SUM(JumlahBruto) AS JmlA, SUM(JumlahPPh) AS JmlB " & _
                "FROM TbPPh42LampiranSpt lp, TbPPh42BuktiPotongB bp " & _
                "WHERE lp.IdSpt = @id AND lp.IdFormulir = 2 AND FgDelete = 0 AND " & _
                "lp.IdLampiran = bp.IdLampiran " & _
                "GROUP BY lp.IdFormulir"
            cmd.Parameters.AddWithValue("@id", idSpt)
            da.SelectCommand = cmd
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                jmlA = 0
                jmlB = 0
            Else
                jmlA = dt.Rows(0)(0)
                jmlB = dt.Rows(0)(1)
            End If
        Finally
            da.Dispose()
            cmd.Dispose()
        End Try
    End Sub
#End Region

#Region "DELETES"
    ''' <summary>
    ''' Soft-deletes every A and B slip of an SPT by setting FgDelete to 1. The subquery also joins
    ''' TbPPh42IndukSpt, so nothing is flagged unless the SPT row exists there. Detail rows stay in
    ''' place but can no longer be reached through joins that require a live header.
    ''' </summary>
    Public Sub HapusAllBp(IdSpt As String)
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbPPh42BuktiPotongA SET FgDelete = 1 " & _
                "WHERE IdBp IN " & _
                "(SELECT bp.IdBp " & _
                "FROM TbPPh42IndukSpt idk, TbPPh42LampiranSpt lp, TbPPh42BuktiPotongA bp " & _
                "WHERE idk.IdSpt = @id AND lp.IdSpt = idk.IdSpt AND bp.IdLampiran = lp.IdLampiran)"
            cmd.Parameters.AddWithValue("@id", IdSpt)
            cmd.ExecuteNonQuery()
            ' The command is reused, and the B statement's single @id placeholder binds to the
            ' parameter already added for the A statement, so no new parameter is needed.
            cmd.CommandText = "UPDATE TbPPh42BuktiPotongB SET FgDelete = 1 " & _
                "WHERE IdBp IN " & _
                "(SELECT bp.IdBp " & _
                "FROM TbPPh42IndukSpt idk, TbPPh42LampiranSpt lp, TbPPh42BuktiPotongB bp " & _
                "WHERE idk.IdSpt = @id AND lp.IdSpt = idk.IdSpt AND bp.IdLampiran = lp.IdLampiran)"
            cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Only the header is flagged. Its detail rows remain, but GetListOfDetilBpA and the detail
    ''' sums stop returning them because they join on a live header.
    ''' </summary>
    Public Sub HapusBpA(IdBp As String)
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbPPh42BuktiPotongA SET FgDelete = 1 WHERE IdBp = @id"
            cmd.Parameters.AddWithValue("@id", IdBp)
            cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Physically removes one detail row, unlike slip deletion, which only sets FgDelete. The
    ''' header's JumlahBruto and JumlahPPh are not adjusted here.
    ''' </summary>
    Public Sub HapusDetilBpA(IdDetilBp As String)
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "DELETE FROM TbPPh42DetilBuktiPotongA WHERE IdDetilBp = @id"
            cmd.Parameters.AddWithValue("@id", IdDetilBp)
            cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Soft-deletes one B slip by its IdBp.
    ''' </summary>
    Public Sub HapusBpB(IdBp As String)
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "UPDATE TbPPh42BuktiPotongB SET FgDelete = 1 WHERE IdBp = @id"
            cmd.Parameters.AddWithValue("@id", IdBp)
            cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Sub
#End Region

#Region "CHECK"
    ''' <summary>
    ''' Reports whether a slip number is already held by a live slip with FgActive 0. It checks the
    ''' A table for the listed form ids first, then the B table, across the whole database rather
    ''' than one SPT. A hit in A returns True without querying B, and Nomor is compared exactly, not
    ''' by prefix.
    ''' </summary>
    Public Function IsNomorBuktiPotongExist(nomor As String) As Boolean
        Dim cmd As New OleDbCommand
        cmd.Connection = koneksi
        cmd.CommandText = "SELECT COUNT(1) FROM TbPPh42BuktiPotongA WHERE Nomor = @nomor " & _
            "AND IdFormulir IN (4, 5, 6, 7, 8, 10, 11, 16, 19, 12, 14, 15) AND FgActive = 0 " & _
            "AND FgDelete = 0"
        cmd.Parameters.AddWithValue("@nomor", nomor)
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Try
            da.SelectCommand = cmd
            da.Fill(dt)
            ' COUNT always returns one row, so Rows(0)(0) is present even when no slip matches.
            If dt.Rows(0)(0) > 0 Then Return True
            ' Parameters are cleared and @nomor added again, so the B query's single placeholder
            ' binds to the number.
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT COUNT(1) FROM TbPPh42BuktiPotongB WHERE Nomor = @nomor AND FgActive = 0 AND FgDelete = 0"
            cmd.Parameters.AddWithValue("@nomor", nomor)
            da.SelectCommand = cmd
            dt = New DataTable
            da.Fill(dt)
            If dt.Rows(0)(0) > 0 Then Return True
            Return False
        Finally
            dt.Dispose()
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function
#End Region

#Region "COPY"
    Public Function CopyDataBuktiPotongA(idLampTujuan As String, idLampSource As String) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            ' FgActive is copied from the source, and since the WHERE keeps only FgActive = 0,
            ' every copy starts at 0.
            cmd.CommandText = "INSERT INTO TbPPh42BuktiPotongA " & _
                "(IdLampiran, IdFormulir, Npwp, KodeId, NomorIdentitas, Nama, " & _
                "Alamat, Nop, Lokasi, JumlahBruto, JumlahPPh, Nomor, Tanggal, " & _
                "NpwpPemotong, NamaPemotong, FasilitasCovid, FgActive) " & _
                "SELECT @tujuan, IdFormulir, Npwp, KodeId, NomorIdentitas, " & _
                "Nama, Alamat, Nop, Lokasi, JumlahBruto, JumlahPPh, Nomor, Tanggal, " & _
                "NpwpPemotong, NamaPemotong, FasilitasCovid, FgActive " & _
                "FROM TbPPh42BuktiPotongA " & _
                "WHERE IdLampiran = @id AND FgActive = 0 AND FgDelete = 0"
            cmd.Parameters.AddWithValue("@tujuan", idLampTujuan)
            cmd.Parameters.AddWithValue("@id", idLampSource)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Copies every detail row of one slip onto another slip id, whatever the source header's
    ''' FgDelete value. Returns the number of rows copied, which is 0 when the source has no
    ''' details.
    ''' </summary>
    Public Function CopyDataDetilBuktiPotongA(idBpTujuan As String, idBpSource As String) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "INSERT INTO TbPPh42DetilBuktiPotongA " & _
                "(IdBp, IdJenisPenghasilan, Uraian, Bruto, Tarif, PPh, Opsi) " & _
                "SELECT @tujuan, IdJenisPenghasilan, Uraian, Bruto, " & _
                "Tarif, PPh, Opsi " & _
                "FROM TbPPh42DetilBuktiPotongA " & _
                "WHERE IdBp = @id"
            cmd.Parameters.AddWithValue("@tujuan", idBpTujuan)
            cmd.Parameters.AddWithValue("@id", idBpSource)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' B-table counterpart of CopyDataBuktiPotongA. B slips have no details, so this single call
    ''' copies them completely, with new ids and FgActive 0.
    ''' </summary>
    Public Function CopyDataBuktiPotongB(idLampTujuan As String, idLampSource As String) As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = koneksi
            cmd.CommandText = "INSERT INTO TbPPh42BuktiPotongB " & _
                "(IdLampiran, IdFormulir, Npwp, KodeId, NomorIdentitas, Nama, " & _
                "Alamat, NamaObligasi, JumlahNilai, NomorSeri, TingkatBunga, " & _
                "TanggalJatuhTempo, TanggalPerolehan, TanggalPenjualan, " & _
                "JumlahHargaPerolehan, JumlahHargaJual, Diskonto, Bunga, " & _
                "JumlahBruto, Tarif, JumlahPPh, Nomor, Tanggal, " & _
                "NpwpPemotong, NamaPemotong, FgActive) " & _
                "SELECT @tujuan, IdFormulir, Npwp, KodeId, NomorIdentitas, " & _
                "Nama, Alamat, NamaObligasi, JumlahNilai, NomorSeri, TingkatBunga, " & _
                "TanggalJatuhTempo, TanggalPerolehan, TanggalPenjualan, " & _
                "JumlahHargaPerolehan, JumlahHargaJual, Diskonto, Bunga, " & _
                "JumlahBruto, Tarif, JumlahPPh, Nomor, Tanggal, " & _
                "NpwpPemotong, NamaPemotong, FgActive " & _
                "FROM TbPPh42BuktiPotongB " & _
                "WHERE IdLampiran = @id AND FgActive = 0 AND FgDelete = 0"
            cmd.Parameters.AddWithValue("@tujuan", idLampTujuan)
            cmd.Parameters.AddWithValue("@id", idLampSource)
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Function
#End Region

End Class

End Namespace
