Imports PPh42.eSPT

''' <summary>
''' What the program does before a job starts: a fresh empty database logged into (patched to
''' 1.0.1, rates loaded), a profile, and a new SPT of 2021 made through BuatSpt.
''' </summary>
Public Module Sesi
    Public Sub BukaSptBaru(Optional ByVal masa As Integer = 1)
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("id-ID")
        Utility.ACCESS_FILE_PATH = TestDb.NewDatabase()
        Using usr As New DataAccess.Users(Utility.ACCESS_FILE_PATH), prf As New DataAccess.ProfileWajibPajak(Utility.ACCESS_FILE_PATH)
            usr.Open()
            usr.PatchDbV101()
            Utility.PROFILE_WP = New DataTemplate.ProfileWajibPajak With {.Npwp = "012345674000000", .Nama = "PT CONTOH", .NpwpSpt = "012345674000000", .NamaSpt = "BUDI", .NpwpBp = "012345674000000", .NamaBp = "PT PEMOTONG"}
            prf.Open()
            prf.InsertProfile(Utility.PROFILE_WP)
            usr.Close()
            prf.Close()
        End Using
        Global.PPh42.eSPT.My.MyProject.Forms.Main.LoadTarifPPh42()
        Using f As New BuatSpt
            f.Show()
            f.TextBox1.Text = "2021"
            f.ComboBox1.SelectedIndex = masa - 1
            Assert.Equal({"Info"}, Klik(f.Button1))
        End Using
    End Sub

    ''' <summary>
    ''' Clicks the button while a timer works every modal window the click opens, as a user would:
    ''' PilihanBp or PilihanBpSS gets the option named pilihan, another form of the program gets isi
    ''' (one still open after it is cancelled), the folder or file dialog gets berkas, and each
    ''' message box is answered Yes (or OK) with its caption kept. Waits for pesanMin captions and
    ''' for selesai, since some jobs end on a worker thread.
    ''' </summary>
    Public Function Klik(ByVal btn As Button, Optional ByVal isi As Action(Of Form) = Nothing, Optional ByVal pilihan As String = Nothing,
                         Optional ByVal berkas As String = Nothing, Optional ByVal pesanMin As Integer = 0, Optional ByVal selesai As Func(Of Boolean) = Nothing) As String()
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim pesan As New List(Of String)
        Dim dikerjakan As New HashSet(Of Form) From {btn.FindForm()}
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each m As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Not m.Modal OrElse Not m.Visible OrElse Not dikerjakan.Add(m) Then Continue For
                                       ' Mono's folder and file dialog forms keep their dialog in "owner".
                                       Dim owner = m.GetType().GetField("owner", flags)?.GetValue(m)
                                       If TypeOf owner Is FolderBrowserDialog Then
                                           DirectCast(owner, FolderBrowserDialog).SelectedPath = berkas
                                           m.DialogResult = DialogResult.OK
                                       ElseIf TypeOf owner Is OpenFileDialog Then
                                           GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(owner).Text = berkas
                                           DirectCast(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(owner), Button).PerformClick()
                                       ElseIf m.GetType().Assembly Is GetType(Utility).Assembly AndAlso (isi IsNot Nothing OrElse pilihan IsNot Nothing) Then
                                           Dim f = m
                                           f.BeginInvoke(New MethodInvoker(Sub()
                                                                               Try
                                                                                   If pilihan IsNot Nothing AndAlso f.GetType().Name.StartsWith("PilihanBp") Then
                                                                                       DirectCast(f.Controls.Find(pilihan, True).Single(), RadioButton).Checked = True
                                                                                       DirectCast(f.Controls.Find("Button1", True).Single(), Button).PerformClick()
                                                                                   Else
                                                                                       isi(f)
                                                                                   End If
                                                                               Finally
                                                                                   If f.DialogResult = DialogResult.None Then f.DialogResult = DialogResult.Cancel
                                                                               End Try
                                                                           End Sub))
                                       Else
                                           pesan.Add(m.Text)
                                           m.DialogResult = DialogResult.Yes
                                       End If
                                   Next
                               End Sub
            t.Start()
            btn.PerformClick()
            Dim batas = Now.AddSeconds(60)
            Do While (pesan.Count < pesanMin OrElse (selesai IsNot Nothing AndAlso Not selesai())) AndAlso Now < batas
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
        End Using
        Return pesan.ToArray()
    End Function

    ''' <summary>
    ''' Presses and releases the left mouse button on the row's first shown cell, as a user picks a row.
    ''' </summary>
    Public Sub KlikBaris(ByVal baris As DataGridViewRow)
        Dim g = baris.DataGridView
        Dim r = g.GetCellDisplayRectangle(baris.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible).ColumnIndex, baris.Index, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each m In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {e})
        Next
    End Sub

    ''' <summary>
    ''' Changes the open SPT's induk as saved.
    ''' </summary>
    Public Sub UbahInduk(ByVal ubah As Action(Of DataTemplate.PPh42.IndukSpt))
        Using da As New DataAccess.PPh42.IndukSpt(Utility.ACCESS_FILE_PATH)
            da.Open()
            Dim ind = da.GetInduk(Utility.SESSION_SPT.Id)
            ubah(ind)
            da.EditInduk(ind)
            da.Close()
        End Using
    End Sub

    ''' <summary>
    ''' True when a pixel of the page in x1 to x2 - 1 and y1 to y2 - 1 is dark, as ink is.
    ''' </summary>
    Public Function Tinta(ByVal bmp As Bitmap, ByVal x1 As Integer, ByVal x2 As Integer, ByVal y1 As Integer, ByVal y2 As Integer) As Boolean
        Return Enumerable.Range(x1, x2 - x1).Any(Function(x) Enumerable.Range(y1, y2 - y1).Any(Function(y) bmp.GetPixel(x, y).R < 100))
    End Function

    ''' <summary>
    ''' Draws the document's pages as a print controller would (there is no printer here) and
    ''' counts them; halamanPertama and halamanTerakhir, if given, get the first and the last page,
    ''' each drawn on white.
    ''' </summary>
    Public Function JumlahHalaman(ByVal doc As Printing.PrintDocument, Optional ByVal halamanPertama As Action(Of Bitmap) = Nothing,
                                  Optional ByVal halamanTerakhir As Action(Of Bitmap) = Nothing) As Integer
        Dim onPrintPage = GetType(Printing.PrintDocument).GetMethod("OnPrintPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim halaman = 0
        Using bmp As New Bitmap(850, 1300), g = Graphics.FromImage(bmp)
            Dim e As Printing.PrintPageEventArgs
            Do
                ' Each page gets a clean sheet, as a printer's own Graphics is new for every page.
                g.ResetTransform()
                g.Clear(Color.White)
                e = New Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 850, 1300), New Rectangle(0, 0, 850, 1300), doc.DefaultPageSettings)
                onPrintPage.Invoke(doc, {e})
                halaman += 1
                If halaman = 1 AndAlso halamanPertama IsNot Nothing Then halamanPertama(bmp)
            Loop While e.HasMorePages AndAlso halaman < 5
            If halamanTerakhir IsNot Nothing Then halamanTerakhir(bmp)
        End Using
        Return halaman
    End Function
End Module
