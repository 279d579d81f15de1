' Shows the SSP records of the current session's SPT in a grid and lets the user add, edit or
' delete them. Every successful change refreshes the grid through LoadDataList, which reads the
' rows for SESSION_SPT.Id from the Access file, binds them and selects the first row. Adding and
' editing both use the InputSsp dialog, and editing passes it the selected row's values. When
' SESSION_SPT.PunyaPembetulan is true, the three buttons are disabled and the list is view-only.
#Region "Imports"
Imports DataTemplate
Imports DataAccess
#End Region

Public Class ListSsp

#Region "Form Event"
    ''' <summary>
    ''' If loading the list or setting the buttons throws, ShowError reports it and the form still
    ''' opens.
    ''' </summary>
    Private Sub ListSsp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadDataList()
            CekReadOnly()
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub CekReadOnly()
        If SESSION_SPT.PunyaPembetulan Then
            Me.Button1.Enabled = False
            Me.Button2.Enabled = False
            Me.Button3.Enabled = False
        Else
            Me.Button1.Enabled = True
            Me.Button2.Enabled = True
            Me.Button3.Enabled = True
        End If
    End Sub

    Private Sub LoadDataList()
        Dim dataAccess As SuratSetoranPajak = New SuratSetoranPajak(ACCESS_FILE_PATH)
        Dim listOfSsp As New DataTable
        Try
            dataAccess.Open()
            listOfSsp = dataAccess.GetListOfSsp(SESSION_SPT.Id)
            Me.DataGridView1.DataSource = listOfSsp
            ' Selecting row 0 lets edit and delete act on the first record without a click. The
            ' check skips this for an empty result, where Rows(0) would throw.
            If listOfSsp.Rows.Count > 0 Then Me.DataGridView1.Rows(0).Selected = True
        Finally
            listOfSsp.Dispose()
            dataAccess.Close()
            dataAccess.Dispose()
        End Try
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Entering any cell selects its whole row, so the SelectedRows read by the edit and delete
        ' handlers follows the current cell.
        sender.Rows(e.RowIndex).Selected = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dataAccess As DataAccess.HeaderSpt = New DataAccess.HeaderSpt(ACCESS_FILE_PATH)

        Try
            Using ssp As New InputSsp()
                ' False with Nothing opens the dialog for a new record. The grid reloads only when
                ' the dialog returns OK.
                If ssp.ShowDialog(False, Nothing) = Windows.Forms.DialogResult.OK Then
                    LoadDataList()
                End If
            End Using
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim dtSsp As SSP = New SSP
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                ' Only the first selected row is used. Its values are read by column name, so the
                ' grid's columns must include these names.
                dtSsp.Id = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("idssp").Value
                dtSsp.Kap = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("kap").Value
                dtSsp.Kjs = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("kjs").Value
                dtSsp.Jumlah = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("jumlah").Value
                dtSsp.Ntpn = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("ntpn").Value
                dtSsp.TglSsp = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("tglssp").Value

                Using ssp As New InputSsp
                    ' True with the filled SSP opens the dialog to edit that record.
                    If ssp.ShowDialog(True, dtSsp) = Windows.Forms.DialogResult.OK Then
                        LoadDataList()
                    End If
                End Using
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim dataAccess As SuratSetoranPajak = New SuratSetoranPajak(ACCESS_FILE_PATH)
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                dataAccess.Open()
                If ShowConfirmYesNo("Anda yakin menghapus data diatas ?") = Windows.Forms.DialogResult.Yes Then
                    ' Each selected row is deleted by its idssp, one call per row, over the
                    ' connection opened above.
                    For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                        dataAccess.HapusSsp(DataGridView1.Rows(DataGridView1.SelectedRows(i).Index).Cells("idssp").Value)
                    Next
                    Threading.Thread.Sleep(500)
                    LoadDataList()
                    ShowInfo("Data berhasil dihapus.")
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            ' This runs on every path, including a cancelled prompt or an empty selection.
            dataAccess.Close()
            dataAccess.Dispose()
        End Try
    End Sub
#End Region

End Class
