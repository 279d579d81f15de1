' Stores the attachment rows of a PPh42 return in TbPPh42LampiranSpt, looked up by IdSpt and
' IdFormulir and holding two amounts A1 and A2, plus, for form 18 only, deposit detail rows in
' TbPPh42LampiranSptDepositoDtl linked by IdLampiran. Writers save the attachment first and then
' its details, reading the new autonumber with @@Identity between the two steps on the same
' connection. Readers dispatch on the form number, load details only for form 18 and throw when
' the attachment is missing. CopyDataLampiran repeats this two-level shape to copy one return's
' attachments to another.
Imports DataTemplate.PPh42
Imports System.Data.OleDb
Imports DataAccess.MsAccess

Namespace PPh42
Public Class LampiranSpt
    Inherits MsAccess

    Public Sub New(ByVal filePath As String)
        MyBase.New(filePath)
    End Sub

    ''' <summary>
    ''' COUNT always yields one row, so Rows(0) exists and the result is True for one or more
    ''' matching attachments.
    ''' </summary>
    Public Function IsLampiranExist(ByVal idSpt As String, ByVal idForm As String) As Boolean
        Dim cmd As New OleDbCommand
        cmd.Connection = Me.koneksi
        cmd.CommandText = "SELECT COUNT(1) FROM TbPPh42LampiranSpt WHERE IdSpt = @id AND IdFormulir = @idForm"
        cmd.Parameters.AddWithValue("@id", idSpt)
        cmd.Parameters.AddWithValue("@idForm", idForm)

        Dim adp As New OleDbDataAdapter
        Dim tbl As New DataTable
        Try
            adp.SelectCommand = cmd
            adp.Fill(tbl)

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

    Public Function GetIdentity() As Integer
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "SELECT @@IDENTITY"

            Return cmd.ExecuteScalar
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Inserts the attachment under idSpt and stores its new IdLampiran in f.Id; for form 18 it
    ''' then inserts one detail row per DtlDeposito entry pointing at that id, and other forms get
    ''' no detail rows.
    ''' </summary>
    Public Sub CreateLampiranSpt(ByVal f As DataTemplate.PPh42.LampiranSpt, ByVal idSpt As String)
        Dim cmd As New OleDbCommand

        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "INSERT INTO TbPPh42LampiranSpt (IdSpt, IdFormulir, A1, A2) VALUES (@idSpt, @idFormulir, @A1, @A2)"
            cmd.Parameters.AddWithValue("@idSpt", idSpt)
            cmd.Parameters.AddWithValue("@idFormulir", f.IdFormulir)
            cmd.Parameters.AddWithValue("@A1", f.A1)
            cmd.Parameters.AddWithValue("@A2", f.A2)
            cmd.ExecuteNonQuery()

            ' Read immediately after the attachment insert and before any detail insert, since a
            ' later insert on this connection could change what @@Identity returns.
            cmd.CommandText = "SELECT @@Identity"
            f.Id = cmd.ExecuteScalar()

            If f.IdFormulir = 18 Then
                For Each d As LampiranSptDepositoDtl In f.DtlDeposito
                    ' The command is reused, so leftover parameters must be cleared; OleDb binds
                    ' by position and stale ones would shift every value.
                    cmd.Parameters.Clear()
                    cmd.CommandText = "INSERT INTO TbPPh42LampiranSptDepositoDtl " & _
                                      "(IdLampiran, IdJenisPenghasilan, JumlahNasabah, NilaiObjekPajak, PPh) VALUES " & _
                                      "(@idLamp, @idJnsPeng, @nas, @bruto, @pph)"
                    ' Every detail row takes the parent id captured above, which is why the
                    ' identity read has to come first.
                    cmd.Parameters.AddWithValue("@idLamp", f.Id)
                    cmd.Parameters.AddWithValue("@idJnsPeng", d.IdJenisPenghasilan)
                    cmd.Parameters.AddWithValue("@nas", d.JumlahNasabah)
                    cmd.Parameters.AddWithValue("@bruto", d.NilaiObjekPajak)
                    cmd.Parameters.AddWithValue("@pph", d.Pph)
                    cmd.ExecuteNonQuery()
                Next
            End If

        Finally
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Updates A1 and A2 of the attachment whose IdLampiran is f.Id, then for form 18 updates each
    ''' detail row by its own Id; a detail whose Id matches no row changes nothing, and no detail
    ''' rows are added or removed here.
    ''' </summary>
    Public Sub EditLampiranSpt(ByVal f As DataTemplate.PPh42.LampiranSpt)
        Dim cmd As New OleDbCommand

        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "UPDATE TbPPh42LampiranSpt SET A1 = @A1, A2 = @A2 WHERE IdLampiran = @id"

            cmd.Parameters.AddWithValue("@A1", f.A1)
            cmd.Parameters.AddWithValue("@A2", f.A2)
            cmd.Parameters.AddWithValue("@id", f.Id)

            cmd.ExecuteNonQuery()

            If f.IdFormulir = 18 Then
                For Each d As LampiranSptDepositoDtl In f.DtlDeposito
                    cmd.Parameters.Clear()
                    cmd.CommandText = "UPDATE TbPPh42LampiranSptDepositoDtl SET JumlahNasabah = @nas, " & _
                                      "NilaiObjekPajak = @bruto, PPh = @pph WHERE IdLampiranDetil = @id"
                    cmd.Parameters.AddWithValue("@nas", d.JumlahNasabah)
                    cmd.Parameters.AddWithValue("@bruto", d.NilaiObjekPajak)
                    cmd.Parameters.AddWithValue("@pph", d.Pph)
                    cmd.Parameters.AddWithValue("@id", d.Id)
                    cmd.ExecuteNonQuery()
                Next
            End If

        Finally
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Updates A1 and A2 of every attachment matching both IdSpt and IdFormulir, so the caller
    ''' needs no IdLampiran; parameters follow the placeholders' order.
    ''' </summary>
    Public Sub EditLampiranSpt(ByVal JmlA As Double, ByVal JmlB As Double, ByVal IdSpt As String, ByVal IdFormulir As String)
        Dim cmd As New OleDbCommand

        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "UPDATE TbPPh42LampiranSpt SET A1 = @A1, A2 = @A2 WHERE IdSpt = @id1 AND IdFormulir = @id2"

            cmd.Parameters.AddWithValue("@A1", JmlA)
            cmd.Parameters.AddWithValue("@A2", JmlB)
            cmd.Parameters.AddWithValue("@id1", IdSpt)
            cmd.Parameters.AddWithValue("@id2", IdFormulir)

            cmd.ExecuteNonQuery()

        Finally
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Only form 18 takes the path that runs a second query for DtlDeposito; both paths throw when
    ''' no attachment matches.
    ''' </summary>
    Public Function GetLampiranSpt(ByVal idSpt As String, ByVal idForm As String) As DataTemplate.PPh42.LampiranSpt
        If idForm = 18 Then
            Return GetLampiranSptWithDetail(idSpt, idForm)
        Else
            Return GetLampiranSptWithoutDetail(idSpt, idForm)
        End If

    End Function

    ''' <summary>
    ''' Maps the first matching row onto a new template; with no match it throws, and the Finally
    ''' still disposes the adapter, command and table before the exception leaves.
    ''' </summary>
    Private Function GetLampiranSptWithoutDetail(ByVal idSpt As String, ByVal idForm As String) As DataTemplate.PPh42.LampiranSpt
        Dim f As New DataTemplate.PPh42.LampiranSpt

        Dim cmd As New OleDbCommand
        Dim adp As New OleDbDataAdapter
        Dim tbl As New DataTable

        Try

            cmd.Connection = Me.koneksi
            cmd.CommandText = "SELECT * FROM TbPPh42LampiranSpt WHERE IdSpt = @id AND IdFormulir = @idForm"
            cmd.Parameters.AddWithValue("@id", idSpt)
            cmd.Parameters.AddWithValue("@idForm", idForm)

            adp.SelectCommand = cmd
            adp.Fill(tbl)

            If tbl.Rows.Count > 0 Then
                f.Id = CType(tbl.Rows(0).Item("IdLampiran"), String)
                f.IdFormulir = CType(tbl.Rows(0).Item("IdFormulir"), String)
                f.A1 = CType(tbl.Rows(0).Item("A1"), Double)
                f.A2 = CType(tbl.Rows(0).Item("A2"), Double)
            Else
                Throw New Exception("Data not found (Lampiran) !")
            End If

        Finally
            adp.Dispose()
            cmd.Dispose()
            tbl.Dispose()
        End Try

        Return f
    End Function

    ''' <summary>
    ''' Same as the path without detail, plus a second query on the same connection that loads the
    ''' deposit rows whose IdLampiran equals the id just read.
    ''' </summary>
    Private Function GetLampiranSptWithDetail(ByVal idSpt As String, ByVal idForm As String) As DataTemplate.PPh42.LampiranSpt
        Dim f As New DataTemplate.PPh42.LampiranSpt

        Dim cmd As New OleDbCommand
        Dim adp As New OleDbDataAdapter
        Dim tbl As New DataTable

        Try

            cmd.Connection = Me.koneksi
            cmd.CommandText = "SELECT * FROM TbPPh42LampiranSpt WHERE IdSpt = @id AND IdFormulir = @idForm"
            cmd.Parameters.AddWithValue("@id", idSpt)
            cmd.Parameters.AddWithValue("@idForm", idForm)

            adp.SelectCommand = cmd
            adp.Fill(tbl)

            If tbl.Rows.Count > 0 Then
                f.Id = CType(tbl.Rows(0).Item("IdLampiran"), String)
                f.IdFormulir = CType(tbl.Rows(0).Item("IdFormulir"), String)
                f.A1 = CType(tbl.Rows(0).Item("A1"), Double)
                f.A2 = CType(tbl.Rows(0).Item("A2"), Double)
                f.DtlDeposito = GetListOfLampiranSptDtl(f.Id)
            Else
                Throw New Exception("Data not found (Lampiran) !")
            End If

        Finally
            adp.Dispose()
            cmd.Dispose()
            tbl.Dispose()
        End Try

        Return f
    End Function

    ''' <summary>
    ''' Returns one LampiranSptDepositoDtl per row in the order the query returns them; an
    ''' attachment with no details gives an empty list, not an error.
    ''' </summary>
    Private Function GetListOfLampiranSptDtl(ByVal IdLampiran As String) As List(Of LampiranSptDepositoDtl)
        Dim l As New List(Of LampiranSptDepositoDtl)

        Dim cmd As New OleDbCommand
        Dim adp As New OleDbDataAdapter
        Dim tbl As New DataTable

        Try
            cmd.Connection = Me.koneksi
            cmd.CommandText = "SELECT * FROM TbPPh42LampiranSptDepositoDtl WHERE IdLampiran = @id"
            cmd.Parameters.AddWithValue("@id", IdLampiran)
            adp.SelectCommand = cmd
            adp.Fill(tbl)

            For Each r As DataRow In tbl.Rows
                Dim t As New LampiranSptDepositoDtl
                t.Id = CType(r.Item("IdLampiranDetil"), String)
                t.IdJenisPenghasilan = CType(r.Item("IdJenisPenghasilan"), String)
                t.JumlahNasabah = CType(r.Item("JumlahNasabah"), Double)
                t.NilaiObjekPajak = CType(r.Item("NilaiObjekPajak"), Double)
                t.Pph = CType(r.Item("PPh"), Double)

                l.Add(t)
            Next

        Finally
            adp.Dispose()
            cmd.Dispose()
        End Try

        Return l
    End Function

    ''' <summary>
    ''' Returns every attachment of idSpt as a table the caller keeps, and throws when there are
    ''' none, so an empty table is never returned.
    ''' </summary>
    Public Function GetListOfLampiranSpt(ByVal idSpt As String) As DataTable
        Dim tbl As New DataTable

        Dim cmd As New OleDbCommand
        Dim adp As New OleDbDataAdapter
        Try

            cmd.Connection = Me.koneksi
            cmd.CommandText = "SELECT * FROM TbPPh42LampiranSpt WHERE IdSpt = @id"
            cmd.Parameters.AddWithValue("@id", idSpt)

            adp.SelectCommand = cmd
            adp.Fill(tbl)

            If tbl.Rows.Count = 0 Then
                Throw New Exception("Data not found (Lampiran) !")
            End If

        Finally
            adp.Dispose()
            cmd.Dispose()
        End Try

        Return tbl
    End Function

    ''' <summary>
    ''' Copies in two levels: first all attachments of return idSource to return idTujuan, then the
    ''' deposit details of the source's form 18 attachment to the copy's form 18 attachment. It
    ''' returns 1 whenever it finishes, whether or not any details were copied.
    ''' </summary>
    Public Function CopyDataLampiran(ByVal idTujuan As String, ByVal idSource As String) As Integer
        Dim cmd As New OleDbCommand
        Dim adp As New OleDbDataAdapter
        Dim tbl As New DataTable
        Try

            cmd.Connection = Me.koneksi

            ' For example, a source with attachments for forms 18 and 20 gives the target two new
            ' rows with new IdLampiran values and the same A1 and A2.
            cmd.CommandText = "INSERT INTO TbPPh42LampiranSpt (IdSpt, IdFormulir, A1, A2) SELECT @idTujuan, IdFormulir, A1, A2 " & _
                              "FROM TbPPh42LampiranSpt WHERE IdSpt = @id"
            cmd.Parameters.AddWithValue("@idTujuan", idTujuan)
            cmd.Parameters.AddWithValue("@id", idSource)
            cmd.ExecuteNonQuery()

            tbl = New DataTable
            cmd.Parameters.Clear()
            ' A source without a form 18 attachment has no deposit details, so the copy ends
            ' after the attachments above.
            cmd.CommandText = "SELECT IdLampiran FROM TbPPh42LampiranSpt WHERE IdFormulir = 18 AND IdSpt = @id"
            cmd.Parameters.AddWithValue("@id", idSource)
            adp.SelectCommand = cmd
            adp.Fill(tbl)

            If tbl.Rows.Count = 0 Then
                Return 1
            End If

            ' From here idSource and idTujuan hold attachment ids instead of return ids, reused as
            ' the keys for the detail copy below.
            idSource = CStr(tbl.Rows(0).Item("IdLampiran"))

            tbl = New DataTable
            cmd.Parameters.Clear()
            ' The target's form 18 row was just copied in the first step, so Rows(0) exists; if
            ' the target already had one before, whichever row comes back first is taken.
            cmd.CommandText = "SELECT IdLampiran FROM TbPPh42LampiranSpt WHERE IdFormulir = 18 AND IdSpt = @id"
            cmd.Parameters.AddWithValue("@id", idTujuan)
            adp.SelectCommand = cmd
            adp.Fill(tbl)

            idTujuan = CStr(tbl.Rows(0).Item("IdLampiran"))

            cmd.Parameters.Clear()
            ' For example, if source attachment 40 has three deposit rows and the target's form 18
            ' attachment is 57, three rows are inserted with IdLampiran 57 and the same values.
            cmd.CommandText = "INSERT INTO TbPPh42LampiranSptDepositoDtl (IdLampiran, IdJenisPenghasilan, JumlahNasabah, NilaiObjekPajak, PPh) SELECT @idTujuan, IdJenisPenghasilan, JumlahNasabah, NilaiObjekPajak, PPh " & _
                              "FROM TbPPh42LampiranSptDepositoDtl WHERE IdLampiran = @id"
            cmd.Parameters.AddWithValue("@idTujuan", idTujuan)
            cmd.Parameters.AddWithValue("@id", idSource)
            cmd.ExecuteNonQuery()

            Return 1
        Finally
            cmd.Dispose()
        End Try
    End Function

End Class
End Namespace
