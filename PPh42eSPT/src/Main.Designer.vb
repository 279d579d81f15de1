<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KoneksiDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompactDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.KeluarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HapusSPTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.FormulirI3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormulirI2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarMenyetorSendiriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormulirI1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaporSPTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RekamSuratSetoranPajakSSPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RekamBuktiPemindahbukuanPBKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CetakToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformasiProfileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingPTKPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TarifToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UbahPasswordToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.LawanTransaksiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImporBuktiPotongToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImporDataPembayaranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.SPTToolStripMenuItem, Me.LaporSPTToolStripMenuItem, Me.UtilityToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(1370, 35)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KoneksiDatabaseToolStripMenuItem, Me.CompactDatabaseToolStripMenuItem, Me.LogoutToolStripMenuItem, Me.ToolStripMenuItem2, Me.KeluarToolStripMenuItem})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(69, 29)
        Me.MenuToolStripMenuItem.Text = "&Menu"
        '
        'KoneksiDatabaseToolStripMenuItem
        '
        Me.KoneksiDatabaseToolStripMenuItem.Image = CType(resources.GetObject("KoneksiDatabaseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KoneksiDatabaseToolStripMenuItem.Name = "KoneksiDatabaseToolStripMenuItem"
        Me.KoneksiDatabaseToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.KoneksiDatabaseToolStripMenuItem.Size = New System.Drawing.Size(288, 30)
        Me.KoneksiDatabaseToolStripMenuItem.Text = "Koneksi &Database"
        '
        'CompactDatabaseToolStripMenuItem
        '
        Me.CompactDatabaseToolStripMenuItem.Image = My.Resources.Resources.DataTools
        Me.CompactDatabaseToolStripMenuItem.Name = "CompactDatabaseToolStripMenuItem"
        Me.CompactDatabaseToolStripMenuItem.Size = New System.Drawing.Size(288, 30)
        Me.CompactDatabaseToolStripMenuItem.Text = "Compact Database"
        '
        'LogoutToolStripMenuItem
        '
        Me.LogoutToolStripMenuItem.Name = "LogoutToolStripMenuItem"
        Me.LogoutToolStripMenuItem.Size = New System.Drawing.Size(288, 30)
        Me.LogoutToolStripMenuItem.Text = "&Logout"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(285, 6)
        '
        'KeluarToolStripMenuItem
        '
        Me.KeluarToolStripMenuItem.Name = "KeluarToolStripMenuItem"
        Me.KeluarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.KeluarToolStripMenuItem.Size = New System.Drawing.Size(288, 30)
        Me.KeluarToolStripMenuItem.Text = "&Keluar"
        '
        'SPTToolStripMenuItem
        '
        Me.SPTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.ToolStripMenuItem3, Me.HapusSPTToolStripMenuItem, Me.ToolStripMenuItem1, Me.FormulirI3ToolStripMenuItem, Me.FormulirI2ToolStripMenuItem, Me.DaftarMenyetorSendiriToolStripMenuItem, Me.FormulirI1ToolStripMenuItem})
        Me.SPTToolStripMenuItem.Name = "SPTToolStripMenuItem"
        Me.SPTToolStripMenuItem.Size = New System.Drawing.Size(232, 29)
        Me.SPTToolStripMenuItem.Text = "&Surat Pemberitahuan (SPT)"
        Me.SPTToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(942, 30)
        Me.ToolStripMenuItem5.Text = "Buat SPT Baru"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(942, 30)
        Me.ToolStripMenuItem3.Text = "Buka SPT yang Ada"
        '
        'HapusSPTToolStripMenuItem
        '
        Me.HapusSPTToolStripMenuItem.Image = CType(resources.GetObject("HapusSPTToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HapusSPTToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HapusSPTToolStripMenuItem.Name = "HapusSPTToolStripMenuItem"
        Me.HapusSPTToolStripMenuItem.Size = New System.Drawing.Size(942, 30)
        Me.HapusSPTToolStripMenuItem.Text = "Hapus SPT"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(939, 6)
        '
        'FormulirI3ToolStripMenuItem
        '
        Me.FormulirI3ToolStripMenuItem.Name = "FormulirI3ToolStripMenuItem"
        Me.FormulirI3ToolStripMenuItem.Size = New System.Drawing.Size(942, 30)
        Me.FormulirI3ToolStripMenuItem.Text = "Daftar Bukti Pemotongan PPh Final Pasal 4 Ayat (2) Atas Bunga Deposito / Tabungan" & _
    ", Diskonto SBI, Jasa Giro"
        '
        'FormulirI2ToolStripMenuItem
        '
        Me.FormulirI2ToolStripMenuItem.Name = "FormulirI2ToolStripMenuItem"
        Me.FormulirI2ToolStripMenuItem.Size = New System.Drawing.Size(942, 30)
        Me.FormulirI2ToolStripMenuItem.Text = "Daftar Bukti Pemotongan / Pemungutan PPh Final Pasal 4 Ayat (2)"
        '
        'DaftarMenyetorSendiriToolStripMenuItem
        '
        Me.DaftarMenyetorSendiriToolStripMenuItem.Name = "DaftarMenyetorSendiriToolStripMenuItem"
        Me.DaftarMenyetorSendiriToolStripMenuItem.Size = New System.Drawing.Size(942, 30)
        Me.DaftarMenyetorSendiriToolStripMenuItem.Text = "Daftar PPh Final Pasal 4 Ayat (2) Menyetor Sendiri"
        '
        'FormulirI1ToolStripMenuItem
        '
        Me.FormulirI1ToolStripMenuItem.Name = "FormulirI1ToolStripMenuItem"
        Me.FormulirI1ToolStripMenuItem.Size = New System.Drawing.Size(942, 30)
        Me.FormulirI1ToolStripMenuItem.Text = "Induk SPT"
        '
        'LaporSPTToolStripMenuItem
        '
        Me.LaporSPTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RekamSuratSetoranPajakSSPToolStripMenuItem, Me.RekamBuktiPemindahbukuanPBKToolStripMenuItem, Me.ToolStripMenuItem4, Me.CetakToolStripMenuItem6, Me.BuatToolStripMenuItem})
        Me.LaporSPTToolStripMenuItem.Name = "LaporSPTToolStripMenuItem"
        Me.LaporSPTToolStripMenuItem.Size = New System.Drawing.Size(103, 29)
        Me.LaporSPTToolStripMenuItem.Text = "&Lapor SPT"
        Me.LaporSPTToolStripMenuItem.Visible = False
        '
        'RekamSuratSetoranPajakSSPToolStripMenuItem
        '
        Me.RekamSuratSetoranPajakSSPToolStripMenuItem.Name = "RekamSuratSetoranPajakSSPToolStripMenuItem"
        Me.RekamSuratSetoranPajakSSPToolStripMenuItem.Size = New System.Drawing.Size(368, 30)
        Me.RekamSuratSetoranPajakSSPToolStripMenuItem.Text = "Rekam Surat Setoran Pajak (SSP)"
        '
        'RekamBuktiPemindahbukuanPBKToolStripMenuItem
        '
        Me.RekamBuktiPemindahbukuanPBKToolStripMenuItem.Name = "RekamBuktiPemindahbukuanPBKToolStripMenuItem"
        Me.RekamBuktiPemindahbukuanPBKToolStripMenuItem.Size = New System.Drawing.Size(368, 30)
        Me.RekamBuktiPemindahbukuanPBKToolStripMenuItem.Text = "Rekam Bukti Pemindahbukuan (PBK)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(365, 6)
        '
        'CetakToolStripMenuItem6
        '
        Me.CetakToolStripMenuItem6.Image = CType(resources.GetObject("CetakToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.CetakToolStripMenuItem6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CetakToolStripMenuItem6.Name = "CetakToolStripMenuItem6"
        Me.CetakToolStripMenuItem6.Size = New System.Drawing.Size(368, 30)
        Me.CetakToolStripMenuItem6.Text = "Menu Cetakan SPT"
        '
        'BuatToolStripMenuItem
        '
        Me.BuatToolStripMenuItem.Image = CType(resources.GetObject("BuatToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BuatToolStripMenuItem.Name = "BuatToolStripMenuItem"
        Me.BuatToolStripMenuItem.Size = New System.Drawing.Size(368, 30)
        Me.BuatToolStripMenuItem.Text = "Lapor Data SPT ke KPP"
        '
        'UtilityToolStripMenuItem
        '
        Me.UtilityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformasiProfileToolStripMenuItem, Me.SettingPTKPToolStripMenuItem, Me.ToolStripMenuItem6, Me.LawanTransaksiToolStripMenuItem, Me.ImporBuktiPotongToolStripMenuItem, Me.ImporDataPembayaranToolStripMenuItem})
        Me.UtilityToolStripMenuItem.Name = "UtilityToolStripMenuItem"
        Me.UtilityToolStripMenuItem.Size = New System.Drawing.Size(69, 29)
        Me.UtilityToolStripMenuItem.Text = "&Utility"
        Me.UtilityToolStripMenuItem.Visible = False
        '
        'InformasiProfileToolStripMenuItem
        '
        Me.InformasiProfileToolStripMenuItem.Image = My.Resources.Resources.Users
        Me.InformasiProfileToolStripMenuItem.Name = "InformasiProfileToolStripMenuItem"
        Me.InformasiProfileToolStripMenuItem.Size = New System.Drawing.Size(277, 30)
        Me.InformasiProfileToolStripMenuItem.Text = "Informasi Profile"
        '
        'SettingPTKPToolStripMenuItem
        '
        Me.SettingPTKPToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TarifToolStripMenuItem, Me.UbahPasswordToolStripMenuItem1})
        Me.SettingPTKPToolStripMenuItem.Image = CType(resources.GetObject("SettingPTKPToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SettingPTKPToolStripMenuItem.Name = "SettingPTKPToolStripMenuItem"
        Me.SettingPTKPToolStripMenuItem.Size = New System.Drawing.Size(277, 30)
        Me.SettingPTKPToolStripMenuItem.Text = "Setting"
        '
        'TarifToolStripMenuItem
        '
        Me.TarifToolStripMenuItem.Name = "TarifToolStripMenuItem"
        Me.TarifToolStripMenuItem.Size = New System.Drawing.Size(206, 30)
        Me.TarifToolStripMenuItem.Text = "Tarif"
        '
        'UbahPasswordToolStripMenuItem1
        '
        Me.UbahPasswordToolStripMenuItem1.Image = CType(resources.GetObject("UbahPasswordToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.UbahPasswordToolStripMenuItem1.Name = "UbahPasswordToolStripMenuItem1"
        Me.UbahPasswordToolStripMenuItem1.Size = New System.Drawing.Size(206, 30)
        Me.UbahPasswordToolStripMenuItem1.Text = "Ubah Password"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(274, 6)
        '
        'LawanTransaksiToolStripMenuItem
        '
        Me.LawanTransaksiToolStripMenuItem.Name = "LawanTransaksiToolStripMenuItem"
        Me.LawanTransaksiToolStripMenuItem.Size = New System.Drawing.Size(277, 30)
        Me.LawanTransaksiToolStripMenuItem.Text = "Lawan Transaksi"
        '
        'ImporBuktiPotongToolStripMenuItem
        '
        Me.ImporBuktiPotongToolStripMenuItem.Name = "ImporBuktiPotongToolStripMenuItem"
        Me.ImporBuktiPotongToolStripMenuItem.Size = New System.Drawing.Size(277, 30)
        Me.ImporBuktiPotongToolStripMenuItem.Text = "Impor Bukti Potong"
        '
        'ImporDataPembayaranToolStripMenuItem
        '
        Me.ImporDataPembayaranToolStripMenuItem.Name = "ImporDataPembayaranToolStripMenuItem"
        Me.ImporDataPembayaranToolStripMenuItem.Size = New System.Drawing.Size(277, 30)
        Me.ImporDataPembayaranToolStripMenuItem.Text = "Impor Data Pembayaran"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel5})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 715)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(2, 0, 21, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1370, 34)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(168, 29)
        Me.ToolStripStatusLabel1.Text = "Update : 20150101"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(157, 29)
        Me.ToolStripStatusLabel2.Text = "Nama Wajib Pajak"
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStripStatusLabel3.RightToLeftAutoMirrorImage = True
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(189, 29)
        Me.ToolStripStatusLabel3.Text = "01.000.000.8-100.000"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(379, 29)
        Me.ToolStripStatusLabel5.Text = "Anda Sedang Membuka SPT Tahun Pajak 2014"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1370, 749)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "e-SPT PPh Pasal 4 Ayat (2)"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SPTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KoneksiDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KeluarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HapusSPTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaporSPTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RekamSuratSetoranPajakSSPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformasiProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingPTKPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImporBuktiPotongToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CetakToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TarifToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UbahPasswordToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CompactDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormulirI3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormulirI2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormulirI1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaftarMenyetorSendiriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RekamBuktiPemindahbukuanPBKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LawanTransaksiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImporDataPembayaranToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
