Imports PPh42.eSPT

''' <summary>
''' Main's Lapor SPT menu on a new SPT of January 2021: Rekam SSP, Menu Cetakan SPT and Lapor Data
''' SPT ke KPP, driven through their own buttons.
''' </summary>
Public Class LaporJobTests

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("id-ID")
    End Sub

    ''' <summary>
    ''' Clicks the button while a timer works every modal form the click opens: InputSsp is filled
    ''' and saved by isi, the folder dialog gets folder, and each message box is answered Yes (or
    ''' OK) with its caption kept. Waits for pesanMin captions (the report file is written on a
    ''' worker thread).
    ''' </summary>
    Private Shared Function Klik(btn As Button, Optional isi As Action(Of InputSsp) = Nothing,
                                 Optional folder As String = Nothing, Optional pesanMin As Integer = 0) As List(Of String)
        Dim pesan As New List(Of String)
        Dim dikerjakan As New HashSet(Of Form)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each m As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Not m.Modal OrElse Not m.Visible OrElse Not dikerjakan.Add(m) Then Continue For
                                       If TypeOf m Is InputSsp Then
                                           m.BeginInvoke(New MethodInvoker(Sub()
                                                                               isi(DirectCast(m, InputSsp))
                                                                               If m.DialogResult = DialogResult.None Then m.DialogResult = DialogResult.Cancel
                                                                           End Sub))
                                       ElseIf m.Text = "Browse For Folder" Then
                                           ' Mono's folder dialog form keeps its FolderBrowserDialog in "owner".
                                           Dim fbd = CType(m.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m), FolderBrowserDialog)
                                           fbd.SelectedPath = folder
                                           m.DialogResult = DialogResult.OK
                                       Else
                                           pesan.Add(m.Text)
                                           m.DialogResult = DialogResult.Yes
                                       End If
                                   Next
                               End Sub
            t.Start()
            btn.PerformClick()
            Dim batas = Now.AddSeconds(30)
            Do While pesan.Count < pesanMin AndAlso Now < batas
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
        End Using
        Return pesan
    End Function

    Private Shared Sub UbahInduk(ByVal ubah As Action(Of DataTemplate.PPh42.IndukSpt))
        Using da As New DataAccess.PPh42.IndukSpt(Utility.ACCESS_FILE_PATH)
            da.Open()
            Dim ind = da.GetInduk(Utility.SESSION_SPT.Id)
            ubah(ind)
            da.EditInduk(ind)
            da.Close()
        End Using
    End Sub

    Private Shared Function DaftarSsp() As DataTable
        Using da As New DataAccess.SuratSetoranPajak(Utility.ACCESS_FILE_PATH)
            da.Open()
            Dim t = da.GetListOfSsp(Utility.SESSION_SPT.Id)
            da.Close()
            Return t
        End Using
    End Function

    <Fact>
    Public Sub RekamSspAddsEditsAndDeletesASlip()
        Sesi.BukaSptBaru()
        Using f As New ListSsp
            f.Show()
            Assert.Equal({"Info"}, Klik(f.Button1, Sub(m)
                                                       m.ComboBox1.SelectedIndex = 1
                                                       m.TextBox2.Text = "0123456789abcdef"
                                                       m.TextBox3.Text = "1500000"
                                                       m.TextBox4.Text = "15022021"
                                                       m.Button4.PerformClick()
                                                   End Sub))
            Assert.Equal(1, f.DataGridView1.Rows.Count)
            Dim r = DaftarSsp().Rows(0)
            Assert.Equal({"15/02/2021", "411128", "300", "1500000", "0123456789ABCDEF"},
                         {r("TglSsp"), r("Kap"), r("Kjs"), CStr(r("Jumlah")), r("Ntpn")})

            Assert.Equal({"Info"}, Klik(f.Button2, Sub(m)
                                                       m.TextBox3.Text = "2000000"
                                                       m.Button4.PerformClick()
                                                   End Sub))
            r = DaftarSsp().Rows(0)
            Assert.Equal({"15/02/2021", "300", "2000000"}, {r("TglSsp"), r("Kjs"), CStr(r("Jumlah"))})

            Assert.Equal({"Konfirmasi", "Info"}, Klik(f.Button3))
            Assert.Equal(0, f.DataGridView1.Rows.Count)
            Assert.Equal(0, DaftarSsp().Rows.Count)
        End Using
    End Sub

End Class
