' Main MDI window of a Windows Forms desktop application for monthly PPh Article 4(2) e-SPT tax
' returns, stored in an Access database. The constructor reads an optional "-d" debug flag. Load
' requires the id-ID culture, hides every menu, and seeds a Database folder from a template file.
' Connecting to a database runs a fixed sequence: pick the file, test a connection, log in, check
' the taxpayer profile, migrate the schema and load tax rates. Opening or creating an SPT then
' enables the form menus, and logout resets them. All shared state (file path, session, profile,
' rates, user name) lives in static fields of Utility, which every child form relies on.
Imports System.IO
Imports System.Globalization
Imports System.Configuration

Public Class Main

    Public Sub New()

        ' Panggilan ini diperlukan oleh desainer.
        InitializeComponent()

        ' Tambahkan kode konstruktor Anda di sini; tepat setelah pemanggilan InitializeComponent().

        ' Ambil nilai Command Line Arguments 
        Dim arguments() As String = Environment.GetCommandLineArgs()

        ' arguments(0) is the executable path, so arguments(1) is the first user argument. If "-d"
        ' has no following value, or the value cannot be converted, the exception is caught and
        ' ignored and DEBUG_MODE keeps its previous value.
        Try
            If arguments.Length > 1 Then

                ' Argument -d berfungsi untuk mengatur DEBUG_MODE pada class Utility
                If arguments(1) = "-d" Then
                    Utility.DEBUG_MODE = arguments(2)
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' Mewajibkan regional bahasa Indonesia
            If Not CultureInfo.CurrentCulture.ToString = "id-ID" Then
                Utility.ShowInfo("Mohon ganti regional setting menjadi Indonesia !" & vbCrLf & vbCrLf & _
                                 "Region anda saat ini : " & CultureInfo.CurrentCulture.ToString())
                Me.Close()
            End If

            ' The status bar shows the assembly version from its metadata, followed by the release
            ' text kept in Utility.
            ToolStripStatusLabel1.Text = "Versi : " & Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString & " " & Utility.RILIS_DATE

            ' Disable menu SPT
            Me.DisableMenuSpt()

            ' Menu utama
            Me.TampilkanMenu(False)

            ' Menu status strip 
            Me.BersihkanTampilanUtama()

            ' Siapkan data kosong 
            Me.SiapkanDataKosong()

            ' Ditampilkan bilamana berada pada mode debug
            If Utility.DEBUG_MODE Then Me.Text = "[DEBUG] " & Me.Text

            ' Menyerahkan backcolor utk masing-masing tab berdasarkan current form
            Dim ctrl As Control
            ' Only top-level controls are iterated. As an MDI container, this includes the MDI
            ' client area, which therefore takes the form's background colour. The menu and status
            ' strips are recoloured by this loop as well, so they are set back to WhiteSmoke
            ' afterwards.
            For Each ctrl In Controls
                ctrl.BackColor = Me.BackColor
            Next

            ' Simpan nilai backcolor utk semua tab's Control
            MenuStrip1.BackColor = Color.WhiteSmoke
            StatusStrip1.BackColor = Color.WhiteSmoke

        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Seeds the data folder only when the Database directory is missing, by copying the template
    ''' data.accdb from "Database Kosong" into it. If the folder already exists, nothing is copied
    ''' even when the file is absent. A missing template makes File.Copy throw, and Main_Load's
    ''' Catch reports it.
    ''' </summary>
    Private Sub SiapkanDataKosong()
        Dim DIR_DATA As String = My.Application.Info.DirectoryPath & "\Database"

        If Not Directory.Exists(DIR_DATA) Then
            Directory.CreateDirectory(DIR_DATA)

            Dim DEFAULT_DB_FILE As String = My.Application.Info.DirectoryPath & "\Database Kosong\data.accdb"
            ' DIR_DATA is reused here as the full destination file path rather than the folder.
            DIR_DATA = My.Application.Info.DirectoryPath & "\Database\data.accdb"

            File.Copy(DEFAULT_DB_FILE, DIR_DATA, True)
        End If

    End Sub

    ''' <summary>
    ''' Restores the placeholder captions that CheckProfile replaces with the taxpayer name and
    ''' formatted NPWP.
    ''' </summary>
    Public Sub BersihkanTampilanUtama()
        ToolStripStatusLabel2.Text = "Nama Wajib Pajak"
        ToolStripStatusLabel3.Text = "NPWP"
        ToolStripStatusLabel5.Text = ""
    End Sub

    Private Sub TampilkanMenu(ByVal vis As Boolean)
        SPTToolStripMenuItem.Visible = vis
        LaporSPTToolStripMenuItem.Visible = vis
        UtilityToolStripMenuItem.Visible = vis
    End Sub

    ''' <summary>
    ''' Turns off every SPT-specific entry; TampilkanMenuSpt re-enables them according to the open
    ''' SPT's type.
    ''' </summary>
    Public Sub DisableMenuSpt()
        FormulirI3ToolStripMenuItem.Enabled = False
        FormulirI2ToolStripMenuItem.Enabled = False
        DaftarMenyetorSendiriToolStripMenuItem.Enabled = False
        FormulirI1ToolStripMenuItem.Enabled = False
        RekamSuratSetoranPajakSSPToolStripMenuItem.Enabled = False
        RekamBuktiPemindahbukuanPBKToolStripMenuItem.Enabled = False
    End Sub

    ''' <summary>
    ''' The order matters: the file path must be set before the test connection, the login dialog
    ''' and the profile check, because each of them reads Utility.ACCESS_FILE_PATH. If the file
    ''' dialog is cancelled, the path keeps its previous value, and the existence check runs on that
    ''' value.
    ''' </summary>
    Private Sub KoneksiDatabaseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KoneksiDatabaseToolStripMenuItem.Click
        Try
            PilihFile()

            If System.IO.File.Exists(Utility.ACCESS_FILE_PATH) Then

                Dim usr As New DataAccess.Users(Utility.ACCESS_FILE_PATH)

                ' Opening and immediately closing a connection makes an unreadable or invalid
                ' database fail here, where the outer Catch reports it, before the login dialog
                ' appears.
                Try
                    usr.Open()
                Finally
                    usr.Close()
                    usr.Dispose()
                End Try

                ' Login is the default form instance. After a successful login, CekVersiDb and
                ' LoadTarifPPh42 run whether or not CheckProfile returned True; only the menu
                ' visibility depends on the profile.
                If Login.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If Me.CheckProfile() Then
                        Me.TampilkanMenu(True)
                    End If

                    Me.CekVersiDb()

                    Me.LoadTarifPPh42()
                End If

            End If

        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each DataAccess object owns its own connection. The Finally block closes and disposes it
    ''' even when the version read or the patch throws, and the exception still propagates to the
    ''' caller's Catch.
    ''' </summary>
    Private Sub CekVersiDb()
        Dim usr As New DataAccess.Users(Utility.ACCESS_FILE_PATH)

        Try
            usr.Open()

            ' Jika masih versi 1.0.0, lakukan migrasi ke v1.0.1
            If (usr.GetVersionDb = "1.0.0") Then usr.PatchDbV101()

        Finally
            usr.Close()
            usr.Dispose()
        End Try
    End Sub

    Public Sub LoadTarifPPh42()
        ' TARIF42 is replaced before reading, so an empty reference table leaves a freshly
        ' constructed Tarif rather than the rates from a previously connected database.
        Utility.TARIF42 = New Tarif

        Dim rf As New DataAccess.Referensi(Utility.ACCESS_FILE_PATH)
        Dim tbl As New DataTable

        Try

            rf.Open()
            tbl = rf.GetListOfRefTarifPPh42

            ' Only the first row is read. Each column value is converted implicitly to the
            ' matching Tarif property, so a DBNull or non-numeric value raises an exception to the
            ' caller after Finally closes the connection.
            If tbl.Rows.Count > 0 Then
                Utility.TARIF42.Undian = tbl.Rows(0).Item("Undian")
                Utility.TARIF42.BungaDeposito = tbl.Rows(0).Item("BungaDeposito")
                Utility.TARIF42.SahamPendiri = tbl.Rows(0).Item("SahamPendiri")
                Utility.TARIF42.SahamBukanPendiri = tbl.Rows(0).Item("SahamBukanPendiri")
                Utility.TARIF42.SewaTanah = tbl.Rows(0).Item("SewaTanah")
                Utility.TARIF42.JaskonPelaksanaKecil = tbl.Rows(0).Item("JaskonPelaksanaKecil")
                Utility.TARIF42.JaskonPelaksanaNonKualifikasi = tbl.Rows(0).Item("JaskonPelaksanaNonKualifikasi")
                Utility.TARIF42.JaskonPelaksanaLainnya = tbl.Rows(0).Item("JaskonPelaksanaLainnya")
                Utility.TARIF42.JaskonPerencana = tbl.Rows(0).Item("JaskonPerencana")
                Utility.TARIF42.JaskonPerencanaNonKualifikasi = tbl.Rows(0).Item("JaskonPerencanaNonKualifikasi")
                Utility.TARIF42.BungaDiskonto = tbl.Rows(0).Item("BungaDiskonto")
                Utility.TARIF42.Koperasi = tbl.Rows(0).Item("Koperasi")
                Utility.TARIF42.Derivatif = tbl.Rows(0).Item("Derivatif")
                Utility.TARIF42.Deviden = tbl.Rows(0).Item("Deviden")
                Utility.TARIF42.Pp23 = tbl.Rows(0).Item("PP23")
                Utility.TARIF42.SewakhususCovid = tbl.Rows(0).Item("SewakhususCovid")

            End If
        Finally
            rf.Close()
            rf.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The path in Utility changes only when the user confirms with OK. RestoreDirectory puts the
    ''' process's current directory back after browsing.
    ''' </summary>
    Private Sub PilihFile()
        Dim fd As New OpenFileDialog

        fd.InitialDirectory = My.Application.Info.DirectoryPath
        fd.Filter = "Access Database files (*.accdb)|*.accdb"


        fd.RestoreDirectory = True

        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Utility.ACCESS_FILE_PATH = fd.FileName
        End If
    End Sub

    Private Sub LogoutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LogoutToolStripMenuItem.Click
        DoLogout()
    End Sub

    ''' <summary>
    ''' Mirrors the startup state: placeholder labels, disabled SPT items and hidden menus. It also
    ''' clears the open SPT session and the logged-in user name.
    ''' </summary>
    Private Sub DoLogout()
        Me.BersihkanTampilanUtama()

        ' Disable menu SPT
        Me.DisableMenuSpt()

        ' Menu utama
        Me.TampilkanMenu(False)

        ' Bersihkan variabel yang tidak diperlukan setelah logout
        Utility.SESSION_SPT = Nothing
        Utility.NAMA_PENGGUNA = Nothing
    End Sub

    ''' <summary>
    ''' Returns True when a stored profile exists, after loading it into Utility.PROFILE_WP and the
    ''' status labels. Otherwise it shows the Profile dialog and returns whether the user confirmed
    ''' it with OK. The Finally block runs after either Return, so the connection is always closed.
    ''' </summary>
    Private Function CheckProfile() As Boolean
        Dim prf As New DataAccess.ProfileWajibPajak(Utility.ACCESS_FILE_PATH)

        Try
            prf.Open()

            If prf.IsProfileExist Then
                Utility.PROFILE_WP = New DataTemplate.ProfileWajibPajak
                Utility.PROFILE_WP = prf.GetProfile()

                ToolStripStatusLabel2.Text = Utility.PROFILE_WP.Nama
                ToolStripStatusLabel3.Text = Utility.FormatNpwp(Utility.PROFILE_WP.Npwp)

                Return True
            Else
                If Profile.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Return True
                Else
                    Return False
                End If
            End If

        Finally
            prf.Close()
            prf.Dispose()
        End Try
    End Function

    Private Sub KeluarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KeluarToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem5.Click
        ' BuatSpt is expected to leave Utility.SESSION_SPT set when it returns OK, because the
        ' RevNo check and TampilkanMenuSpt both read it.
        If BuatSpt.ShowDialog = Windows.Forms.DialogResult.OK Then
            If (Utility.SESSION_SPT.RevNo > 0) Then
            End If

            Me.TampilkanMenuSpt()
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem3.Click
        ' As with creating an SPT, BukaSpt must set Utility.SESSION_SPT before returning OK, since
        ' TampilkanMenuSpt depends on it.
        If BukaSpt.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.TampilkanMenuSpt()
        End If
    End Sub

    ' Menampilkan menu SPT pada saat SPT telah dibuka / dipilih 
    Public Sub TampilkanMenuSpt()
        ' All SPT items are disabled first, so switching between SPTs never leaves another type's
        ' entries enabled. The four form items are then re-enabled only for JenisSPT.PPh42, while
        ' SSP and PBK recording are enabled for every type. For example, MasaPjk 3 and RevNo 0
        ' append "| Masa Pajak : 3-", then the year, then " Pbtln ke-0".
        Try
            ToolStripStatusLabel5.Text = "Anda sedang membuka SPT "

            ' Disable menu SPT 
            Me.DisableMenuSpt()

            ' Enable menu SPT sesuai jenis SPT-nya 
            Select Case Utility.SESSION_SPT.JnsSpt
                Case Utility.JenisSPT.PPh42

                    Me.Text = "e-SPT Masa PPh Pasal 4 Ayat (2)"

                    FormulirI3ToolStripMenuItem.Enabled = True
                    FormulirI2ToolStripMenuItem.Enabled = True
                    DaftarMenyetorSendiriToolStripMenuItem.Enabled = True
                    FormulirI1ToolStripMenuItem.Enabled = True

            End Select

            RekamSuratSetoranPajakSSPToolStripMenuItem.Enabled = True
            RekamBuktiPemindahbukuanPBKToolStripMenuItem.Enabled = True

            ToolStripStatusLabel5.Text &= "| Masa Pajak : " & Utility.SESSION_SPT.MasaPjk & "-" & Utility.SESSION_SPT.ThnPjk & " Pbtln ke-" & Utility.SESSION_SPT.RevNo

        Catch ex As Exception
            ' Any failure here, such as a session that was never set, is reported and then forces
            ' a full logout, so no menus stay enabled for an unknown SPT.
            Utility.ShowError(ex)
            Utility.ShowWarning("Terjadi fatal error. Aplikasi akan otomatis logout !")

            DoLogout()
        End Try
    End Sub

    Private Sub RekamSuratSetoranPajakSSPToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RekamSuratSetoranPajakSSPToolStripMenuItem.Click
        ' Each click creates a new instance, so several copies of the same list window can be open
        ' as MDI children at once.
        Dim f As New ListSsp
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub RekamBuktiPemindahbukuanPBKToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RekamBuktiPemindahbukuanPBKToolStripMenuItem.Click
        Dim f As New ListPbk
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub BuatToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BuatToolStripMenuItem.Click
        ' LaporSpt, like Compact, Profile and GantiPassword below, is shown modally through its
        ' default form instance, so it keeps its state between openings.
        LaporSpt.ShowDialog()
    End Sub


    Private Sub CetakToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CetakToolStripMenuItem6.Click
        Dim frm As New ListCetak
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub HapusSPTToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HapusSPTToolStripMenuItem.Click
        Dim f As New HapusSpt

        f.MdiParent = Me

        f.Show()
    End Sub

    Private Sub CompactDatabaseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CompactDatabaseToolStripMenuItem.Click
        Compact.ShowDialog()
    End Sub

    Private Sub InformasiProfileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InformasiProfileToolStripMenuItem.Click
        Profile.ShowDialog()
    End Sub

    Private Sub TarifToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TarifToolStripMenuItem.Click
        Dim f As New PPh42.SettingTarif

        f.MdiParent = Me

        f.Show()
    End Sub

    Private Sub ImporBuktiPotongToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImporBuktiPotongToolStripMenuItem.Click
        Dim f As New PPh42.ImporBp

        f.MdiParent = Me

        f.Show()
    End Sub

    Private Sub UbahPasswordToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UbahPasswordToolStripMenuItem1.Click
        GantiPassword.ShowDialog()
    End Sub

    Private Sub LawanTransaksiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LawanTransaksiToolStripMenuItem.Click
        Dim f As New PPh42.LawanTransaksi

        f.MdiParent = Me

        f.Show()
    End Sub

    Private Sub ImporDataPembayaranToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImporDataPembayaranToolStripMenuItem.Click

        Dim f As New PPh42.ImporSspBpk
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub FormulirI3ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FormulirI3ToolStripMenuItem.Click
        ' The I-3 menu entry opens the FormulirI3Old form class.
        Dim frm As New PPh42.FormulirI3Old
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub FormulirI2ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FormulirI2ToolStripMenuItem.Click
        Dim frm As New PPh42.FormulirI2
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub DaftarMenyetorSendiriToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DaftarMenyetorSendiriToolStripMenuItem.Click
        Dim f As New PPh42.FormulirSS

        f.MdiParent = Me

        f.Show()
    End Sub

    Private Sub FormulirI1ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FormulirI1ToolStripMenuItem.Click
        Dim f As New PPh42.FormulirI1

        f.MdiParent = Me

        f.Show()
    End Sub

    Private Sub CetakanToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim f As New ContohPrint()
        f.MdiParent = Me
        f.Show()
    End Sub
End Class
