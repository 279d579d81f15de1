Namespace PPh42
Partial Class FormulirI1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.A34.Location = New System.Drawing.Point(409, 183)
        Me.A34.Margin = New System.Windows.Forms.Padding(4)
        Me.A34.Name = "A34"
        Me.A34.ReadOnly = True
        Me.A34.Size = New System.Drawing.Size(147, 22)
        Me.A34.TabIndex = 10
        Me.A34.Text = "0"
        Me.A34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A37
        '
        Me.A37.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A37.BackColor = System.Drawing.Color.Yellow
        Me.A37.Location = New System.Drawing.Point(409, 263)
        Me.A37.Margin = New System.Windows.Forms.Padding(4)
        Me.A37.Name = "A37"
        Me.A37.ReadOnly = True
        Me.A37.Size = New System.Drawing.Size(147, 22)
        Me.A37.TabIndex = 12
        Me.A37.Text = "0"
        Me.A37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A33
        '
        Me.A33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A33.BackColor = System.Drawing.Color.Yellow
        Me.A33.Location = New System.Drawing.Point(628, 137)
        Me.A33.Margin = New System.Windows.Forms.Padding(4)
        Me.A33.Name = "A33"
        Me.A33.ReadOnly = True
        Me.A33.Size = New System.Drawing.Size(148, 22)
        Me.A33.TabIndex = 9
        Me.A33.Text = "0"
        Me.A33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A36
        '
        Me.A36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A36.BackColor = System.Drawing.Color.Yellow
        Me.A36.Location = New System.Drawing.Point(628, 183)
        Me.A36.Margin = New System.Windows.Forms.Padding(4)
        Me.A36.Name = "A36"
        Me.A36.ReadOnly = True
        Me.A36.Size = New System.Drawing.Size(148, 22)
        Me.A36.TabIndex = 11
        Me.A36.Text = "0"
        Me.A36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A45
        '
        Me.A45.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A45.BackColor = System.Drawing.Color.Yellow
        Me.A45.Location = New System.Drawing.Point(628, 389)
        Me.A45.Margin = New System.Windows.Forms.Padding(4)
        Me.A45.Name = "A45"
        Me.A45.ReadOnly = True
        Me.A45.Size = New System.Drawing.Size(148, 22)
        Me.A45.TabIndex = 17
        Me.A45.Text = "0"
        Me.A45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A48
        '
        Me.A48.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A48.BackColor = System.Drawing.Color.Yellow
        Me.A48.Location = New System.Drawing.Point(628, 435)
        Me.A48.Margin = New System.Windows.Forms.Padding(4)
        Me.A48.Name = "A48"
        Me.A48.ReadOnly = True
        Me.A48.Size = New System.Drawing.Size(148, 22)
        Me.A48.TabIndex = 19
        Me.A48.Text = "0"
        Me.A48.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A51
        '
        Me.A51.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A51.BackColor = System.Drawing.Color.Yellow
        Me.A51.Location = New System.Drawing.Point(628, 481)
        Me.A51.Margin = New System.Windows.Forms.Padding(4)
        Me.A51.Name = "A51"
        Me.A51.ReadOnly = True
        Me.A51.Size = New System.Drawing.Size(148, 22)
        Me.A51.TabIndex = 21
        Me.A51.Text = "0"
        Me.A51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A44
        '
        Me.A44.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A44.BackColor = System.Drawing.Color.Yellow
        Me.A44.Location = New System.Drawing.Point(565, 389)
        Me.A44.Margin = New System.Windows.Forms.Padding(4)
        Me.A44.Name = "A44"
        Me.A44.ReadOnly = True
        Me.A44.Size = New System.Drawing.Size(54, 22)
        Me.A44.TabIndex = 4
        Me.A44.Text = "0,00"
        Me.A44.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A47
        '
        Me.A47.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A47.BackColor = System.Drawing.Color.Yellow
        Me.A47.Location = New System.Drawing.Point(565, 435)
        Me.A47.Margin = New System.Windows.Forms.Padding(4)
        Me.A47.Name = "A47"
        Me.A47.ReadOnly = True
        Me.A47.Size = New System.Drawing.Size(54, 22)
        Me.A47.TabIndex = 5
        Me.A47.Text = "0,00"
        Me.A47.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A50
        '
        Me.A50.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A50.BackColor = System.Drawing.Color.Yellow
        Me.A50.Location = New System.Drawing.Point(565, 481)
        Me.A50.Margin = New System.Windows.Forms.Padding(4)
        Me.A50.Name = "A50"
        Me.A50.ReadOnly = True
        Me.A50.Size = New System.Drawing.Size(54, 22)
        Me.A50.TabIndex = 6
        Me.A50.Text = "0,00"
        Me.A50.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(308, 1)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(64, 17)
        Me.Label53.TabIndex = 24
        Me.Label53.Text = "KAP/KJS"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(409, 1)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(115, 17)
        Me.Label54.TabIndex = 25
        Me.Label54.Text = "Nilai Objek Pajak"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(565, 1)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(37, 17)
        Me.Label55.TabIndex = 26
        Me.Label55.Text = "Tarif"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(628, 1)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(142, 50)
        Me.Label56.TabIndex = 27
        Me.Label56.Text = "PPh yang Dipotong / Dipungut / Disetor Sendiri"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(308, 133)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(84, 17)
        Me.Label57.TabIndex = 29
        Me.Label57.Text = "411128/409"
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel18.ColumnCount = 2
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 88.0!))
        Me.TableLayoutPanel18.Controls.Add(Me.Label58, 0, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.Label59, 1, 0)
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(5, 69)
        Me.TableLayoutPanel18.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 1
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(294, 25)
        Me.TableLayoutPanel18.TabIndex = 31
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(4, 0)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(16, 17)
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "6"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(39, 0)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(108, 17)
        Me.Label59.TabIndex = 6
        Me.Label59.Text = "Jasa Konstruksi"
        '
        'TableLayoutPanel19
        '
        Me.TableLayoutPanel19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel19.ColumnCount = 4
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.84337!))
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 67.46988!))
        Me.TableLayoutPanel19.Controls.Add(Me.Label60, 2, 0)
        Me.TableLayoutPanel19.Controls.Add(Me.Label61, 3, 0)
        Me.TableLayoutPanel19.Location = New System.Drawing.Point(5, 137)
        Me.TableLayoutPanel19.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        Me.TableLayoutPanel19.RowCount = 1
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel19.Size = New System.Drawing.Size(294, 37)
        Me.TableLayoutPanel19.TabIndex = 33
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(68, 0)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(21, 17)
        Me.Label60.TabIndex = 28
        Me.Label60.Text = "1)"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(99, 0)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(165, 34)
        Me.Label61.TabIndex = 30
        Me.Label61.Text = "Pengguna Jasa sebagai Pemotong PPh"
        '
        'TableLayoutPanel20
        '
        Me.TableLayoutPanel20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel20.ColumnCount = 4
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.84337!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 67.46988!))
        Me.TableLayoutPanel20.Controls.Add(Me.Label62, 2, 0)
        Me.TableLayoutPanel20.Controls.Add(Me.Label63, 3, 0)
        Me.TableLayoutPanel20.Location = New System.Drawing.Point(5, 183)
        Me.TableLayoutPanel20.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        Me.TableLayoutPanel20.RowCount = 1
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel20.Size = New System.Drawing.Size(294, 37)
        Me.TableLayoutPanel20.TabIndex = 34
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(68, 0)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(21, 17)
        Me.Label62.TabIndex = 28
        Me.Label62.Text = "2)"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(99, 0)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(140, 34)
        Me.Label63.TabIndex = 30
        Me.Label63.Text = "Penyedia Jasa yang Menyetor Sendiri"
        '
        'TableLayoutPanel21
        '
        Me.TableLayoutPanel21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel21.ColumnCount = 3
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.14458!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 77.10844!))
        Me.TableLayoutPanel21.Controls.Add(Me.Label64, 1, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.Label65, 2, 0)
        Me.TableLayoutPanel21.Location = New System.Drawing.Point(5, 103)
        Me.TableLayoutPanel21.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel21.Name = "TableLayoutPanel21"
        Me.TableLayoutPanel21.RowCount = 1
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel21.Size = New System.Drawing.Size(294, 25)
        Me.TableLayoutPanel21.TabIndex = 32
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(39, 0)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(20, 17)
        Me.Label64.TabIndex = 6
        Me.Label64.Text = "a."
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(71, 0)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(163, 17)
        Me.Label65.TabIndex = 28
        Me.Label65.Text = "Perencanaan Konstruksi"
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel22.ColumnCount = 3
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.84337!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 77.40964!))
        Me.TableLayoutPanel22.Controls.Add(Me.Label66, 1, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.Label67, 2, 0)
        Me.TableLayoutPanel22.Location = New System.Drawing.Point(5, 229)
        Me.TableLayoutPanel22.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        Me.TableLayoutPanel22.RowCount = 1
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel22.Size = New System.Drawing.Size(294, 25)
        Me.TableLayoutPanel22.TabIndex = 35
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(39, 0)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(20, 17)
        Me.Label66.TabIndex = 6
        Me.Label66.Text = "b."
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(70, 0)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(160, 17)
        Me.Label67.TabIndex = 28
        Me.Label67.Text = "Pelaksanaan Konstruksi"
        '
        'TableLayoutPanel25
        '
        Me.TableLayoutPanel25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel25.ColumnCount = 3
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.84337!))
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 77.40964!))
        Me.TableLayoutPanel25.Controls.Add(Me.Label72, 1, 0)
        Me.TableLayoutPanel25.Controls.Add(Me.Label73, 2, 0)
        Me.TableLayoutPanel25.Location = New System.Drawing.Point(5, 355)
        Me.TableLayoutPanel25.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel25.Name = "TableLayoutPanel25"
        Me.TableLayoutPanel25.RowCount = 1
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel25.Size = New System.Drawing.Size(294, 25)
        Me.TableLayoutPanel25.TabIndex = 43
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(39, 0)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(19, 17)
        Me.Label72.TabIndex = 6
        Me.Label72.Text = "c."
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(70, 0)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(143, 17)
        Me.Label73.TabIndex = 28
        Me.Label73.Text = "Pengawas Konstruksi"
        '
        'TableLayoutPanel28
        '
        Me.TableLayoutPanel28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel28.ColumnCount = 2
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 88.0!))
        Me.TableLayoutPanel28.Controls.Add(Me.Label78, 0, 0)
        Me.TableLayoutPanel28.Controls.Add(Me.Label79, 1, 0)
        Me.TableLayoutPanel28.Location = New System.Drawing.Point(5, 481)
        Me.TableLayoutPanel28.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel28.Name = "TableLayoutPanel28"
        Me.TableLayoutPanel28.RowCount = 1
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel28.Size = New System.Drawing.Size(294, 55)
        Me.TableLayoutPanel28.TabIndex = 46
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(4, 0)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(16, 17)
        Me.Label78.TabIndex = 0
        Me.Label78.Text = "7"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(39, 0)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(193, 51)
        Me.Label79.TabIndex = 6
        Me.Label79.Text = "Wajib Pajak yang Melakukan Pengalihan Hak atas Tanah/Bangunan"
        '
        'TableLayoutPanel29
        '
        Me.TableLayoutPanel29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel29.ColumnCount = 2
        Me.TableLayoutPanel29.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel29.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 88.0!))
        Me.TableLayoutPanel29.Controls.Add(Me.Label80, 0, 0)
        Me.TableLayoutPanel29.Controls.Add(Me.Label81, 1, 0)
        Me.TableLayoutPanel29.Location = New System.Drawing.Point(5, 545)
        Me.TableLayoutPanel29.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel29.Name = "TableLayoutPanel29"
        Me.TableLayoutPanel29.RowCount = 1
        Me.TableLayoutPanel29.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel29.Size = New System.Drawing.Size(294, 55)
        Me.TableLayoutPanel29.TabIndex = 47
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(4, 0)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(20, 17)
        Me.Label80.TabIndex = 0
        Me.Label80.Text = "8."
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(39, 0)
        Me.Label81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(246, 51)
        Me.Label81.TabIndex = 6
        Me.Label81.Text = "Bunga Simpanan yang Dibayarkan oleh Koperasi kepada Anggota Wajib Pajak Orang Pri" &
    "badi"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(308, 179)
        Me.Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(84, 17)
        Me.Label86.TabIndex = 50
        Me.Label86.Text = "411128/409"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(308, 385)
        Me.Label90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(84, 17)
        Me.Label90.TabIndex = 53
        Me.Label90.Text = "411128/409"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(308, 431)
        Me.Label91.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(84, 17)
        Me.Label91.TabIndex = 55
        Me.Label91.Text = "411128/409"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(308, 477)
        Me.Label92.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(84, 17)
        Me.Label92.TabIndex = 56
        Me.Label92.Text = "411128/402"
        '
        'A40
        '
        Me.A40.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A40.BackColor = System.Drawing.Color.Yellow
        Me.A40.Location = New System.Drawing.Point(409, 309)
        Me.A40.Margin = New System.Windows.Forms.Padding(4)
        Me.A40.Name = "A40"
        Me.A40.ReadOnly = True
        Me.A40.Size = New System.Drawing.Size(147, 22)
        Me.A40.TabIndex = 14
        Me.A40.Text = "0"
        Me.A40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A41
        '
        Me.A41.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A41.BackColor = System.Drawing.Color.Yellow
        Me.A41.Location = New System.Drawing.Point(565, 309)
        Me.A41.Margin = New System.Windows.Forms.Padding(4)
        Me.A41.Name = "A41"
        Me.A41.ReadOnly = True
        Me.A41.Size = New System.Drawing.Size(54, 22)
        Me.A41.TabIndex = 3
        Me.A41.Text = "0,00"
        Me.A41.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A38
        '
        Me.A38.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A38.BackColor = System.Drawing.Color.Yellow
        Me.A38.Location = New System.Drawing.Point(565, 263)
        Me.A38.Margin = New System.Windows.Forms.Padding(4)
        Me.A38.Name = "A38"
        Me.A38.ReadOnly = True
        Me.A38.Size = New System.Drawing.Size(54, 22)
        Me.A38.TabIndex = 2
        Me.A38.Text = "0,00"
        Me.A38.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A42
        '
        Me.A42.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A42.BackColor = System.Drawing.Color.Yellow
        Me.A42.Location = New System.Drawing.Point(628, 309)
        Me.A42.Margin = New System.Windows.Forms.Padding(4)
        Me.A42.Name = "A42"
        Me.A42.ReadOnly = True
        Me.A42.Size = New System.Drawing.Size(148, 22)
        Me.A42.TabIndex = 15
        Me.A42.Text = "0"
        Me.A42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A39
        '
        Me.A39.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A39.BackColor = System.Drawing.Color.Yellow
        Me.A39.Location = New System.Drawing.Point(628, 263)
        Me.A39.Margin = New System.Windows.Forms.Padding(4)
        Me.A39.Name = "A39"
        Me.A39.ReadOnly = True
        Me.A39.Size = New System.Drawing.Size(148, 22)
        Me.A39.TabIndex = 13
        Me.A39.Text = "0"
        Me.A39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(308, 305)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(84, 17)
        Me.Label88.TabIndex = 52
        Me.Label88.Text = "411128/409"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(308, 259)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(84, 17)
        Me.Label87.TabIndex = 51
        Me.Label87.Text = "411128/409"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(308, 541)
        Me.Label93.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(84, 17)
        Me.Label93.TabIndex = 57
        Me.Label93.Text = "411128/417"
        '
        'A52
        '
        Me.A52.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A52.BackColor = System.Drawing.Color.Yellow
        Me.A52.Location = New System.Drawing.Point(409, 545)
        Me.A52.Margin = New System.Windows.Forms.Padding(4)
        Me.A52.Name = "A52"
        Me.A52.ReadOnly = True
        Me.A52.Size = New System.Drawing.Size(147, 22)
        Me.A52.TabIndex = 22
        Me.A52.Text = "0"
        Me.A52.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A53
        '
        Me.A53.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A53.BackColor = System.Drawing.Color.Yellow
        Me.A53.Location = New System.Drawing.Point(565, 545)
        Me.A53.Margin = New System.Windows.Forms.Padding(4)
        Me.A53.Name = "A53"
        Me.A53.ReadOnly = True
        Me.A53.Size = New System.Drawing.Size(54, 22)
        Me.A53.TabIndex = 7
        Me.A53.Text = "0,00"
        Me.A53.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A54
        '
        Me.A54.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A54.BackColor = System.Drawing.Color.Yellow
        Me.A54.Location = New System.Drawing.Point(628, 545)
        Me.A54.Margin = New System.Windows.Forms.Padding(4)
        Me.A54.Name = "A54"
        Me.A54.ReadOnly = True
        Me.A54.Size = New System.Drawing.Size(148, 22)
        Me.A54.TabIndex = 23
        Me.A54.Text = "0"
        Me.A54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(8, 4)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(84, 17)
        Me.Label51.TabIndex = 1
        Me.Label51.Text = "Objek Pajak"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel30)
        Me.TabPage4.Controls.Add(Me.Label82)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Size = New System.Drawing.Size(809, 695)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Bagian B (9 - 10)"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel30
        '
        Me.TableLayoutPanel30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel30.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel30.ColumnCount = 5
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel30.Controls.Add(Me.TextBox3, 4, 2)
        Me.TableLayoutPanel30.Controls.Add(Me.TextBox2, 2, 2)
        Me.TableLayoutPanel30.Controls.Add(Me.A71, 4, 8)
        Me.TableLayoutPanel30.Controls.Add(Me.TextBox1, 3, 2)
        Me.TableLayoutPanel30.Controls.Add(Me.Label97, 0, 8)
        Me.TableLayoutPanel30.Controls.Add(Me.Label99, 0, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.Label100, 1, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.Label101, 2, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.Label102, 3, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.Label103, 4, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.TableLayoutPanel35, 0, 2)
        Me.TableLayoutPanel30.Controls.Add(Me.TableLayoutPanel31, 0, 7)
        Me.TableLayoutPanel30.Controls.Add(Me.TableLayoutPanel36, 0, 6)
        Me.TableLayoutPanel30.Controls.Add(Me.TableLayoutPanel39, 0, 5)
        Me.TableLayoutPanel30.Controls.Add(Me.TableLayoutPanel38, 0, 3)
        Me.TableLayoutPanel30.Controls.Add(Me.TableLayoutPanel32, 0, 4)
        Me.TableLayoutPanel30.Controls.Add(Me.A67, 2, 7)
        Me.TableLayoutPanel30.Controls.Add(Me.A63, 2, 6)
        Me.TableLayoutPanel30.Controls.Add(Me.A59, 2, 5)
        Me.TableLayoutPanel30.Controls.Add(Me.A68, 3, 7)
        Me.TableLayoutPanel30.Controls.Add(Me.A64, 3, 6)
        Me.TableLayoutPanel30.Controls.Add(Me.A60, 3, 5)
        Me.TableLayoutPanel30.Controls.Add(Me.A69, 4, 7)
        Me.TableLayoutPanel30.Controls.Add(Me.A65, 4, 6)
        Me.TableLayoutPanel30.Controls.Add(Me.A61, 4, 5)
        Me.TableLayoutPanel30.Controls.Add(Me.Label104, 1, 3)
        Me.TableLayoutPanel30.Controls.Add(Me.A55, 2, 3)
        Me.TableLayoutPanel30.Controls.Add(Me.A56, 3, 3)
        Me.TableLayoutPanel30.Controls.Add(Me.A57, 4, 3)
        Me.TableLayoutPanel30.Controls.Add(Me.A70, 2, 8)
        Me.TableLayoutPanel30.Location = New System.Drawing.Point(8, 23)
        Me.TableLayoutPanel30.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel30.Name = "TableLayoutPanel30"
        Me.TableLayoutPanel30.RowCount = 9
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel30.Size = New System.Drawing.Size(786, 393)
        Me.TableLayoutPanel30.TabIndex = 3
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BackColor = System.Drawing.Color.Yellow
        Me.TextBox3.Location = New System.Drawing.Point(632, 69)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(149, 22)
        Me.TextBox3.TabIndex = 14
        Me.TextBox3.Text = "0"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BackColor = System.Drawing.Color.Yellow
        Me.TextBox2.Location = New System.Drawing.Point(412, 69)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(148, 22)
        Me.TextBox2.TabIndex = 13
        Me.TextBox2.Text = "0"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A70
        '
        Me.A70.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A70.BackColor = System.Drawing.Color.Yellow
        Me.A70.Location = New System.Drawing.Point(412, 367)
        Me.A70.Margin = New System.Windows.Forms.Padding(4)
        Me.A70.Name = "A70"
        Me.A70.ReadOnly = True
        Me.A70.Size = New System.Drawing.Size(148, 22)
        Me.A70.TabIndex = 12
        Me.A70.Text = "0"
        Me.A70.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.Color.Yellow
        Me.TextBox1.Location = New System.Drawing.Point(569, 69)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(54, 22)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "0,00"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(5, 363)
        Me.Label97.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(63, 17)
        Me.Label97.TabIndex = 39
        Me.Label97.Text = "JUMLAH"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(5, 1)
        Me.Label99.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(50, 17)
        Me.Label99.TabIndex = 0
        Me.Label99.Text = "Uraian"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(310, 1)
        Me.Label100.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(64, 17)
        Me.Label100.TabIndex = 24
        Me.Label100.Text = "KAP/KJS"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(412, 1)
        Me.Label101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(115, 17)
        Me.Label101.TabIndex = 25
        Me.Label101.Text = "Nilai Objek Pajak"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(569, 1)
        Me.Label102.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(37, 17)
        Me.Label102.TabIndex = 26
        Me.Label102.Text = "Tarif"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(632, 1)
        Me.Label103.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(142, 50)
        Me.Label103.TabIndex = 27
        Me.Label103.Text = "PPh yang Dipotong / Dipungut / Disetor Sendiri"
        '
        'TableLayoutPanel35
        '
        Me.TableLayoutPanel35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel35.ColumnCount = 2
        Me.TableLayoutPanel35.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel35.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 88.0!))
        Me.TableLayoutPanel35.Controls.Add(Me.Label105, 0, 0)
        Me.TableLayoutPanel35.Controls.Add(Me.Label106, 1, 0)
        Me.TableLayoutPanel35.Location = New System.Drawing.Point(5, 69)
        Me.TableLayoutPanel35.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel35.Name = "TableLayoutPanel35"
        Me.TableLayoutPanel35.RowCount = 1
        Me.TableLayoutPanel35.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel35.Size = New System.Drawing.Size(296, 55)
        Me.TableLayoutPanel35.TabIndex = 31
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(4, 0)
        Me.Label105.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(16, 17)
        Me.Label105.TabIndex = 0
        Me.Label105.Text = "9"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(39, 0)
        Me.Label106.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(235, 51)
        Me.Label106.TabIndex = 6
        Me.Label106.Text = "Transaksi Derivatif Berupa Kontrak Berjangka yang Diperdagangkan di Bursa"
        '
        'TableLayoutPanel31
        '
        Me.TableLayoutPanel31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel31.ColumnCount = 3
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.14458!))
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 77.10844!))
        Me.TableLayoutPanel31.Controls.Add(Me.Label83, 1, 0)
        Me.TableLayoutPanel31.Controls.Add(Me.A66, 2, 0)
        Me.TableLayoutPanel31.Location = New System.Drawing.Point(5, 321)
        Me.TableLayoutPanel31.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel31.Name = "TableLayoutPanel31"
        Me.TableLayoutPanel31.RowCount = 1
        Me.TableLayoutPanel31.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel31.Size = New System.Drawing.Size(296, 37)
        Me.TableLayoutPanel31.TabIndex = 8
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(39, 0)
        Me.Label83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(19, 17)
        Me.Label83.TabIndex = 6
        Me.Label83.Text = "c."
        '
        'A66
        '
        Me.A66.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A66.Location = New System.Drawing.Point(71, 4)
        Me.A66.Margin = New System.Windows.Forms.Padding(4)
        Me.A66.Name = "A66"
        Me.A66.Size = New System.Drawing.Size(221, 23)
        Me.A66.TabIndex = 0
        '
        'TableLayoutPanel36
        '
        Me.TableLayoutPanel36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel36.ColumnCount = 3
        Me.TableLayoutPanel36.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel36.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.84337!))
        Me.TableLayoutPanel36.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 77.40964!))
        Me.TableLayoutPanel36.Controls.Add(Me.Label107, 1, 0)
        Me.TableLayoutPanel36.Controls.Add(Me.A62, 2, 0)
        Me.TableLayoutPanel36.Location = New System.Drawing.Point(5, 275)
        Me.TableLayoutPanel36.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel36.Name = "TableLayoutPanel36"
        Me.TableLayoutPanel36.RowCount = 1
        Me.TableLayoutPanel36.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel36.Size = New System.Drawing.Size(296, 37)
        Me.TableLayoutPanel36.TabIndex = 4
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(39, 0)
        Me.Label107.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(20, 17)
        Me.Label107.TabIndex = 6
        Me.Label107.Text = "b."
        '
        'A62
        '
        Me.A62.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A62.Location = New System.Drawing.Point(71, 4)
        Me.A62.Margin = New System.Windows.Forms.Padding(4)
        Me.A62.Name = "A62"
        Me.A62.Size = New System.Drawing.Size(221, 22)
        Me.A62.TabIndex = 0

    End Sub
End Class
End Namespace
