' Shows the withholding slips attached to lampiran form code 2 of the current SPT session in a
' grid and lets the user add, edit or delete them. On load it fills the filter combo from a
' reference table, loads the lampiran record, binds the slip list and enables or disables the edit
' buttons. The add, edit and delete handlers share one pattern: change the data, run
' ResyncIndukLampiran on a temporary FormulirI1 instance, then reload the grid. Adding must create
' the lampiran record first and reload TplLampiran before the picker dialog receives it.
Namespace PPh42
Partial Public Class FormulirI2
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents IdBp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLampiran As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdFormulir As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NamaFormulir As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Npwp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KodeId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomorIdentitas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nama As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nomor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tanggal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JumlahBruto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JumlahPPh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OpsiSetorSendiri As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LblStatus As System.Windows.Forms.Label

#Region "Variables"
    ''' <summary>
    ''' Holds the lampiran record read by LoadLampiranSpt and is handed to the picker and editor
    ''' dialogs, so it must be reloaded whenever the record may have been created.
    ''' </summary>
    Private Property TplLampiran As DataTemplate.PPh42.LampiranSpt
    ''' <summary>
    ''' The form code 2 is used both to look up the lampiran record and to create it, so both calls
    ''' refer to the same record.
    ''' </summary>
    Private Property KodeFormulir As Integer = 2
