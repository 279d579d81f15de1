''' <summary>
''' Reads and writes SPT header rows in the Access table TbHeaderSpt, using the Koneksi connection
''' inherited from MsAccess. A header is found either by its IdSpt or by the set of type, tax year,
''' period and revision number. Every lookup skips rows whose FgDelete flag is set, so after
''' HapusHeader's soft delete a header no longer appears in any of them. GetHeaderSpt calls the
''' four-argument IsSptExists on the same connection to learn whether a next revision exists. Each
''' method creates and disposes its own command and adapter, and none of them opens or closes the
''' connection.
''' </summary>
Public Class HeaderSpt
    Inherits MsAccess
    Public Sub New(filePath As String)
        MyBase.New(filePath)
    End Sub

    ''' <summary>
    ''' Returns True when a live header (FgDelete = 0) with this IdSpt exists. With no As clause,
    ''' the result is an Object holding a Boolean, and the comparison below is late-bound.
    ''' </summary>
    Public Function IsSptExists(ByVal idSpt As String)
        Dim cmd = New OleDb.OleDbCommand()
        cmd.Connection = Koneksi

        ' COUNT(1) always returns exactly one row, even when nothing matches, so reading Rows(0)
        ' below cannot fail for lack of a row.
        cmd.CommandText = "SELECT COUNT(1) FROM TbHeaderSpt WHERE IdSpt = @id AND FgDelete = 0"
        cmd.Parameters.AddWithValue("@id", idSpt)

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

    ''' <summary>
    ''' Checks for a live header with this exact type, year, period and revision. GetHeaderSpt uses
    ''' it with revision + 1 to detect a later correction.
    ''' </summary>
    Public Function IsSptExists(ByVal jns As Integer, ByVal th As Integer, ByVal ms As Integer, ByVal rev As Integer)
        Dim cmd = New OleDb.OleDbCommand()
        cmd.Connection = Koneksi

        cmd.CommandText = "SELECT COUNT(1) FROM TbHeaderSpt WHERE ThnPjk = @th AND MasaPjk = @ms AND RevNo = @rev AND FgDelete = 0 AND JnsSpt = @jns"
        ' OleDb binds Access parameters by position, not by name. These must therefore be added in
        ' the order the placeholders appear in the SQL: th, ms, rev, and jns last, even though jns
        ' is the first argument.
        cmd.Parameters.AddWithValue("@th", th)
        cmd.Parameters.AddWithValue("@ms", ms)
        cmd.Parameters.AddWithValue("@rev", rev)
        cmd.Parameters.AddWithValue("@jns", jns)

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

    Public Sub CreateSpt(ByVal f As DataTemplate.HeaderSpt)
        Dim cmd = New OleDb.OleDbCommand()

        Try
            cmd.Connection = Koneksi
            ' FgCsv and FgDelete both start at 0, so a new header is live and not yet marked as
            ' exported. IdSpt is not supplied, so its value comes from the table's own definition.
            cmd.CommandText = "INSERT INTO TbHeaderSpt (ThnPjk, MasaPjk, RevNo, JnsSpt, FgCsv, FgDelete) VALUES (@th, @ms, @rev, @jnsSpt, 0, 0)"
            cmd.Parameters.AddWithValue("@th", f.ThnPjk)
            cmd.Parameters.AddWithValue("@ms", f.MasaPjk)
            cmd.Parameters.AddWithValue("@rev", f.RevNo)
            cmd.Parameters.AddWithValue("@jnsSpt", f.JnsSpt)
            cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Sets FgCsv to 1 and returns the number of rows changed, which is 0 when no IdSpt matches.
    ''' There is no FgDelete filter, so a soft-deleted header can also be marked.
    ''' </summary>
    Public Function UpdateCreateCsv(idspt As String) As Integer
        Dim cmd = New OleDb.OleDbCommand()

        Try
            cmd.Connection = Koneksi
            cmd.CommandText = "UPDATE TbHeaderSpt SET FgCsv = 1 WHERE IdSpt = @id"

            cmd.Parameters.AddWithValue("@id", idspt)

            Return cmd.ExecuteNonQuery
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' When no live row matches, the caller gets a new HeaderSpt with default fields rather than
    ''' Nothing, so "not found" must be detected from the returned values.
    ''' </summary>
    Public Function GetHeaderSpt(ByVal idSpt As String) As DataTemplate.HeaderSpt
        Dim t = New DataTemplate.HeaderSpt()
        Dim cmd = New OleDb.OleDbCommand()
        Dim da = New OleDb.OleDbDataAdapter()
        Dim dt = New DataTable()
        Try
            cmd.Connection = Koneksi
            cmd.CommandText = "SELECT * FROM TbHeaderSpt WHERE IdSpt = @id AND FgDelete = 0"
            cmd.Parameters.AddWithValue("@id", idSpt)
            da.SelectCommand = cmd
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                With dt.Rows(0)
                    t.Id = .Item("idSpt")
                    t.ThnPjk = .Item("ThnPjk")
                    t.MasaPjk = .Item("MasaPjk")
                    t.RevNo = .Item("RevNo")
                    t.JnsSpt = .Item("JnsSpt")
                    ' Looks one revision ahead under the same type, year and period. For example,
                    ' a row with RevNo 0 causes a search for RevNo 1, and PunyaPembetulan is True
                    ' only if that live header exists.
                    t.PunyaPembetulan = IsSptExists(.Item("JnsSpt"), .Item("ThnPjk"), .Item("MasaPjk"), .Item("RevNo") + 1)
                End With
            End If

            Return t
        Finally
            dt.Dispose()
            da.Dispose()
            cmd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Does the same mapping as the IdSpt overload, but keyed by the four values. If several live
    ''' rows share them, only the first returned row is used.
    ''' </summary>
    Public Function GetHeaderSpt(ByVal jns As Integer, ByVal th As Integer, ByVal ms As Integer, ByVal rev As Integer) As DataTemplate.HeaderSpt
        Dim t = New DataTemplate.HeaderSpt()
        Dim cmd = New OleDb.OleDbCommand()
        Dim da = New OleDb.OleDbDataAdapter()
        Dim dt = New DataTable()
        Try
            cmd.Connection = Koneksi
            cmd.CommandText = "SELECT * FROM TbHeaderSpt WHERE ThnPjk = @th AND MasaPjk = @ms AND RevNo = @rev AND FgDelete = 0 AND JnsSpt = @jns"

            cmd.Parameters.AddWithValue("@th", th)
            cmd.Parameters.AddWithValue("@ms", ms)
            cmd.Parameters.AddWithValue("@rev", rev)
            cmd.Parameters.AddWithValue("@jns", jns)

            da.SelectCommand = cmd
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                With dt.Rows(0)
                    t.Id = .Item("idSpt")
                    t.ThnPjk = .Item("ThnPjk")
                    t.MasaPjk = .Item("MasaPjk")
                    t.RevNo = .Item("RevNo")
                    t.JnsSpt = .Item("JnsSpt")
                    t.PunyaPembetulan = IsSptExists(.Item("JnsSpt"), .Item("ThnPjk"), .Item("MasaPjk"), .Item("RevNo") + 1)
                End With
            End If

            Return t
        Finally
            dt.Dispose()
            da.Dispose()
            cmd.Dispose()
        End Try
    End Function

    Public Function GetListOfHeaderSpt() As DataTable
        Dim cmd = New OleDb.OleDbCommand()
        Dim da = New OleDb.OleDbDataAdapter()
        Dim dt = New DataTable()
        Try
            cmd.Connection = Koneksi
            ' IdFormulir is the constant text '1' on every row, added as an extra column. Rows are
            ' sorted by year and then revision, so period plays no part in the order.
            cmd.CommandText = "SELECT idSpt, ThnPjk, MasaPjk, RevNo, JnsSpt, FgCsv, '1' AS IdFormulir FROM TbHeaderSpt WHERE FgDelete = 0 ORDER BY ThnPjk, RevNo"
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
    ''' This is a soft delete: the row stays, but FgDelete = 1 hides it from every query in this
    ''' class. The method returns the number of rows flagged.
    ''' </summary>
    Public Function HapusHeader(ByVal id As String) As Integer
        Dim cmd = New OleDb.OleDbCommand()

        Try
            cmd.Connection = Koneksi
            cmd.CommandText = "UPDATE TbHeaderSpt SET FgDelete = 1 WHERE IdSpt = @id"

            cmd.Parameters.AddWithValue("@id", id)

            Return cmd.ExecuteNonQuery
        Finally
            cmd.Dispose()
        End Try
    End Function
End Class
