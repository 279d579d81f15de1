Namespace PPh42
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bp9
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Bp9))
        Me.A1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.A2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.A5 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.A6 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.A7 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.A8 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.A9 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.A10 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.A11 = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.A12 = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.A13 = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.A14 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.A15 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.A16 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.A17 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.A18 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.A19 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.A20 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.A39 = New System.Windows.Forms.MaskedTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.A40 = New System.Windows.Forms.MaskedTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.A41 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'A1
        '
        Me.A1.Location = New System.Drawing.Point(185, 14)
        Me.A1.Margin = New System.Windows.Forms.Padding(4)
        Me.A1.Name = "A1"
        Me.A1.Size = New System.Drawing.Size(631, 22)
        Me.A1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 18)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 17)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Nomor Bukti Potong"
        '
        'A2
        '
        Me.A2.Location = New System.Drawing.Point(185, 46)
        Me.A2.Margin = New System.Windows.Forms.Padding(4)
        Me.A2.Mask = "00.000.000.0-000.000"
        Me.A2.Name = "A2"
        Me.A2.Size = New System.Drawing.Size(164, 22)
        Me.A2.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 50)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 17)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "NPWP"
        '
        'A5
        '
        Me.A5.Location = New System.Drawing.Point(185, 78)
        Me.A5.Margin = New System.Windows.Forms.Padding(4)
        Me.A5.Name = "A5"
        Me.A5.Size = New System.Drawing.Size(631, 22)
        Me.A5.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 82)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 17)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Nama"
        '
        'A6
        '
        Me.A6.Location = New System.Drawing.Point(185, 110)
        Me.A6.Margin = New System.Windows.Forms.Padding(4)
        Me.A6.Name = "A6"
        Me.A6.Size = New System.Drawing.Size(631, 22)
        Me.A6.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 114)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 17)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Alamat"
        '
        'A7
        '
        Me.A7.Location = New System.Drawing.Point(185, 142)
        Me.A7.Margin = New System.Windows.Forms.Padding(4)
        Me.A7.Name = "A7"
        Me.A7.Size = New System.Drawing.Size(631, 22)
        Me.A7.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 146)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 17)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Nama Obligasi"
        '
        'A8
        '
        Me.A8.Location = New System.Drawing.Point(185, 174)
        Me.A8.Margin = New System.Windows.Forms.Padding(4)
        Me.A8.Name = "A8"
        Me.A8.Size = New System.Drawing.Size(230, 22)
        Me.A8.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 178)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 17)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Nomor Seri"
        '
        'A9
        '
        Me.A9.Location = New System.Drawing.Point(185, 206)
        Me.A9.Margin = New System.Windows.Forms.Padding(4)
        Me.A9.Name = "A9"
        Me.A9.Size = New System.Drawing.Size(230, 22)
        Me.A9.TabIndex = 6
        Me.A9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 210)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 17)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Jumlah Nilai Nominal"
        '
        'A10
        '
        Me.A10.Location = New System.Drawing.Point(185, 238)
        Me.A10.Margin = New System.Windows.Forms.Padding(4)
        Me.A10.Name = "A10"
        Me.A10.Size = New System.Drawing.Size(98, 22)
        Me.A10.TabIndex = 7
        Me.A10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 242)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(123, 17)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Tingkat Bunga (%)"
        '
        'A11
        '
        Me.A11.Location = New System.Drawing.Point(185, 270)
        Me.A11.Margin = New System.Windows.Forms.Padding(4)
        Me.A11.Mask = "00/00/0000"
        Me.A11.Name = "A11"
        Me.A11.Size = New System.Drawing.Size(164, 22)
        Me.A11.TabIndex = 8
        Me.A11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 274)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(137, 17)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Tanggal Jatuh Tempo"
        '
        'A12
        '
        Me.A12.Location = New System.Drawing.Point(185, 302)
        Me.A12.Margin = New System.Windows.Forms.Padding(4)
        Me.A12.Mask = "00/00/0000"
        Me.A12.Name = "A12"
        Me.A12.Size = New System.Drawing.Size(164, 22)
        Me.A12.TabIndex = 9
        Me.A12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 306)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(123, 17)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Tanggal Perolehan"
        '
        'A13
        '
        Me.A13.Location = New System.Drawing.Point(185, 334)
        Me.A13.Margin = New System.Windows.Forms.Padding(4)
        Me.A13.Mask = "00/00/0000"
        Me.A13.Name = "A13"
        Me.A13.Size = New System.Drawing.Size(164, 22)
        Me.A13.TabIndex = 10
        Me.A13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 338)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(123, 17)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "Tanggal Penjualan"
        '
        'A14
        '
        Me.A14.Location = New System.Drawing.Point(652, 174)
        Me.A14.Margin = New System.Windows.Forms.Padding(4)
        Me.A14.Name = "A14"
        Me.A14.Size = New System.Drawing.Size(164, 22)
        Me.A14.TabIndex = 11
        Me.A14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(445, 178)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(158, 17)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Harga Perolehan Bersih"
        '
        'A15
        '
        Me.A15.Location = New System.Drawing.Point(652, 206)
        Me.A15.Margin = New System.Windows.Forms.Padding(4)
        Me.A15.Name = "A15"
        Me.A15.Size = New System.Drawing.Size(164, 22)
        Me.A15.TabIndex = 12
        Me.A15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(445, 210)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(123, 17)
        Me.Label13.TabIndex = 42
        Me.Label13.Text = "Harga Jual Bersih"
        '
        'A16
        '
        Me.A16.Location = New System.Drawing.Point(652, 238)
        Me.A16.Margin = New System.Windows.Forms.Padding(4)
        Me.A16.Name = "A16"
        Me.A16.ReadOnly = True
        Me.A16.Size = New System.Drawing.Size(164, 22)
        Me.A16.TabIndex = 13
        Me.A16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(445, 242)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 17)
        Me.Label14.TabIndex = 43
        Me.Label14.Text = "Diskonto"
        '
        'A17
        '
        Me.A17.Location = New System.Drawing.Point(652, 270)
        Me.A17.Margin = New System.Windows.Forms.Padding(4)
        Me.A17.Name = "A17"
        Me.A17.ReadOnly = True
        Me.A17.Size = New System.Drawing.Size(164, 22)
        Me.A17.TabIndex = 14
        Me.A17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(445, 274)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 17)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "Bunga"
        '
        'A18
        '
        Me.A18.Location = New System.Drawing.Point(652, 302)
        Me.A18.Margin = New System.Windows.Forms.Padding(4)
        Me.A18.Name = "A18"
        Me.A18.ReadOnly = True
        Me.A18.Size = New System.Drawing.Size(164, 22)
        Me.A18.TabIndex = 15
        Me.A18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(445, 306)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(172, 17)
        Me.Label16.TabIndex = 45
        Me.Label16.Text = "Jumlah Penghasilan Bruto"
        '
        'A19
        '
        Me.A19.Location = New System.Drawing.Point(652, 334)
        Me.A19.Margin = New System.Windows.Forms.Padding(4)
        Me.A19.Name = "A19"
        Me.A19.ReadOnly = True
        Me.A19.Size = New System.Drawing.Size(98, 22)
        Me.A19.TabIndex = 16
        Me.A19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(445, 338)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(67, 17)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "Tarif (%)"
        '
        'A20
        '
        Me.A20.Location = New System.Drawing.Point(652, 366)
        Me.A20.Margin = New System.Windows.Forms.Padding(4)
        Me.A20.Name = "A20"
        Me.A20.ReadOnly = True
        Me.A20.Size = New System.Drawing.Size(164, 22)
        Me.A20.TabIndex = 17
        Me.A20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(445, 370)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(123, 17)
        Me.Label18.TabIndex = 47
        Me.Label18.Text = "PPh yang Dipotong"
        '
        'A39
        '
        Me.A39.Location = New System.Drawing.Point(652, 411)
        Me.A39.Margin = New System.Windows.Forms.Padding(4)
        Me.A39.Mask = "00/00/0000"
        Me.A39.Name = "A39"
        Me.A39.Size = New System.Drawing.Size(164, 22)
        Me.A39.TabIndex = 18
        Me.A39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(445, 415)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 17)
        Me.Label19.TabIndex = 48
        Me.Label19.Text = "Tanggal"
        '
        'A40
        '
        Me.A40.Location = New System.Drawing.Point(652, 444)
        Me.A40.Margin = New System.Windows.Forms.Padding(4)
        Me.A40.Mask = "00.000.000.0-000.000"
        Me.A40.Name = "A40"
        Me.A40.ReadOnly = True
        Me.A40.Size = New System.Drawing.Size(164, 22)
        Me.A40.TabIndex = 19
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(445, 448)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(137, 17)
        Me.Label20.TabIndex = 49
        Me.Label20.Text = "NPWP Pemotong Pajak"
        '
        'A41
        '
        Me.A41.Location = New System.Drawing.Point(652, 476)
        Me.A41.Margin = New System.Windows.Forms.Padding(4)
        Me.A41.Name = "A41"
        Me.A41.ReadOnly = True
        Me.A41.Size = New System.Drawing.Size(164, 22)
        Me.A41.TabIndex = 20
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(445, 480)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(137, 17)
        Me.Label21.TabIndex = 50
        Me.Label21.Text = "Nama Pemotong Pajak"
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(717, 508)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "     Simpan"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Bp9
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 551)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.A1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.A2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.A5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.A6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.A7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.A8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.A9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.A10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.A11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.A12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.A13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.A14)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.A15)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.A16)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.A17)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.A18)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.A19)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.A20)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.A39)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.A40)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.A41)
        Me.Controls.Add(Me.Label21)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Bp9"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Input Bukti Pemotongan PPh Final Pasal 4 Ayat (2) Atas Bunga dan/atau Diskonto O" & _
    "bligasi dan Surat Berharga Negara"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents A1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents A2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents A5 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents A6 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents A7 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents A8 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents A9 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents A10 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents A11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents A12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents A13 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents A14 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents A15 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents A16 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents A17 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents A18 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents A19 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents A20 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents A39 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents A40 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents A41 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
End Namespace