#End Region

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Selecting the whole row on cell entry puts the current row into SelectedRows, which the
        ' edit and delete handlers read; sender is late-bound here.
        sender.Rows(e.RowIndex).Selected = True
    End Sub

    Private Sub FormulirI2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The combo must be filled before SelectedIndex is set to 0 below; LoadRefBp always
            ' adds "Semua" first, so index 0 exists.
            LoadRefBp()
            LoadLampiranSpt()
            LoadBpLampiran2()
            CekReadOnly()
            ComboBox2.SelectedIndex = 0
            ComboBox1.SelectedIndex = 0
            LblStatus.Visible = False
            ProgressBar1.Visible = False
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Puts "Semua" at index 0 and then the second column of each reference row, so reference
    ''' entries start at index 1; calling it again would add the items a second time.
    ''' </summary>
    Private Sub LoadRefBp()
        Dim Ac As New DataAccess.Referensi(ACCESS_FILE_PATH)
        Dim Tb As New DataTable
        Try
            Ac.Open()
            Tb = Ac.GetListOfPPh42RefBpLamp2()
            ComboBox1.Items.Add("Semua")
            For Each Row As Object In Tb.Rows
                ComboBox1.Items.Add(Row.item(1))
            Next
        Finally
            ' Runs even when the query throws, so the connection is always closed.
            Ac.Close() : Ac.Dispose()
            Tb.Dispose()
        End Try
    End Sub

    Private Sub CekReadOnly()
        ' When the SPT has a correction, the add, edit and delete buttons are disabled; otherwise
        ' they are enabled again.
        If SESSION_SPT.PunyaPembetulan Then
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
        Else
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
        End If
    End Sub

    Private Sub LoadLampiranSpt()
        Dim Ac As New DataAccess.PPh42.LampiranSpt(ACCESS_FILE_PATH)
        Try
            Ac.Open()
            _TplLampiran = Ac.GetLampiranSpt(SESSION_SPT.Id, KodeFormulir)

        Finally
            Ac.Close() : Ac.Dispose()
        End Try
    End Sub

    Private Sub LoadBpLampiran2()
        Dim Ac As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Dim Tb As New DataTable
        Try
            Ac.Open()
            ' Both filter arguments are empty strings, so the grid lists the session's slips
            ' without narrowing.
            Tb = Ac.GetListOfBpLamp2(SESSION_SPT.Id, "", "")
            For Each Row As DataRow In Tb.Rows
                ' NPWP values are reformatted in the table itself before it is bound to the grid.
                Row.Item("NPWP") = FormatNpwp(Row.Item("NPWP"))
            Next
            DataGridView1.DataSource = Tb
            DataGridView1.Refresh()
        Finally
            Tb.Dispose()
            Ac.Close() : Ac.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Creates the lampiran record with only IdFormulir set, and only if none exists for this SPT
    ''' and form code, so repeated calls create no duplicate. It returns True or lets the exception
    ''' reach the caller.
    ''' </summary>
    Private Function SimpanDataLamp() As Boolean
        Dim Ac As New DataAccess.PPh42.LampiranSpt(ACCESS_FILE_PATH)
        Dim TplLamp As New DataTemplate.PPh42.LampiranSpt
        Try
            Ac.Open()

            If (Not Ac.IsLampiranExist(SESSION_SPT.Id, _KodeFormulir)) Then
                TplLamp.IdFormulir = _KodeFormulir
                Ac.CreateLampiranSpt(TplLamp, SESSION_SPT.Id)
            End If
            Return True

        Finally
            Ac.Close() : Ac.Dispose()
        End Try
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If (SimpanDataLamp()) Then
                ' Reloads TplLampiran so the picker gets the record that SimpanDataLamp may have
                ' just created.
                LoadLampiranSpt()
                With New PilihanBp
                    Try
                        .LampiranSpt = TplLampiran
                        ' The resync and the grid reload happen only when the picker returns OK;
                        ' cancelling leaves everything as it was.
                        If (.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                            Dim Frm As New FormulirI1
                            Frm.ResyncIndukLampiran() : Frm.Dispose()
                            LoadBpLampiran2()
                        End If
                    Finally
                        .Dispose()
                    End Try
                End With
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Frm is typed Object, so LampiranSpt and the two-argument ShowDialog are resolved at run
        ' time on whichever Bp form is created.
        Dim Frm As Object = New Object
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                Dim I As Object
                I = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("IdFormulir").Value
                ' The IdFormulir of the first selected row selects the editor: for example 9 opens
                ' Bp9, and a code outside the listed ten throws.
                Select Case I
                    Case 4
                        Frm = New Bp4
                    Case 5
                        Frm = New Bp5
                    Case 6
                        Frm = New Bp6
                    Case 7
                        Frm = New Bp7
                    Case 8
                        Frm = New Bp8
                    Case 9
                        Frm = New Bp9
                    Case 10
                        Frm = New Bp10
                    Case 11
                        Frm = New Bp11
                    Case 16
                        Frm = New Bp16
                    Case 19
                        Frm = New Bp19
                    Case Else
                        Throw New Exception("Pilihan Tidak Tersedia !")
                End Select
                Try
                    With Frm
                        .LampiranSpt = TplLampiran

                        ' Passes True and the IdBp of the selected row to the editor's ShowDialog;
                        ' only an OK result triggers the resync and reload.
                        If (.ShowDialog(True, DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("IdBp").Value) = Windows.Forms.DialogResult.OK) Then
                            Dim Frm3 As New FormulirI1
                            Frm3.ResyncIndukLampiran() : Frm3.Dispose()
                            LoadBpLampiran2()
                        End If
                    End With
                Finally
                    Frm.Dispose()
                End Try
            End If

        Catch ex As Exception
            ' The unsupported-form exception is matched by its message text and dropped without a
            ' message box; any other error is shown.
            If ex.Message <> "Pilihan Tidak Tersedia !" Then ShowError(ex)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The connection is opened before the confirmation prompt and closed in Finally, so
        ' answering No still closes it.
        Dim Ac As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                Dim I As Integer
                Ac.Open()
                If (ShowConfirmYesNo("Anda yakin menghapus data diatas ?") = Windows.Forms.DialogResult.Yes) Then
                    ' Deletes each selected row, not only the first.
                    For I = 0 To DataGridView1.SelectedRows.Count - 1
                        ' Slips with IdFormulir 9 go through HapusBpB, and every other code goes
                        ' through HapusBpA.
                        Select Case CInt(DataGridView1.Rows(DataGridView1.SelectedRows(I).Index).Cells("IdFormulir").Value)
                            Case 9
                                Ac.HapusBpB(DataGridView1.Rows(DataGridView1.SelectedRows(I).Index).Cells("IdBp").Value)
                            Case Else
                                Ac.HapusBpA(DataGridView1.Rows(DataGridView1.SelectedRows(I).Index).Cells("IdBp").Value)
                        End Select
                    Next
                    Threading.Thread.Sleep(500)
                    With New FormulirI1
                        ' One resync after all deletions brings the parent lampiran up to date
                        ' before the grid reload and the success message.
                        .ResyncIndukLampiran() : .Dispose()
                    End With
                    LoadBpLampiran2()
                    ShowInfo("Data berhasil dihapus.")
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        Finally
            Ac.Close() : Ac.Dispose()
        End Try
    End Sub

End Class
End Namespace
