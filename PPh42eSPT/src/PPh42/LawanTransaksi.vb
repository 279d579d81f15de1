' Lists lawan transaksi records from DataAccess.LawanTransaksi in DataGridView1 and lets the user
' add, edit and delete them. Button1 and Button2 open Panel1 for a new or a selected record by
' setting EditMode and NpwpEdit. Button5 reads those fields to choose between insert and update.
' Each save or delete opens its own data-access object, closes it in Finally, and then reloads the
' grid through RefreshDataGrid, which uses a separate instance.
Namespace PPh42
Public Class LawanTransaksi
    ''' <summary>
    ''' Button1 sets EditMode to False and Button2 sets it to True, and Button5 uses it to choose
    ''' update or insert. NpwpEdit holds the selected row's npwp cell and is read only while
    ''' EditMode is True.
    ''' </summary>
    Dim EditMode As Boolean = False
    Dim NpwpEdit As String

    Private Sub RefreshDataGrid()
        ' RefreshDataGrid uses its own data-access instance, so a caller that still holds one open
        ' gets a second, separate one. Both calls in Finally run even when the query throws.
        Dim MsAccess As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim DataTable As New DataTable()
        Try
            MsAccess.Open()
            DataTable = MsAccess.GetListLawanTransaksi()
            Me.DataGridView1.DataSource = DataTable
            Me.DataGridView1.Refresh()
        Finally
            DataTable.Dispose()
            MsAccess.Close()
            MsAccess.Dispose()
        End Try
    End Sub

    Private Sub ClearDetilInputan()
        TbNpwp.Text = ""
        TbNama.Text = ""
        TbAlamat.Text = ""
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            EditMode = False
            TbNpwp.Enabled = True
            ClearDetilInputan()
            Me.Panel1.Visible = True
            TbNpwp.Focus()
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If Me.DataGridView1.SelectedRows.Count > 0 Then
                EditMode = True
                ' The NPWP is the key that the update finds the row by, so it cannot be changed here.
                TbNpwp.Enabled = False
                ' The values come from the first entry of SelectedRows, so with several rows
                ' selected only that one is edited. NpwpEdit keeps the grid value as it stands,
                ' without passing it through RemoveFormatNpwp.
                NpwpEdit = Me.DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("npwp").Value
                Me.Panel1.Visible = True
                TbNpwp.Text = Me.DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("npwp").Value
                TbNama.Text = Me.DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("nama").Value
                TbAlamat.Text = Me.DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("alamat").Value
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim MsAccess As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim IDRef As String
        Dim LawanTransaksi As New DataTemplate.LawanTransaksi()
        Try
            If Me.DataGridView1.SelectedRows.Count > 0 Then
                MsAccess.Open()
                ' The connection is opened before the question is asked, and Finally closes it
                ' whether the user answers Yes or No.
                If ShowConfirmYesNo("Anda yakin menghapus data diatas ?") = Windows.Forms.DialogResult.Yes Then
                    For i As Integer = 0 To Me.DataGridView1.SelectedRows.Count - 1
                        ' Each selected row is deleted by its npwp cell, one call per row. If a
                        ' call throws, the loop stops, rows already deleted stay deleted, and the
                        ' grid is not reloaded.
                        IDRef = Me.DataGridView1.Rows(DataGridView1.SelectedRows(i).Index).Cells("npwp").Value
                        MsAccess.HapusLawanTransaksi(IDRef)
                    Next
                    System.Threading.Thread.Sleep(1000)
                    RefreshDataGrid()
                    ShowInfo("Data berhasil dihapus.")
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            MsAccess.Close()
            MsAccess.Dispose()
        End Try
    End Sub

    Private Sub LawanTransaksi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            RefreshDataGrid()
            ' Panel1 is hidden only after the grid loads. If the load throws, this line is skipped
            ' and the error is shown.
            Me.Panel1.Visible = False
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The panel is hidden without saving. EditMode and NpwpEdit keep their values until
        ' Button1 or Button2 sets them again.
        Me.Panel1.Visible = False
    End Sub

    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' This handler puts the current row into SelectedRows for the edit and delete buttons.
        sender.Rows(e.RowIndex).Selected = True
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim MsAccess As New DataAccess.LawanTransaksi(ACCESS_FILE_PATH)
        Dim LawanTransaksi As New DataTemplate.LawanTransaksi()
        Try
            MsAccess.Open()
            ' A new NPWP goes through RemoveFormatNpwp, so the mask's dots and dash do not reach the
            ' data layer, and an edit keeps the NPWP of the row it opened. Nama and Alamat are
            ' uppercased, then passed through AddQuoteOnSql.
            LawanTransaksi.Npwp = If(EditMode, NpwpEdit, RemoveFormatNpwp(TbNpwp.Text))
            LawanTransaksi.Nama = AddQuoteOnSql(TbNama.Text.ToUpper)
            LawanTransaksi.Alamat = AddQuoteOnSql(TbAlamat.Text.ToUpper)
            If EditMode Then
                ' A zero return from the update or the insert becomes an exception, so the Catch
                ' shows the error and the panel stays open with the input intact.
                If MsAccess.UpdateLawanTransaksi(LawanTransaksi) = 0 Then
                    Throw New Exception("Gagal Simpan Lawan Transaksi !")
                End If
            Else
                ' For a new record, an NPWP that already exists stops the save with a message and
                ' leaves the panel open. Exit Sub still runs Finally, so the connection is closed.
                If MsAccess.IsLawanTransaksiExist(LawanTransaksi.Npwp) Then
                    ShowInfo("Lawan Transaksi Telah Terdaftar")
                    Exit Sub
                End If
                If MsAccess.InsertLawanTransaksi(LawanTransaksi) = 0 Then
                    Throw New Exception("Gagal Simpan Lawan Transaksi !")
                End If
            End If
            System.Threading.Thread.Sleep(1000)
            RefreshDataGrid()
            Me.Panel1.Visible = False
            ShowInfo("Data Berhasil Disimpan !")
        Catch ex As Exception
            ShowError(ex)
        Finally
            MsAccess.Close()
            MsAccess.Dispose()
        End Try
    End Sub

    Private Sub TbNpwp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbNpwp.KeyPress
        ' Enter is turned into a Tab keystroke so focus moves to the next control, and Handled
        ' stops the Enter from reaching the text box. The other two text boxes repeat this.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TbNama_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbNama.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub TbAlamat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbAlamat.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
End Class
End Namespace
