Namespace PPh42
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bp6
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Bp6))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.A2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.A1 = New System.Windows.Forms.TextBox()
        Me.A5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.A6 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.A7 = New System.Windows.Forms.TextBox()
        Me.A11 = New System.Windows.Forms.TextBox()
        Me.A8 = New System.Windows.Forms.TextBox()
        Me.A12 = New System.Windows.Forms.TextBox()
        Me.A9 = New System.Windows.Forms.TextBox()
        Me.A13 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.A37 = New System.Windows.Forms.TextBox()
        Me.A38 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.A39 = New System.Windows.Forms.MaskedTextBox()
        Me.A40 = New System.Windows.Forms.MaskedTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.A41 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 63)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "NPWP"
        '
        'A2
        '
        Me.A2.Location = New System.Drawing.Point(208, 58)
        Me.A2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A2.Mask = "00.000.000.0-000.000"
        Me.A2.Name = "A2"
        Me.A2.Size = New System.Drawing.Size(184, 26)
        Me.A2.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 23)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(151, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Nomor Bukti Potong"
        '
        'A1
        '
        Me.A1.Location = New System.Drawing.Point(208, 18)
        Me.A1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A1.Name = "A1"
        Me.A1.Size = New System.Drawing.Size(709, 26)
        Me.A1.TabIndex = 0
        '
        'A5
        '
        Me.A5.Location = New System.Drawing.Point(208, 98)
        Me.A5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A5.Name = "A5"
        Me.A5.Size = New System.Drawing.Size(709, 26)
        Me.A5.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 103)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 20)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Nama"
        '
        'A6
        '
        Me.A6.Location = New System.Drawing.Point(208, 138)
        Me.A6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A6.Name = "A6"
        Me.A6.Size = New System.Drawing.Size(709, 26)
        Me.A6.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 143)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 20)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Alamat"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.5!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.A7, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.A11, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.A8, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.A12, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.A9, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.A13, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.A37, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.A38, 4, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(22, 178)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(897, 183)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 1)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "No"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(50, 1)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 20)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Uraian"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(340, 1)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(214, 20)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Nilai Transasi Penjualan"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(586, 1)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 20)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Tarif"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(653, 1)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(169, 20)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "PPh yang Dipotong"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 46)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(22, 20)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "1."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(50, 46)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 20)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Saham Pendiri"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(50, 91)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(162, 20)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Bukan Saham Pendiri"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 91)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(22, 20)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "2."
        '
        'A7
        '
        Me.A7.Location = New System.Drawing.Point(340, 51)
        Me.A7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A7.Name = "A7"
        Me.A7.Size = New System.Drawing.Size(232, 26)
        Me.A7.TabIndex = 0
        Me.A7.Text = "0"
        Me.A7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A11
        '
        Me.A11.Location = New System.Drawing.Point(340, 96)
        Me.A11.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A11.Name = "A11"
        Me.A11.Size = New System.Drawing.Size(232, 26)
        Me.A11.TabIndex = 3
        Me.A11.Text = "0"
        Me.A11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A8
        '
        Me.A8.Location = New System.Drawing.Point(586, 51)
        Me.A8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A8.Name = "A8"
        Me.A8.Size = New System.Drawing.Size(55, 26)
        Me.A8.TabIndex = 1
        Me.A8.Text = "0,00"
        Me.A8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A12
        '
        Me.A12.Location = New System.Drawing.Point(586, 96)
        Me.A12.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A12.Name = "A12"
        Me.A12.Size = New System.Drawing.Size(55, 26)
        Me.A12.TabIndex = 4
        Me.A12.Text = "0,00"
        Me.A12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A9
        '
        Me.A9.Location = New System.Drawing.Point(653, 51)
        Me.A9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A9.Name = "A9"
        Me.A9.Size = New System.Drawing.Size(236, 26)
        Me.A9.TabIndex = 2
        Me.A9.Text = "0"
        Me.A9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A13
        '
        Me.A13.Location = New System.Drawing.Point(653, 96)
        Me.A13.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A13.Name = "A13"
        Me.A13.Size = New System.Drawing.Size(236, 26)
        Me.A13.TabIndex = 5
        Me.A13.Text = "0"
        Me.A13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(50, 136)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(69, 20)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Jumlah"
        '
        'A37
        '
        Me.A37.BackColor = System.Drawing.Color.Yellow
        Me.A37.Location = New System.Drawing.Point(340, 141)
        Me.A37.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A37.Name = "A37"
        Me.A37.ReadOnly = True
        Me.A37.Size = New System.Drawing.Size(232, 26)
        Me.A37.TabIndex = 6
        Me.A37.Text = "0"
        Me.A37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A38
        '
        Me.A38.BackColor = System.Drawing.Color.Yellow
        Me.A38.Location = New System.Drawing.Point(653, 141)
        Me.A38.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A38.Name = "A38"
        Me.A38.ReadOnly = True
        Me.A38.Size = New System.Drawing.Size(236, 26)
        Me.A38.TabIndex = 7
        Me.A38.Text = "0"
        Me.A38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(548, 386)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 20)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Tanggal"
        '
        'A39
        '
        Me.A39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A39.Location = New System.Drawing.Point(734, 382)
        Me.A39.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A39.Mask = "00/00/0000"
        Me.A39.Name = "A39"
        Me.A39.Size = New System.Drawing.Size(184, 26)
        Me.A39.TabIndex = 7
        Me.A39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A40
        '
        Me.A40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A40.Location = New System.Drawing.Point(734, 423)
        Me.A40.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A40.Mask = "00.000.000.0-000.000"
        Me.A40.Name = "A40"
        Me.A40.ReadOnly = True
        Me.A40.Size = New System.Drawing.Size(184, 26)
        Me.A40.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(548, 428)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(175, 20)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "NPWP Pemotong Pajak"
        '
        'A41
        '
        Me.A41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A41.Location = New System.Drawing.Point(734, 463)
        Me.A41.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A41.Name = "A41"
        Me.A41.ReadOnly = True
        Me.A41.Size = New System.Drawing.Size(184, 26)
        Me.A41.TabIndex = 9
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(548, 468)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(171, 20)
        Me.Label30.TabIndex = 18
        Me.Label30.Text = "Nama Pemotong Pajak"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(807, 508)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 35)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "     Simpan"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Bp6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 562)
        Me.Controls.Add(Me.A41)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.A40)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.A39)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.A6)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.A5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.A1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.A2)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Bp6"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Input Bukti Pemotongan PPh Final Pasal 4 Ayat (2) Atas Penghasilan Dari Transak" & _
    "si Penjualan Saham yang Diperdagangkan Di Bursa Efek"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents A2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents A1 As System.Windows.Forms.TextBox
    Friend WithEvents A5 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents A6 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents A7 As System.Windows.Forms.TextBox
    Friend WithEvents A9 As System.Windows.Forms.TextBox
    Friend WithEvents A12 As System.Windows.Forms.TextBox
    Friend WithEvents A8 As System.Windows.Forms.TextBox
    Friend WithEvents A11 As System.Windows.Forms.TextBox
    Friend WithEvents A38 As System.Windows.Forms.TextBox
    Friend WithEvents A37 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents A39 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents A40 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents A41 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents A13 As System.Windows.Forms.TextBox
End Class
End Namespace
