Namespace PPh42
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bp15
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Bp15))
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
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.A7 = New System.Windows.Forms.TextBox()
        Me.A9 = New System.Windows.Forms.TextBox()
        Me.A11 = New System.Windows.Forms.TextBox()
        Me.A13 = New System.Windows.Forms.TextBox()
        Me.A15 = New System.Windows.Forms.TextBox()
        Me.A17 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.A37 = New System.Windows.Forms.TextBox()
        Me.A38 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.A39 = New System.Windows.Forms.MaskedTextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "NPWP"
        '
        'A2
        '
        Me.A2.BackColor = System.Drawing.Color.Yellow
        Me.A2.Location = New System.Drawing.Point(139, 38)
        Me.A2.Mask = "00.000.000.0-000.000"
        Me.A2.Name = "A2"
        Me.A2.ReadOnly = True
        Me.A2.Size = New System.Drawing.Size(124, 20)
        Me.A2.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "NTPN"
        '
        'A1
        '
        Me.A1.Location = New System.Drawing.Point(139, 12)
        Me.A1.MaxLength = 16
        Me.A1.Name = "A1"
        Me.A1.Size = New System.Drawing.Size(474, 20)
        Me.A1.TabIndex = 0
        '
        'A5
        '
        Me.A5.BackColor = System.Drawing.Color.Yellow
        Me.A5.Location = New System.Drawing.Point(139, 64)
        Me.A5.Name = "A5"
        Me.A5.ReadOnly = True
        Me.A5.Size = New System.Drawing.Size(474, 20)
        Me.A5.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Nama"
        '
        'A6
        '
        Me.A6.BackColor = System.Drawing.Color.Yellow
        Me.A6.Location = New System.Drawing.Point(139, 90)
        Me.A6.Name = "A6"
        Me.A6.ReadOnly = True
        Me.A6.Size = New System.Drawing.Size(474, 20)
        Me.A6.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Alamat"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.A7, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.A9, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.A11, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.A13, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.A15, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.A17, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.A37, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.A38, 3, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(15, 116)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(598, 149)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "No"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(34, 1)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Uraian"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(272, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Jumlah Nilai Bruto"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(436, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "PPh yang Dipotong"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "1."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(34, 30)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(144, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Jasa pelaksanaan konstruksi"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(34, 59)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(146, 13)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Jasa perencanaan konstruksi"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(34, 88)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(144, 13)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "Jasa pengawasan konstruksi"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 59)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "2."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 88)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "3."
        '
        'A7
        '
        Me.A7.Location = New System.Drawing.Point(272, 33)
        Me.A7.Name = "A7"
        Me.A7.Size = New System.Drawing.Size(157, 20)
        Me.A7.TabIndex = 0
        Me.A7.Text = "0"
        Me.A7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A9
        '
        Me.A9.Location = New System.Drawing.Point(436, 33)
        Me.A9.Name = "A9"
        Me.A9.Size = New System.Drawing.Size(158, 20)
        Me.A9.TabIndex = 2
        Me.A9.Text = "0"
        Me.A9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A11
        '
        Me.A11.Location = New System.Drawing.Point(272, 62)
        Me.A11.Name = "A11"
        Me.A11.Size = New System.Drawing.Size(157, 20)
        Me.A11.TabIndex = 3
        Me.A11.Text = "0"
        Me.A11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A13
        '
        Me.A13.Location = New System.Drawing.Point(436, 62)
        Me.A13.Name = "A13"
        Me.A13.Size = New System.Drawing.Size(158, 20)
        Me.A13.TabIndex = 5
        Me.A13.Text = "0"
        Me.A13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A15
        '
        Me.A15.Location = New System.Drawing.Point(272, 91)
        Me.A15.Name = "A15"
        Me.A15.Size = New System.Drawing.Size(157, 20)
        Me.A15.TabIndex = 6
        Me.A15.Text = "0"
        Me.A15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A17
        '
        Me.A17.Location = New System.Drawing.Point(436, 91)
        Me.A17.Name = "A17"
        Me.A17.Size = New System.Drawing.Size(158, 20)
        Me.A17.TabIndex = 8
        Me.A17.Text = "0"
        Me.A17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(34, 117)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(46, 13)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Jumlah"
        '
        'A37
        '
        Me.A37.BackColor = System.Drawing.Color.Yellow
        Me.A37.Location = New System.Drawing.Point(272, 120)
        Me.A37.Name = "A37"
        Me.A37.ReadOnly = True
        Me.A37.Size = New System.Drawing.Size(157, 20)
        Me.A37.TabIndex = 9
        Me.A37.Text = "0"
        Me.A37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A38
        '
        Me.A38.BackColor = System.Drawing.Color.Yellow
        Me.A38.Location = New System.Drawing.Point(436, 120)
        Me.A38.Name = "A38"
        Me.A38.ReadOnly = True
        Me.A38.Size = New System.Drawing.Size(158, 20)
        Me.A38.TabIndex = 10
        Me.A38.Text = "0"
        Me.A38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(365, 276)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Tanggal Pembayaran"
        '
        'A39
        '
        Me.A39.Location = New System.Drawing.Point(489, 273)
        Me.A39.Mask = "00/00/0000"
        Me.A39.Name = "A39"
        Me.A39.Size = New System.Drawing.Size(124, 20)
        Me.A39.TabIndex = 7
        Me.A39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(538, 300)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "     Simpan"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Bp15
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 335)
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
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Bp15"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Input Penyetoran PPh Final Pasal 4 Ayat (2) Atas Penghasilan Dari Usaha Jasa K" & _
    "onstruksi"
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
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents A7 As System.Windows.Forms.TextBox
    Friend WithEvents A13 As System.Windows.Forms.TextBox
    Friend WithEvents A9 As System.Windows.Forms.TextBox
    Friend WithEvents A11 As System.Windows.Forms.TextBox
    Friend WithEvents A15 As System.Windows.Forms.TextBox
    Friend WithEvents A17 As System.Windows.Forms.TextBox
    Friend WithEvents A38 As System.Windows.Forms.TextBox
    Friend WithEvents A37 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents A39 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
End Namespace
