' Lists the saved SPT headers in a grid and deletes the chosen one after a Yes/No confirmation.
' The row the user enters in the grid sets IdSptSelected, and the delete button acts on that id.
' For a PPh42 SPT, all bukti potong of that SPT are removed before its header is deleted. If the
' SPT is a revision, the bukti potong of the previous revision are made active again. After
' deletion the grid reloads and the main window is reset.
Imports DataAccess
Public Class HapusSpt

    Private IdSptSelected As String

    Private Sub HapusSpt_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            LoadDataSpt()

        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    Private Sub LoadDataSpt()
        Dim headerSptDAO As New DataAccess.HeaderSpt(ACCESS_FILE_PATH)
        Dim listOfHeaderSpt As New DataTable
        Try
            headerSptDAO.Open()

            listOfHeaderSpt = headerSptDAO.GetListOfHeaderSpt


            ' These are display-only columns added to the fetched table: a 1-based row number and
            ' a readable SPT type.
            listOfHeaderSpt.Columns.Add("no")
            listOfHeaderSpt.Columns.Add("jnsSptString")

            For i As Integer = 0 To listOfHeaderSpt.Rows.Count - 1
                listOfHeaderSpt.Rows(i)("no") = i + 1

                Dim tempJnsSpt As Object = listOfHeaderSpt.Rows(i)("jnsspt")
                ' Only PPh42 gets a label, and any other jnsspt shows an empty string. For
                ' example, the third row gets no = 3.
                If tempJnsSpt = JenisSPT.PPh42 Then
                    listOfHeaderSpt.Rows(i)("jnsSptString") = "PPh 4 Ayat (2)"
                Else
                    listOfHeaderSpt.Rows(i)("jnsSptString") = ""
                End If
            Next

            ' IdFormulir is dropped before binding, but idSpt stays because CellEnter reads it.
            listOfHeaderSpt.Columns.Remove("IdFormulir")

            DataGridView1.DataSource = listOfHeaderSpt


            Button1.Enabled = True
        Finally
            listOfHeaderSpt.Dispose()
            headerSptDAO.Close()
            headerSptDAO.Dispose()
        End Try
    End Sub


    Private Sub DataGridView1_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        '-- tandai selected row
        sender.Rows(e.RowIndex).Selected = True
        ' This keeps the id of the row last entered, and Button1_Click deletes that id.
        IdSptSelected = DataGridView1.Rows(e.RowIndex).Cells("idSpt").Value
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim daoHS As New DataAccess.HeaderSpt(ACCESS_FILE_PATH)

        Try
            daoHS.Open()

            ' The header is read first so that its type, year, period and revision number are
            ' still available for the steps below.
            Dim headerSpt As DataTemplate.HeaderSpt = daoHS.GetHeaderSpt(IdSptSelected)

            Dim dr As DialogResult = ShowConfirmYesNo("Anda yakin menghapus data diatas ?")
            If dr = Windows.Forms.DialogResult.Yes Then

                Select Case headerSpt.JnsSpt
                    Case JenisSPT.PPh42

                        Dim daobp As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
                        Try
                            daobp.Open()


                            daobp.HapusAllBp(IdSptSelected)

                            ' For example, deleting revision 2 looks up revision 1 with the same
                            ' type, tax year and period, then marks its A and B bukti potong
                            ' active. Revision 0 has no predecessor.
                            If headerSpt.RevNo > 0 Then
                                Dim headerSptSebelumnya As DataTemplate.HeaderSpt = daoHS.GetHeaderSpt(headerSpt.JnsSpt, headerSpt.ThnPjk, headerSpt.MasaPjk, headerSpt.RevNo - 1)
                                daobp.UpdateAllBpAActive(headerSptSebelumnya.Id)
                                daobp.UpdateAllBpBActive(headerSptSebelumnya.Id)
                            End If

                        Finally
                            daobp.Close()
                            daobp.Dispose()

                        End Try

                End Select

                ' The header goes after its bukti potong, and types other than PPh42 come straight
                ' here.
                daoHS.HapusHeader(IdSptSelected)

                System.Threading.Thread.Sleep(500)

                LoadDataSpt()
                ' The main view, SPT menus and session SPT are cleared, then the status bar shows
                ' only the taxpayer name and formatted NPWP.
                Main.BersihkanTampilanUtama()
                Main.DisableMenuSpt()

                SESSION_SPT = Nothing

                ShowInfo("Data SPT berhasil dihapus.")


                Main.ToolStripStatusLabel2.Text = PROFILE_WP.Nama
                Main.ToolStripStatusLabel3.Text = FormatNpwp(PROFILE_WP.Npwp)
            End If

        Catch ex As Exception
            Utility.ShowError(ex)

        Finally
            daoHS.Close()
            daoHS.Dispose()

        End Try
    End Sub

End Class
