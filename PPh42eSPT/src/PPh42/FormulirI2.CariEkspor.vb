' Searches the current SPT's BuktiPotong records and exports the grid's rows to CSV on a
' background thread. Button4 picks a query from the income type chosen in ComboBox1, binds the
' result to DataGridView1 and formats its NPWP values in place. Button6 asks for a folder, then
' ExportBp resets the progress state, enables Timer1 and passes the folder and a copy of the bound
' table to GenerateCsvEkspor on a new thread.
Imports DataAccess.PPh42
Imports System.Threading

Namespace PPh42
Partial Public Class FormulirI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the export thread most recently started by ExportBp.
    ''' </summary>
    Dim ThreadCsv As Thread
    ''' <summary>
    ''' Reset to zero together with ProgressBar1.Value at the start of each export.
    ''' </summary>
    Dim CurrPbValue As Integer

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim dao As New BuktiPotong(ACCESS_FILE_PATH)
        Dim Dt As New DataTable
        Try
            dao.Open()
            ' Index 0 means no specific income type, so every attachment-2 row is listed instead;
            ' text that matches no Case leaves Dt as the empty new table.
            If ComboBox1.SelectedIndex > 0 Then
                Select Case ComboBox1.SelectedItem.ToString
                    Case "Hadiah Undian"
                        ' Each income type maps to a fixed numeric code, e.g. "Hadiah Undian"
                        ' gives 4; only the bond item uses GetListOfBpLamp2B, which takes no code.
                        Dt = dao.GetListOfBpLamp2A(SESSION_SPT.Id, 4, ComboBox2.SelectedItem.ToString, TextBox1.Text.Trim)
                    Case "Bunga Deposito / Tabungan, Diskonto SBI, Jasa Giro"
                        Dt = dao.GetListOfBpLamp2A(SESSION_SPT.Id, 5, ComboBox2.SelectedItem.ToString, TextBox1.Text.Trim)
                    Case "Penghasilan Dari Transaksi Penjualan Saham Yang Diperdagangkan Di Bursa Efek"
                        Dt = dao.GetListOfBpLamp2A(SESSION_SPT.Id, 6, ComboBox2.SelectedItem.ToString, TextBox1.Text.Trim)
                    Case "Penghasilan Dari Persewaan Tanah dan/atau Bangunan"
                        Dt = dao.GetListOfBpLamp2A(SESSION_SPT.Id, 7, ComboBox2.SelectedItem.ToString, TextBox1.Text.Trim)
                    Case "Penghasilan Dari Usaha Jasa Konstruksi"
                        Dt = dao.GetListOfBpLamp2A(SESSION_SPT.Id, 8, ComboBox2.SelectedItem.ToString, TextBox1.Text.Trim)
                    Case "Bunga dan/atau Diskonto Obligasi dan Surat Berharga Negara"
                        Dt = dao.GetListOfBpLamp2B(SESSION_SPT.Id, ComboBox2.SelectedItem.ToString, TextBox1.Text.Trim)
                    Case "Bunga Simpanan Koperasi Yang Dibayarkan Oleh Koperasi Kepada Anggota Koperasi Orang Pribadi"
                        Dt = dao.GetListOfBpLamp2A(SESSION_SPT.Id, 10, ComboBox2.SelectedItem.ToString, TextBox1.Text.Trim)
                    Case "Deviden Yang Diterima atau Diperoleh Wajib Pajak Orang Pribadi Dalam Negeri"
                        Dt = dao.GetListOfBpLamp2A(SESSION_SPT.Id, 11, ComboBox2.SelectedItem.ToString, TextBox1.Text.Trim)
                    Case "Penghasilan Dari Usaha yang Diterima / Diperoleh Wajib Pajak yang Memiliki Peredaran Bruto Tertentu"
                        Dt = dao.GetListOfBpLamp2A(SESSION_SPT.Id, 16, ComboBox2.SelectedItem.ToString, TextBox1.Text.Trim)
                    Case "Penghasilan Dari Persewaan dan Penghasilan Lain Sehubungan dengan Penggunaan Harta selain Sewa Tanah dan/atau Bangunan"
                        Dt = dao.GetListOfBpLamp2A(SESSION_SPT.Id, 19, ComboBox2.SelectedItem.ToString, TextBox1.Text.Trim)
                End Select
            Else
                ' With blank search text, empty field and value are passed, so ComboBox2's
                ' selection is ignored.
                If TextBox1.Text.Trim = "" Then
                    Dt = dao.GetListOfBpLamp2(SESSION_SPT.Id, "", "")
                Else
                    Dt = dao.GetListOfBpLamp2(SESSION_SPT.Id, ComboBox2.SelectedItem.ToString, TextBox1.Text.Trim)
                End If
            End If
            ' The rows are bound before their NPWP values are rewritten, so Refresh is called to
            ' show the formatted values.
            DataGridView1.DataSource = Dt
            For Each dr As DataRow In Dt.Rows
                dr("NPWP") = FormatNpwp(CStr(dr("NPWP")))
            Next
            DataGridView1.Refresh()
        Finally
            Dt.Dispose()
            dao.Close()
            dao.Dispose()
        End Try
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Try
            ' Only errors raised on this thread, such as in the dialog or thread start, reach this
            ' handler; exceptions inside GenerateCsvEkspor run on the worker thread.
            ExportBp()
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    Private Sub ExportBp()
        Dim Fbdg As New FolderBrowserDialog
        With Fbdg
            .RootFolder = Environment.SpecialFolder.Desktop
            .SelectedPath = "C:\"
            .Description = "Pilih direktori penyimpanan"
        End With
        If Fbdg.ShowDialog() = DialogResult.OK Then
            LblStatus.Visible = True
            ProgressBar1.Visible = True
            Button6.Enabled = False
            Timer1.Enabled = True
            ProgressBar1.Maximum = DataGridView1.RowCount
            ProgressBar1.Value = 0
            CurrPbValue = 0
            Dim obj As New ObjParam
            obj.CsvFolderPath = Fbdg.SelectedPath
            ' "C:\" already ends with a separator; other picked folders such as "D:\Data" become
            ' "D:\Data\" so file names can be appended directly.
            If Not Fbdg.SelectedPath.ToUpper = "C:\" Then
                obj.CsvFolderPath &= "\"
            End If
            ' Copy gives the worker its own DataTable, separate from the one bound to the grid.
            obj.DtView = CType(DataGridView1.DataSource, DataTable).Copy
            ThreadCsv = New Thread(New ParameterizedThreadStart(AddressOf GenerateCsvEkspor))
            ThreadCsv.Name = "GenerateCsvEkspor"
            ' obj arrives in GenerateCsvEkspor as its single Object argument.
            ThreadCsv.Start(obj)
        End If
    End Sub

End Class
End Namespace
