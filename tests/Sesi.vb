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
    ''' Clicks the button while a timer closes every modal window the click opens, and gives back
    ''' their captions.
    ''' </summary>
    Public Function Klik(ByVal btn As Button) As String()
        Dim pesan As New List(Of String)
        Dim dialog = btn.FindForm()
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each m As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If m IsNot dialog AndAlso m.Modal Then
                                           pesan.Add(m.Text)
                                           m.Close()
                                       End If
                                   Next
                               End Sub
            t.Start()
            btn.PerformClick()
        End Using
        Return pesan.ToArray()
    End Function

    ''' <summary>
    ''' Draws the document's pages as a print controller would (there is no printer here) and
    ''' counts them.
    ''' </summary>
    Public Function JumlahHalaman(ByVal doc As Printing.PrintDocument) As Integer
        Dim onPrintPage = GetType(Printing.PrintDocument).GetMethod("OnPrintPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim halaman = 0
        Using bmp As New Bitmap(850, 1300), g = Graphics.FromImage(bmp)
            Dim e As Printing.PrintPageEventArgs
            Do
                e = New Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 850, 1300), New Rectangle(0, 0, 850, 1300), doc.DefaultPageSettings)
                onPrintPage.Invoke(doc, {e})
                halaman += 1
            Loop While e.HasMorePages AndAlso halaman < 5
        End Using
        Return halaman
    End Function
End Module
