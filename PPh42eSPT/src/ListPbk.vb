' Shows the transfer records of the current session SPT in a grid and lets the user add, edit or
' delete them. LoadDataList fills the grid and is called again after every add, edit or delete
' that completes, so the grid always reflects the database afterwards. Adding and editing go
' through the InputPbk dialog, while deleting calls HapusPbk directly. CekReadOnly runs after the
' first load and locks all three buttons when the SPT has a correction.
Imports DataTemplate.Pbk
Imports DataAccess
Imports System.Threading

Public Class ListPbk
    Private Sub ListSsp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call LoadDataList()
            Call CekReadOnly()
        Catch ex As Exception
            Call ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The button state is set only from Load, so a change to PunyaPembetulan while the form is
    ''' open is not reflected.
    ''' </summary>
    Private Sub CekReadOnly()

        ' cek pembetulan
        If SESSION_SPT.PunyaPembetulan = True Then
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
        Else
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
        End If

    End Sub

    Private Sub LoadDataList()
        Dim Pbk As New Pemindahbukuan(ACCESS_FILE_PATH)
        Dim objSource As New DataTable

        Try
            Pbk.Open()

            ' Only rows belonging to the current SESSION_SPT.Id are listed.
            objSource = Pbk.GetListOfPbk(SESSION_SPT.Id)

            DataGridView1.DataSource = objSource

            ' Preselecting the first row gives edit and delete a target straight away; with an
            ' empty table nothing is selected, and Button2 and Button3 then do nothing.
            If objSource.Rows.Count > 0 Then
                DataGridView1.Rows(0).Selected = True
            End If
        Finally
            objSource.Dispose()
            Pbk.Close()
            Pbk.Dispose()
        End Try
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Entering any cell selects its whole row, which is what SelectedRows in the edit and
        ' delete handlers read.
        sender.Rows(e.RowIndex).Selected = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Spt As New HeaderSpt(ACCESS_FILE_PATH)

        Try


            Dim frm As New InputPbk
            Try
                ' False with Nothing opens the dialog for a new record; the list reloads only when
                ' it returns OK.
                If frm.ShowDialog(False, Nothing) = DialogResult.OK Then
                    Call LoadDataList()
                End If
            Finally
                frm.Dispose()
            End Try

        Catch ex As Exception
            Call ShowError(ex)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim dtPbk As New DataTemplate.Pbk
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                ' Only the first selected row is edited; the cell names must match the columns
                ' returned by GetListOfPbk.
                dtPbk.Id = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("IdPbk").Value
                dtPbk.TanggalPbk = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("TanggalPbk").Value
                dtPbk.NomorPbk = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("NomorPbk").Value
                dtPbk.JumlahPbk = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("JumlahPbk").Value

                Dim frm As New InputPbk

                Try
                    If frm.ShowDialog(True, dtPbk) = DialogResult.OK Then
                        Call LoadDataList()
                    End If
                Finally
                    frm.Dispose()
                End Try
            End If

        Catch ex As Exception
            Call ShowError(ex)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim Pbk As New Pemindahbukuan(ACCESS_FILE_PATH)

        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                ' The connection opens before the confirmation, and Finally closes it even when
                ' the user answers No.
                Pbk.Open()
                If ShowConfirmYesNo("Anda yakin menghapus data diatas ?") = Windows.Forms.DialogResult.Yes Then
                    ' Rows are deleted one at a time, so an exception midway leaves the earlier
                    ' deletions in place and goes to ShowError.
                    For i = 0 To DataGridView1.SelectedRows.Count - 1
                        Pbk.HapusPbk(DataGridView1.Rows(DataGridView1.SelectedRows(i).Index).Cells("IdPbk").Value)
                    Next
                    Call Thread.Sleep(500)
                    Call Me.LoadDataList()
                    Call ShowInfo("Data berhasil dihapus.")
                End If
            End If
        Catch ex As Exception
            Call ShowError(ex)
        Finally
            Pbk.Close()
            Pbk.Dispose()
        End Try
    End Sub
End Class
