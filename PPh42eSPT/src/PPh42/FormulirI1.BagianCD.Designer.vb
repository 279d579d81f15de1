Namespace PPh42
Partial Class FormulirI1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormulirI1))
        Me.TableLayoutPanel39.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel39.ColumnCount = 3
        Me.TableLayoutPanel39.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel39.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.84337!))
        Me.TableLayoutPanel39.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 77.40964!))
        Me.TableLayoutPanel39.Controls.Add(Me.Label113, 1, 0)
        Me.TableLayoutPanel39.Controls.Add(Me.A58, 2, 0)
        Me.TableLayoutPanel39.Location = New System.Drawing.Point(5, 229)
        Me.TableLayoutPanel39.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel39.Name = "TableLayoutPanel39"
        Me.TableLayoutPanel39.RowCount = 1
        Me.TableLayoutPanel39.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel39.Size = New System.Drawing.Size(296, 37)
        Me.TableLayoutPanel39.TabIndex = 0
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(39, 0)
        Me.Label113.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(20, 17)
        Me.Label113.TabIndex = 6
        Me.Label113.Text = "a."
        '
        'A58
        '
        Me.A58.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A58.BackColor = System.Drawing.Color.Yellow
        Me.A58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A58.Location = New System.Drawing.Point(71, 4)
        Me.A58.Margin = New System.Windows.Forms.Padding(4)
        Me.A58.Name = "A58"
        Me.A58.ReadOnly = True
        Me.A58.Size = New System.Drawing.Size(221, 23)
        Me.A58.TabIndex = 0
        '
        'TableLayoutPanel38
        '
        Me.TableLayoutPanel38.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel38.ColumnCount = 2
        Me.TableLayoutPanel38.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel38.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 88.0!))
        Me.TableLayoutPanel38.Controls.Add(Me.Label89, 0, 0)
        Me.TableLayoutPanel38.Controls.Add(Me.Label111, 1, 0)
        Me.TableLayoutPanel38.Location = New System.Drawing.Point(5, 133)
        Me.TableLayoutPanel38.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel38.Name = "TableLayoutPanel38"
        Me.TableLayoutPanel38.RowCount = 1
        Me.TableLayoutPanel38.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel38.Size = New System.Drawing.Size(296, 53)
        Me.TableLayoutPanel38.TabIndex = 32
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(4, 0)
        Me.Label89.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(24, 17)
        Me.Label89.TabIndex = 0
        Me.Label89.Text = "10"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(39, 0)
        Me.Label111.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(228, 51)
        Me.Label111.TabIndex = 6
        Me.Label111.Text = "Deviden yang Diterima / Diperoleh Wajib Pajak Orang Pribadi Dalam Negeri"
        '
        'TableLayoutPanel32
        '
        Me.TableLayoutPanel32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel32.ColumnCount = 2
        Me.TableLayoutPanel32.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel32.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 88.0!))
        Me.TableLayoutPanel32.Controls.Add(Me.Label115, 0, 0)
        Me.TableLayoutPanel32.Controls.Add(Me.Label116, 1, 0)
        Me.TableLayoutPanel32.Location = New System.Drawing.Point(5, 195)
        Me.TableLayoutPanel32.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel32.Name = "TableLayoutPanel32"
        Me.TableLayoutPanel32.RowCount = 1
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel32.Size = New System.Drawing.Size(296, 25)
        Me.TableLayoutPanel32.TabIndex = 40
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(4, 0)
        Me.Label115.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(24, 17)
        Me.Label115.TabIndex = 0
        Me.Label115.Text = "11"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(39, 0)
        Me.Label116.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(198, 17)
        Me.Label116.TabIndex = 6
        Me.Label116.Text = "Penghasilan Tertentu Lainnya"
        '
        'A67
        '
        Me.A67.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A67.Location = New System.Drawing.Point(412, 321)
        Me.A67.Margin = New System.Windows.Forms.Padding(4)
        Me.A67.Name = "A67"
        Me.A67.Size = New System.Drawing.Size(148, 22)
        Me.A67.TabIndex = 9
        Me.A67.Text = "0"
        Me.A67.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A63
        '
        Me.A63.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A63.Location = New System.Drawing.Point(412, 275)
        Me.A63.Margin = New System.Windows.Forms.Padding(4)
        Me.A63.Name = "A63"
        Me.A63.Size = New System.Drawing.Size(148, 22)
        Me.A63.TabIndex = 5
        Me.A63.Text = "0"
        Me.A63.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A59
        '
        Me.A59.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A59.BackColor = System.Drawing.Color.Yellow
        Me.A59.Location = New System.Drawing.Point(412, 229)
        Me.A59.Margin = New System.Windows.Forms.Padding(4)
        Me.A59.Name = "A59"
        Me.A59.ReadOnly = True
        Me.A59.Size = New System.Drawing.Size(148, 22)
        Me.A59.TabIndex = 1
        Me.A59.Text = "0"
        Me.A59.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A68
        '
        Me.A68.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A68.Location = New System.Drawing.Point(569, 321)
        Me.A68.Margin = New System.Windows.Forms.Padding(4)
        Me.A68.Name = "A68"
        Me.A68.Size = New System.Drawing.Size(54, 22)
        Me.A68.TabIndex = 10
        Me.A68.Text = "0,00"
        Me.A68.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A64
        '
        Me.A64.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A64.Location = New System.Drawing.Point(569, 275)
        Me.A64.Margin = New System.Windows.Forms.Padding(4)
        Me.A64.Name = "A64"
        Me.A64.Size = New System.Drawing.Size(54, 22)
        Me.A64.TabIndex = 6
        Me.A64.Text = "0,00"
        Me.A64.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A60
        '
        Me.A60.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A60.BackColor = System.Drawing.Color.Yellow
        Me.A60.Location = New System.Drawing.Point(569, 229)
        Me.A60.Margin = New System.Windows.Forms.Padding(4)
        Me.A60.Name = "A60"
        Me.A60.ReadOnly = True
        Me.A60.Size = New System.Drawing.Size(54, 22)
        Me.A60.TabIndex = 2
        Me.A60.Text = "0,00"
        Me.A60.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A69
        '
        Me.A69.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A69.Location = New System.Drawing.Point(632, 321)
        Me.A69.Margin = New System.Windows.Forms.Padding(4)
        Me.A69.Name = "A69"
        Me.A69.Size = New System.Drawing.Size(149, 22)
        Me.A69.TabIndex = 11
        Me.A69.Text = "0"
        Me.A69.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A65
        '
        Me.A65.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A65.Location = New System.Drawing.Point(632, 275)
        Me.A65.Margin = New System.Windows.Forms.Padding(4)
        Me.A65.Name = "A65"
        Me.A65.Size = New System.Drawing.Size(149, 22)
        Me.A65.TabIndex = 7
        Me.A65.Text = "0"
        Me.A65.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A61
        '
        Me.A61.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A61.BackColor = System.Drawing.Color.Yellow
        Me.A61.Location = New System.Drawing.Point(632, 229)
        Me.A61.Margin = New System.Windows.Forms.Padding(4)
        Me.A61.Name = "A61"
        Me.A61.ReadOnly = True
        Me.A61.Size = New System.Drawing.Size(149, 22)
        Me.A61.TabIndex = 3
        Me.A61.Text = "0"
        Me.A61.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(310, 129)
        Me.Label104.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(84, 17)
        Me.Label104.TabIndex = 29
        Me.Label104.Text = "411128/419"
        '
        'A55
        '
        Me.A55.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A55.BackColor = System.Drawing.Color.Yellow
        Me.A55.Location = New System.Drawing.Point(412, 133)
        Me.A55.Margin = New System.Windows.Forms.Padding(4)
        Me.A55.Name = "A55"
        Me.A55.ReadOnly = True
        Me.A55.Size = New System.Drawing.Size(148, 22)
        Me.A55.TabIndex = 12
        Me.A55.Text = "0"
        Me.A55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A56
        '
        Me.A56.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A56.BackColor = System.Drawing.Color.Yellow
        Me.A56.Location = New System.Drawing.Point(569, 133)
        Me.A56.Margin = New System.Windows.Forms.Padding(4)
        Me.A56.Name = "A56"
        Me.A56.ReadOnly = True
        Me.A56.Size = New System.Drawing.Size(54, 22)
        Me.A56.TabIndex = 14
        Me.A56.Text = "0,00"
        Me.A56.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A57
        '
        Me.A57.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A57.BackColor = System.Drawing.Color.Yellow
        Me.A57.Location = New System.Drawing.Point(632, 133)
        Me.A57.Margin = New System.Windows.Forms.Padding(4)
        Me.A57.Name = "A57"
        Me.A57.ReadOnly = True
        Me.A57.Size = New System.Drawing.Size(149, 22)
        Me.A57.TabIndex = 13
        Me.A57.Text = "0"
        Me.A57.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A71
        '
        Me.A71.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A71.BackColor = System.Drawing.Color.Yellow
        Me.A71.Location = New System.Drawing.Point(632, 367)
        Me.A71.Margin = New System.Windows.Forms.Padding(4)
        Me.A71.Name = "A71"
        Me.A71.ReadOnly = True
        Me.A71.Size = New System.Drawing.Size(149, 22)
        Me.A71.TabIndex = 13
        Me.A71.Text = "0"
        Me.A71.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(8, 4)
        Me.Label82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(84, 17)
        Me.Label82.TabIndex = 2
        Me.Label82.Text = "Objek Pajak"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel2)
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Controls.Add(Me.Panel3)
        Me.TabPage5.Controls.Add(Me.Label84)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Size = New System.Drawing.Size(809, 695)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Bagian C dan D"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label114)
        Me.Panel2.Controls.Add(Me.A91)
        Me.Panel2.Controls.Add(Me.Label112)
        Me.Panel2.Controls.Add(Me.Label110)
        Me.Panel2.Controls.Add(Me.A90)
        Me.Panel2.Controls.Add(Me.A89)
        Me.Panel2.Controls.Add(Me.A88)
        Me.Panel2.Controls.Add(Me.A87)
        Me.Panel2.Location = New System.Drawing.Point(8, 215)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(785, 180)
        Me.Panel2.TabIndex = 3
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(4, 121)
        Me.Label114.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(91, 17)
        Me.Label114.TabIndex = 9
        Me.Label114.Text = "Tanggal SPT"
        '
        'A91
        '
        Me.A91.Location = New System.Drawing.Point(130, 117)
        Me.A91.Margin = New System.Windows.Forms.Padding(4)
        Me.A91.Mask = "00/00/0000"
        Me.A91.Name = "A91"
        Me.A91.Size = New System.Drawing.Size(164, 22)
        Me.A91.TabIndex = 4
        Me.A91.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(4, 89)
        Me.Label112.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(49, 17)
        Me.Label112.TabIndex = 7
        Me.Label112.Text = "NPWP"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(4, 57)
        Me.Label110.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(45, 17)
        Me.Label110.TabIndex = 6
        Me.Label110.Text = "Nama"
        '
        'A90
        '
        Me.A90.BackColor = System.Drawing.SystemColors.Window
        Me.A90.Location = New System.Drawing.Point(130, 85)
        Me.A90.Margin = New System.Windows.Forms.Padding(4)
        Me.A90.Mask = "00.000.000.0-000.000"
        Me.A90.Name = "A90"
        Me.A90.ReadOnly = True
        Me.A90.Size = New System.Drawing.Size(164, 22)
        Me.A90.TabIndex = 3
        '
        'A89
        '
        Me.A89.BackColor = System.Drawing.SystemColors.Window
        Me.A89.Location = New System.Drawing.Point(130, 53)
        Me.A89.Margin = New System.Windows.Forms.Padding(4)
        Me.A89.Name = "A89"
        Me.A89.ReadOnly = True
        Me.A89.Size = New System.Drawing.Size(644, 22)
        Me.A89.TabIndex = 2
        '
        'A88
        '
        Me.A88.AutoSize = True
        Me.A88.Location = New System.Drawing.Point(309, 7)
        Me.A88.Margin = New System.Windows.Forms.Padding(4)
        Me.A88.Name = "A88"
        Me.A88.Size = New System.Drawing.Size(147, 21)
        Me.A88.TabIndex = 1
        Me.A88.TabStop = True
        Me.A88.Text = "Kuasa Wajib Pajak"
        Me.A88.UseVisualStyleBackColor = True
        '
        'A87
        '
        Me.A87.AutoSize = True
        Me.A87.Checked = True
        Me.A87.Location = New System.Drawing.Point(8, 7)
        Me.A87.Margin = New System.Windows.Forms.Padding(4)
        Me.A87.Name = "A87"
        Me.A87.Size = New System.Drawing.Size(202, 21)
        Me.A87.TabIndex = 0
        Me.A87.TabStop = True
        Me.A87.Text = "Pemotong Pajak / Pimpinan"
        Me.A87.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label95)
        Me.Panel5.Controls.Add(Me.Label117)
        Me.Panel5.Controls.Add(Me.Label118)
        Me.Panel5.Location = New System.Drawing.Point(8, 162)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(785, 54)
        Me.Panel5.TabIndex = 2
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(4, 32)
        Me.Label95.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(355, 17)
        Me.Label95.TabIndex = 2
        Me.Label95.Text = "lampiran-lampirannya adalah benar, lengkap dan jelas."
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(4, 16)
        Me.Label117.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(705, 17)
        Me.Label117.TabIndex = 1
        Me.Label117.Text = "perundang-undangan yang berlaku, saya menyatakan bahwa apa yang telah saya berita" & _
            "hukan di atas beserta"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(4, 0)
        Me.Label118.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(671, 17)
        Me.Label118.TabIndex = 0
        Me.Label118.Text = "Dengan menyadari sepenuhnya akan segala akibatnya termasuk sanksi-sanksi sesuai d" & _
            "engan ketentuan"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label94)
        Me.Panel3.Controls.Add(Me.A75)
        Me.Panel3.Controls.Add(Me.A72)
        Me.Panel3.Controls.Add(Me.A74)
        Me.Panel3.Controls.Add(Me.A73)
        Me.Panel3.Controls.Add(Me.A76)
        Me.Panel3.Controls.Add(Me.Label85)
        Me.Panel3.Controls.Add(Me.A77)
        Me.Panel3.Location = New System.Drawing.Point(8, 23)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(785, 120)
        Me.Panel3.TabIndex = 0
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(523, 66)
        Me.Label94.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(56, 17)
        Me.Label94.TabIndex = 9
        Me.Label94.Text = "Lembar"
        '
        'A75
        '
        Me.A75.AutoSize = True
        Me.A75.Enabled = False
        Me.A75.Location = New System.Drawing.Point(4, 60)
        Me.A75.Margin = New System.Windows.Forms.Padding(4)
        Me.A75.Name = "A75"
        Me.A75.Size = New System.Drawing.Size(421, 21)
        Me.A75.TabIndex = 3
        Me.A75.Text = "3. Bukti Pemotongan / Pemungutan PPh Final Pasal 4 ayat (2)"
        Me.A75.UseVisualStyleBackColor = True
        '
        'A72
        '
        Me.A72.AutoSize = True
        Me.A72.Enabled = False
        Me.A72.Location = New System.Drawing.Point(4, 4)
        Me.A72.Margin = New System.Windows.Forms.Padding(4)
        Me.A72.Name = "A72"
        Me.A72.Size = New System.Drawing.Size(173, 21)
        Me.A72.TabIndex = 0
        Me.A72.Text = "1. Surat Setoran Pajak"
        Me.A72.UseVisualStyleBackColor = True
        '
        'A74
        '
        Me.A74.AutoSize = True
        Me.A74.Enabled = False
        Me.A74.Location = New System.Drawing.Point(4, 32)
        Me.A74.Margin = New System.Windows.Forms.Padding(4)
        Me.A74.Name = "A74"
        Me.A74.Size = New System.Drawing.Size(468, 21)
        Me.A74.TabIndex = 2
        Me.A74.Text = "2. Daftar Bukti Pemotongan / Pemungutan  PPh Final Pasal 4 ayat (2)"
        Me.A74.UseVisualStyleBackColor = True
        '
        'A73
        '
        Me.A73.Location = New System.Drawing.Point(189, 2)
        Me.A73.Margin = New System.Windows.Forms.Padding(4)
        Me.A73.Name = "A73"
        Me.A73.ReadOnly = True
        Me.A73.Size = New System.Drawing.Size(75, 22)
        Me.A73.TabIndex = 1
        Me.A73.Text = "0"
        Me.A73.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A76
        '
        Me.A76.Location = New System.Drawing.Point(439, 60)
        Me.A76.Margin = New System.Windows.Forms.Padding(4)
        Me.A76.Name = "A76"
        Me.A76.ReadOnly = True
        Me.A76.Size = New System.Drawing.Size(75, 22)
        Me.A76.TabIndex = 4
        Me.A76.Text = "0"
        Me.A76.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(274, 5)
        Me.Label85.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(56, 17)
        Me.Label85.TabIndex = 7
        Me.Label85.Text = "Lembar"
        '
        'A77
        '
        Me.A77.AutoSize = True
        Me.A77.Location = New System.Drawing.Point(4, 92)
        Me.A77.Margin = New System.Windows.Forms.Padding(4)
        Me.A77.Name = "A77"
        Me.A77.Size = New System.Drawing.Size(175, 21)
        Me.A77.TabIndex = 5
        Me.A77.Text = "4. Surat Kuasa Khusus"
        Me.A77.UseVisualStyleBackColor = True
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(8, 4)
        Me.Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(67, 17)
        Me.Label84.TabIndex = 1
        Me.Label84.Text = "Lampiran"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(621, 750)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 28)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Refresh"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(729, 750)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "     Simpan"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FormulirI1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(849, 789)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormulirI1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Surat Pemberitahuan (SPT) Masa PPh Final Pasal 4 Ayat (2)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel17.PerformLayout()
        Me.TableLayoutPanel27.ResumeLayout(False)
        Me.TableLayoutPanel27.PerformLayout()
        Me.TableLayoutPanel26.ResumeLayout(False)
        Me.TableLayoutPanel26.PerformLayout()
        Me.TableLayoutPanel24.ResumeLayout(False)
        Me.TableLayoutPanel24.PerformLayout()
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.TableLayoutPanel23.PerformLayout()
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel18.PerformLayout()
        Me.TableLayoutPanel19.ResumeLayout(False)
        Me.TableLayoutPanel19.PerformLayout()
        Me.TableLayoutPanel20.ResumeLayout(False)
        Me.TableLayoutPanel20.PerformLayout()
        Me.TableLayoutPanel21.ResumeLayout(False)
        Me.TableLayoutPanel21.PerformLayout()
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel22.PerformLayout()
        Me.TableLayoutPanel25.ResumeLayout(False)
        Me.TableLayoutPanel25.PerformLayout()
        Me.TableLayoutPanel28.ResumeLayout(False)
        Me.TableLayoutPanel28.PerformLayout()
        Me.TableLayoutPanel29.ResumeLayout(False)
        Me.TableLayoutPanel29.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TableLayoutPanel30.ResumeLayout(False)
        Me.TableLayoutPanel30.PerformLayout()
        Me.TableLayoutPanel35.ResumeLayout(False)
        Me.TableLayoutPanel35.PerformLayout()
        Me.TableLayoutPanel31.ResumeLayout(False)
        Me.TableLayoutPanel31.PerformLayout()
        Me.TableLayoutPanel36.ResumeLayout(False)
        Me.TableLayoutPanel36.PerformLayout()
        Me.TableLayoutPanel39.ResumeLayout(False)
        Me.TableLayoutPanel39.PerformLayout()
        Me.TableLayoutPanel38.ResumeLayout(False)
        Me.TableLayoutPanel38.PerformLayout()
        Me.TableLayoutPanel32.ResumeLayout(False)
        Me.TableLayoutPanel32.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
