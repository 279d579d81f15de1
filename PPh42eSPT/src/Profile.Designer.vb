<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Profile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Profile))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TbNpwp = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TbNama = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TbAlamat = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TbKota = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TbKodePos = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TbTelp = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TbFax = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TbEmail = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TbNpwpSpt = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TbNamaSpt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TbNpwpKuasa = New System.Windows.Forms.MaskedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TbNamaKuasa = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TbNpwpBp = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TbNamaBp = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TbJabatanBp = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TbNamaKpp = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 18)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 17)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "NPWP"
        '
        'TbNpwp
        '
        Me.TbNpwp.Location = New System.Drawing.Point(200, 15)
        Me.TbNpwp.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbNpwp.Mask = "00.000.000.0-000.000"
        Me.TbNpwp.Name = "TbNpwp"
        Me.TbNpwp.Size = New System.Drawing.Size(160, 22)
        Me.TbNpwp.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 50)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 17)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Nama Wajib Pajak"
        '
        'TbNama
        '
        Me.TbNama.Location = New System.Drawing.Point(200, 47)
        Me.TbNama.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbNama.MaxLength = 100
        Me.TbNama.Name = "TbNama"
        Me.TbNama.Size = New System.Drawing.Size(360, 22)
        Me.TbNama.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 82)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(170, 17)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Alamat"
        '
        'TbAlamat
        '
        Me.TbAlamat.Location = New System.Drawing.Point(200, 79)
        Me.TbAlamat.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbAlamat.MaxLength = 255
        Me.TbAlamat.Name = "TbAlamat"
        Me.TbAlamat.Size = New System.Drawing.Size(360, 22)
        Me.TbAlamat.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 114)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(170, 17)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Kota"
        '
        'TbKota
        '
        Me.TbKota.Location = New System.Drawing.Point(200, 111)
        Me.TbKota.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbKota.MaxLength = 50
        Me.TbKota.Name = "TbKota"
        Me.TbKota.Size = New System.Drawing.Size(360, 22)
        Me.TbKota.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 146)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(170, 17)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Kode Pos"
        '
        'TbKodePos
        '
        Me.TbKodePos.Location = New System.Drawing.Point(200, 143)
        Me.TbKodePos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbKodePos.MaxLength = 5
        Me.TbKodePos.Name = "TbKodePos"
        Me.TbKodePos.Size = New System.Drawing.Size(160, 22)
        Me.TbKodePos.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 178)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(170, 17)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Telepon"
        '
        'TbTelp
        '
        Me.TbTelp.Location = New System.Drawing.Point(200, 175)
        Me.TbTelp.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbTelp.MaxLength = 20
        Me.TbTelp.Name = "TbTelp"
        Me.TbTelp.Size = New System.Drawing.Size(160, 22)
        Me.TbTelp.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 210)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(170, 17)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Fax"
        '
        'TbFax
        '
        Me.TbFax.Location = New System.Drawing.Point(200, 207)
        Me.TbFax.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbFax.MaxLength = 20
        Me.TbFax.Name = "TbFax"
        Me.TbFax.Size = New System.Drawing.Size(160, 22)
        Me.TbFax.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 242)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(170, 17)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "E-mail"
        '
        'TbEmail
        '
        Me.TbEmail.Location = New System.Drawing.Point(200, 239)
        Me.TbEmail.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbEmail.MaxLength = 100
        Me.TbEmail.Name = "TbEmail"
        Me.TbEmail.Size = New System.Drawing.Size(360, 22)
        Me.TbEmail.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 274)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(170, 17)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "NPWP Penandatangan SPT"
        '
        'TbNpwpSpt
        '
        Me.TbNpwpSpt.Location = New System.Drawing.Point(200, 271)
        Me.TbNpwpSpt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbNpwpSpt.Mask = "00.000.000.0-000.000"
        Me.TbNpwpSpt.Name = "TbNpwpSpt"
        Me.TbNpwpSpt.Size = New System.Drawing.Size(160, 22)
        Me.TbNpwpSpt.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 306)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(170, 17)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Nama Penandatangan SPT"
        '
        'TbNamaSpt
        '
        Me.TbNamaSpt.Location = New System.Drawing.Point(200, 303)
        Me.TbNamaSpt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbNamaSpt.MaxLength = 100
        Me.TbNamaSpt.Name = "TbNamaSpt"
        Me.TbNamaSpt.Size = New System.Drawing.Size(360, 22)
        Me.TbNamaSpt.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 338)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(170, 17)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "NPWP Kuasa"
        '
        'TbNpwpKuasa
        '
        Me.TbNpwpKuasa.Location = New System.Drawing.Point(200, 335)
        Me.TbNpwpKuasa.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbNpwpKuasa.Mask = "00.000.000.0-000.000"
        Me.TbNpwpKuasa.Name = "TbNpwpKuasa"
        Me.TbNpwpKuasa.Size = New System.Drawing.Size(160, 22)
        Me.TbNpwpKuasa.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 370)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(170, 17)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Nama Kuasa"
        '
        'TbNamaKuasa
        '
        Me.TbNamaKuasa.Location = New System.Drawing.Point(200, 367)
        Me.TbNamaKuasa.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbNamaKuasa.MaxLength = 100
        Me.TbNamaKuasa.Name = "TbNamaKuasa"
        Me.TbNamaKuasa.Size = New System.Drawing.Size(360, 22)
        Me.TbNamaKuasa.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 402)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(170, 17)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "NPWP Pemotong"
        '
        'TbNpwpBp
        '
        Me.TbNpwpBp.Location = New System.Drawing.Point(200, 399)
        Me.TbNpwpBp.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbNpwpBp.Mask = "00.000.000.0-000.000"
        Me.TbNpwpBp.Name = "TbNpwpBp"
        Me.TbNpwpBp.Size = New System.Drawing.Size(160, 22)
        Me.TbNpwpBp.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(14, 434)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(170, 17)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Nama Pemotong"
        '
        'TbNamaBp
        '
        Me.TbNamaBp.Location = New System.Drawing.Point(200, 431)
        Me.TbNamaBp.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbNamaBp.MaxLength = 100
        Me.TbNamaBp.Name = "TbNamaBp"
        Me.TbNamaBp.Size = New System.Drawing.Size(360, 22)
        Me.TbNamaBp.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 466)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(170, 17)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Jabatan Pemotong"
        '
        'TbJabatanBp
        '
        Me.TbJabatanBp.Location = New System.Drawing.Point(200, 463)
        Me.TbJabatanBp.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbJabatanBp.MaxLength = 100
        Me.TbJabatanBp.Name = "TbJabatanBp"
        Me.TbJabatanBp.Size = New System.Drawing.Size(360, 22)
        Me.TbJabatanBp.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(14, 498)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(170, 17)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Nama KPP"
        '
        'TbNamaKpp
        '
        Me.TbNamaKpp.Location = New System.Drawing.Point(200, 495)
        Me.TbNamaKpp.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TbNamaKpp.MaxLength = 100
        Me.TbNamaKpp.Name = "TbNamaKpp"
        Me.TbNamaKpp.Size = New System.Drawing.Size(360, 22)
        Me.TbNamaKpp.TabIndex = 15
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(352, 537)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "&Simpan"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(460, 537)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 28)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "&Batal"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Profile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(578, 581)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TbNamaKpp)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TbJabatanBp)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TbNamaBp)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TbNpwpBp)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TbNamaKuasa)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TbNpwpKuasa)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TbNamaSpt)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TbNpwpSpt)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TbEmail)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TbFax)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TbTelp)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TbKodePos)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TbKota)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TbAlamat)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TbNama)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TbNpwp)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Profile"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Informasi Profile Wajib Pajak"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TbNpwp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TbNama As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TbAlamat As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TbKota As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TbKodePos As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TbTelp As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TbFax As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TbEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TbNpwpSpt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TbNamaSpt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TbNpwpKuasa As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TbNamaKuasa As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TbNpwpBp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TbNamaBp As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TbJabatanBp As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TbNamaKpp As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
