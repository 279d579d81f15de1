' Lists stored SPT headers in a grid, then loads the chosen one into SESSION_SPT and closes the
' dialog with OK when the button is clicked. Each handler opens its own HeaderSpt and closes and
' disposes it in Finally.
Imports DataAccess
Public Class BukaSpt
    Private Sub BukaSpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim headerSptAccess As New HeaderSpt(ACCESS_FILE_PATH)
        Dim dt As New DataTable
        With headerSptAccess
            Try
                .Open()
                dt = .GetListOfHeaderSpt()
                ' Two display columns are added after loading: "no" is a 1-based row number, so
                ' the third row gets 3.
                dt.Columns.Add("no")
                dt.Columns.Add("jnsSptString")
                For i As Integer = 0 To dt.Rows.Count - 1
                    dt.Rows(i)("no") = i + 1
                    ' Only JenisSPT.PPh42 gets a readable label; any other jnsspt value shows "-".
                    Select Case dt.Rows(i)("jnsspt")
                        Case JenisSPT.PPh42
                            dt.Rows(i)("jnsSptString") = "PPh Ps. 4 Ayat (2)"
                        Case Else
                            dt.Rows(i)("jnsSptString") = "-"
                    End Select
                Next
                dt.Columns.Remove("IdFormulir")
                DataGridView1.DataSource = dt
                If dt.Rows.Count > 0 Then
                    DataGridView1.Rows(0).Selected = True
                End If
            Catch ex As Exception
                ShowError(ex)
            Finally
                dt.Dispose()
                .Close()
                .Dispose()
            End Try
        End With
    End Sub
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Entering any cell selects its whole row, so SelectedRows(0) in Button1_Click is the row
        ' the user last entered.
        sender.Rows(e.RowIndex).Selected = True
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim headerSptAccess As New HeaderSpt(ACCESS_FILE_PATH)
        Try
            headerSptAccess.Open()
            ' With an empty grid nothing is loaded and the form stays open.
            If DataGridView1.Rows.Count > 0 Then
                SESSION_SPT = headerSptAccess.GetHeaderSpt(CStr(DataGridView1.SelectedRows(0).Cells("idSpt").Value))
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            headerSptAccess.Close()
            headerSptAccess.Dispose()
        End Try
    End Sub
End Class
