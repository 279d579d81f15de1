Namespace PPh42
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bp5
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Bp5))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.A2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.A1 = New System.Windows.Forms.TextBox()
        Me.A5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.A6 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.A26 = New System.Windows.Forms.ComboBox()
        Me.A14 = New System.Windows.Forms.ComboBox()
        Me.A22 = New System.Windows.Forms.ComboBox()
        Me.A18 = New System.Windows.Forms.ComboBox()
        Me.A10 = New System.Windows.Forms.ComboBox()
        Me.A38 = New System.Windows.Forms.TextBox()
        Me.A37 = New System.Windows.Forms.TextBox()
        Me.A35 = New System.Windows.Forms.TextBox()
        Me.A13 = New System.Windows.Forms.TextBox()
        Me.A9 = New System.Windows.Forms.TextBox()
        Me.A31 = New System.Windows.Forms.TextBox()
        Me.A34 = New System.Windows.Forms.TextBox()
        Me.A33 = New System.Windows.Forms.TextBox()
        Me.A12 = New System.Windows.Forms.TextBox()
        Me.A28 = New System.Windows.Forms.TextBox()
        Me.A24 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.A16 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.A8 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.A20 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.A7 = New System.Windows.Forms.TextBox()
        Me.A11 = New System.Windows.Forms.TextBox()
        Me.A15 = New System.Windows.Forms.TextBox()
        Me.A19 = New System.Windows.Forms.TextBox()
        Me.A23 = New System.Windows.Forms.TextBox()
        Me.A27 = New System.Windows.Forms.TextBox()
        Me.A30 = New System.Windows.Forms.TextBox()
        Me.A17 = New System.Windows.Forms.TextBox()
        Me.A21 = New System.Windows.Forms.TextBox()
        Me.A25 = New System.Windows.Forms.TextBox()
        Me.A29 = New System.Windows.Forms.TextBox()
        Me.A32 = New System.Windows.Forms.TextBox()
        Me.A36 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.A39 = New System.Windows.Forms.MaskedTextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.A40 = New System.Windows.Forms.MaskedTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.A41 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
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
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.5!))
        Me.TableLayoutPanel1.Controls.Add(Me.A26, 5, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.A14, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.A22, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.A18, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.A10, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.A38, 4, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.A37, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.A35, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.A13, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.A9, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.A31, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.A34, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.A33, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.A12, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.A28, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.A24, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.A16, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.A8, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.A20, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label26, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label27, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.A7, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.A11, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.A15, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.A19, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.A23, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.A27, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.A30, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.A17, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.A21, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.A25, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.A29, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.A32, 4, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.A36, 4, 9)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(22, 178)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 11
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.75!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.75!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.75!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.75!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.75!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.75!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.75!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.75!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(897, 477)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'A26
        '
        Me.A26.FormattingEnabled = True
        Me.A26.Items.AddRange(New Object() {"DN", "LN"})
        Me.A26.Location = New System.Drawing.Point(831, 270)
        Me.A26.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A26.Name = "A26"
        Me.A26.Size = New System.Drawing.Size(56, 28)
        Me.A26.TabIndex = 19
        '
        'A14
        '
        Me.A14.FormattingEnabled = True
        Me.A14.Items.AddRange(New Object() {"DN", "LN"})
        Me.A14.Location = New System.Drawing.Point(831, 135)
        Me.A14.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A14.Name = "A14"
        Me.A14.Size = New System.Drawing.Size(56, 28)
        Me.A14.TabIndex = 7
        '
        'A22
        '
        Me.A22.FormattingEnabled = True
        Me.A22.Items.AddRange(New Object() {"DN", "LN"})
        Me.A22.Location = New System.Drawing.Point(831, 229)
        Me.A22.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A22.Name = "A22"
        Me.A22.Size = New System.Drawing.Size(56, 28)
        Me.A22.TabIndex = 15
        '
        'A18
        '
        Me.A18.FormattingEnabled = True
        Me.A18.Items.AddRange(New Object() {"DN", "LN"})
        Me.A18.Location = New System.Drawing.Point(831, 182)
        Me.A18.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A18.Name = "A18"
        Me.A18.Size = New System.Drawing.Size(56, 28)
        Me.A18.TabIndex = 11
        '
        'A10
        '
        Me.A10.FormattingEnabled = True
        Me.A10.Items.AddRange(New Object() {"DN", "LN"})
        Me.A10.Location = New System.Drawing.Point(831, 94)
        Me.A10.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A10.Name = "A10"
        Me.A10.Size = New System.Drawing.Size(56, 28)
        Me.A10.TabIndex = 3
        '
        'A38
        '
        Me.A38.BackColor = System.Drawing.Color.Yellow
        Me.A38.Location = New System.Drawing.Point(608, 434)
        Me.A38.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A38.Name = "A38"
        Me.A38.ReadOnly = True
        Me.A38.Size = New System.Drawing.Size(210, 26)
        Me.A38.TabIndex = 31
        Me.A38.Text = "0"
        Me.A38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A37
        '
        Me.A37.BackColor = System.Drawing.Color.Yellow
        Me.A37.Location = New System.Drawing.Point(318, 434)
        Me.A37.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A37.Name = "A37"
        Me.A37.ReadOnly = True
        Me.A37.Size = New System.Drawing.Size(210, 26)
        Me.A37.TabIndex = 30
        Me.A37.Text = "0"
        Me.A37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A35
        '
        Me.A35.Location = New System.Drawing.Point(541, 393)
        Me.A35.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A35.Name = "A35"
        Me.A35.Size = New System.Drawing.Size(55, 26)
        Me.A35.TabIndex = 28
        Me.A35.Text = "0,00"
        Me.A35.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A13
        '
        Me.A13.Location = New System.Drawing.Point(608, 135)
        Me.A13.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A13.Name = "A13"
        Me.A13.Size = New System.Drawing.Size(210, 26)
        Me.A13.TabIndex = 6
        Me.A13.Text = "0"
        Me.A13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A9
        '
        Me.A9.Location = New System.Drawing.Point(608, 94)
        Me.A9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A9.Name = "A9"
        Me.A9.Size = New System.Drawing.Size(210, 26)
        Me.A9.TabIndex = 2
        Me.A9.Text = "0"
        Me.A9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A31
        '
        Me.A31.Location = New System.Drawing.Point(541, 352)
        Me.A31.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A31.Name = "A31"
        Me.A31.Size = New System.Drawing.Size(55, 26)
        Me.A31.TabIndex = 24
        Me.A31.Text = "0,00"
        Me.A31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A34
        '
        Me.A34.Location = New System.Drawing.Point(318, 393)
        Me.A34.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A34.Name = "A34"
        Me.A34.Size = New System.Drawing.Size(210, 26)
        Me.A34.TabIndex = 27
        Me.A34.Text = "0"
        Me.A34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A33
        '
        Me.A33.Location = New System.Drawing.Point(50, 393)
        Me.A33.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A33.Name = "A33"
        Me.A33.Size = New System.Drawing.Size(254, 26)
        Me.A33.TabIndex = 26
        '
        'A12
        '
        Me.A12.Location = New System.Drawing.Point(541, 135)
        Me.A12.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A12.Name = "A12"
        Me.A12.Size = New System.Drawing.Size(55, 26)
        Me.A12.TabIndex = 5
        Me.A12.Text = "0,00"
        Me.A12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A28
        '
        Me.A28.Location = New System.Drawing.Point(541, 311)
        Me.A28.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A28.Name = "A28"
        Me.A28.Size = New System.Drawing.Size(55, 26)
        Me.A28.TabIndex = 21
        Me.A28.Text = "0,00"
        Me.A28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A24
        '
        Me.A24.Location = New System.Drawing.Point(541, 270)
        Me.A24.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A24.Name = "A24"
        Me.A24.Size = New System.Drawing.Size(55, 26)
        Me.A24.TabIndex = 17
        Me.A24.Text = "0,00"
        Me.A24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'A16
        '
        Me.A16.Location = New System.Drawing.Point(541, 182)
        Me.A16.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A16.Name = "A16"
        Me.A16.Size = New System.Drawing.Size(55, 26)
        Me.A16.TabIndex = 9
        Me.A16.Text = "0,00"
        Me.A16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(50, 1)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(162, 20)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Jenis Penghasilan"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(318, 1)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(198, 40)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Jumlah Bruto Bunga / Diskonto / Jasa Giro"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(541, 1)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 20)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Tarif"
        '
        'A8
        '
        Me.A8.Location = New System.Drawing.Point(541, 94)
        Me.A8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A8.Name = "A8"
        Me.A8.Size = New System.Drawing.Size(55, 26)
        Me.A8.TabIndex = 1
        Me.A8.Text = "0,00"
        Me.A8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(608, 1)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(169, 20)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "PPh yang Dipotong"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(831, 1)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 40)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "DN / LN"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 48)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(22, 20)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "1."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 224)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(22, 20)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "2."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(5, 265)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(22, 20)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "3."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(5, 306)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(22, 20)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "4."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 347)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(22, 20)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "5."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(5, 388)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(22, 20)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "6."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(50, 48)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(73, 20)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Deposito"
        '
        'A20
        '
        Me.A20.Location = New System.Drawing.Point(541, 229)
        Me.A20.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A20.Name = "A20"
        Me.A20.Size = New System.Drawing.Size(55, 26)
        Me.A20.TabIndex = 13
        Me.A20.Text = "0,00"
        Me.A20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(50, 89)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 20)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "a. Rupiah"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(50, 130)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(222, 40)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "b. Valuta Asing dengan Premi Forward"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(50, 177)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(208, 40)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "c. Valuta Asing tanpa Premi Forward"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(50, 224)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(140, 20)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "Sertifikat Deposito"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(50, 265)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(81, 20)
        Me.Label25.TabIndex = 17
        Me.Label25.Text = "Tabungan"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(50, 306)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(187, 20)
        Me.Label26.TabIndex = 18
        Me.Label26.Text = "Sertifikat Bank Indonesia"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(50, 347)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(77, 20)
        Me.Label27.TabIndex = 19
        Me.Label27.Text = "Jasa Giro"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(50, 429)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(69, 20)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Jumlah"
        '
        'A7
        '
        Me.A7.Location = New System.Drawing.Point(318, 94)
        Me.A7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A7.Name = "A7"
        Me.A7.Size = New System.Drawing.Size(210, 26)
        Me.A7.TabIndex = 0
        Me.A7.Text = "0"
        Me.A7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A11
        '
        Me.A11.Location = New System.Drawing.Point(318, 135)
        Me.A11.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A11.Name = "A11"
        Me.A11.Size = New System.Drawing.Size(210, 26)
        Me.A11.TabIndex = 4
        Me.A11.Text = "0"
        Me.A11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A15
        '
        Me.A15.Location = New System.Drawing.Point(318, 182)
        Me.A15.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A15.Name = "A15"
        Me.A15.Size = New System.Drawing.Size(210, 26)
        Me.A15.TabIndex = 8
        Me.A15.Text = "0"
        Me.A15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A19
        '
        Me.A19.Location = New System.Drawing.Point(318, 229)
        Me.A19.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A19.Name = "A19"
        Me.A19.Size = New System.Drawing.Size(210, 26)
        Me.A19.TabIndex = 12
        Me.A19.Text = "0"
        Me.A19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A23
        '
        Me.A23.Location = New System.Drawing.Point(318, 270)
        Me.A23.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A23.Name = "A23"
        Me.A23.Size = New System.Drawing.Size(210, 26)
        Me.A23.TabIndex = 16
        Me.A23.Text = "0"
        Me.A23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A27
        '
        Me.A27.Location = New System.Drawing.Point(318, 311)
        Me.A27.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A27.Name = "A27"
        Me.A27.Size = New System.Drawing.Size(210, 26)
        Me.A27.TabIndex = 20
        Me.A27.Text = "0"
        Me.A27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A30
        '
        Me.A30.Location = New System.Drawing.Point(318, 352)
        Me.A30.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A30.Name = "A30"
        Me.A30.Size = New System.Drawing.Size(210, 26)
        Me.A30.TabIndex = 23
        Me.A30.Text = "0"
        Me.A30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A17
        '
        Me.A17.Location = New System.Drawing.Point(608, 182)
        Me.A17.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A17.Name = "A17"
        Me.A17.Size = New System.Drawing.Size(210, 26)
        Me.A17.TabIndex = 10
        Me.A17.Text = "0"
        Me.A17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A21
        '
        Me.A21.Location = New System.Drawing.Point(608, 229)
        Me.A21.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A21.Name = "A21"
        Me.A21.Size = New System.Drawing.Size(210, 26)
        Me.A21.TabIndex = 14
        Me.A21.Text = "0"
        Me.A21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A25
        '
        Me.A25.Location = New System.Drawing.Point(608, 270)
        Me.A25.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A25.Name = "A25"
        Me.A25.Size = New System.Drawing.Size(210, 26)
        Me.A25.TabIndex = 18
        Me.A25.Text = "0"
        Me.A25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A29
        '
        Me.A29.Location = New System.Drawing.Point(608, 311)
        Me.A29.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A29.Name = "A29"
        Me.A29.Size = New System.Drawing.Size(210, 26)
        Me.A29.TabIndex = 22
        Me.A29.Text = "0"
        Me.A29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A32
        '
        Me.A32.Location = New System.Drawing.Point(608, 352)
        Me.A32.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A32.Name = "A32"
        Me.A32.Size = New System.Drawing.Size(210, 26)
        Me.A32.TabIndex = 25
        Me.A32.Text = "0"
        Me.A32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A36
        '
        Me.A36.Location = New System.Drawing.Point(608, 393)
        Me.A36.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A36.Name = "A36"
        Me.A36.Size = New System.Drawing.Size(210, 26)
        Me.A36.TabIndex = 29
        Me.A36.Text = "0"
        Me.A36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(548, 669)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 20)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Tanggal"
        '
        'A39
        '
        Me.A39.Location = New System.Drawing.Point(734, 665)
        Me.A39.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A39.Mask = "00/00/0000"
        Me.A39.Name = "A39"
        Me.A39.Size = New System.Drawing.Size(184, 26)
        Me.A39.TabIndex = 7
        Me.A39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(807, 795)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 35)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "     Simpan"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'A40
        '
        Me.A40.Location = New System.Drawing.Point(734, 706)
        Me.A40.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A40.Mask = "00.000.000.0-000.000"
        Me.A40.Name = "A40"
        Me.A40.ReadOnly = True
        Me.A40.Size = New System.Drawing.Size(184, 26)
        Me.A40.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(548, 711)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(175, 20)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "NPWP Pemotong Pajak"
        '
        'A41
        '
        Me.A41.Location = New System.Drawing.Point(734, 746)
        Me.A41.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A41.Name = "A41"
        Me.A41.ReadOnly = True
        Me.A41.Size = New System.Drawing.Size(184, 26)
        Me.A41.TabIndex = 9
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(548, 751)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(171, 20)
        Me.Label30.TabIndex = 18
        Me.Label30.Text = "Nama Pemotong Pajak"
        '
        'Bp5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 842)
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
        Me.Name = "Bp5"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Input Bukti Pemotongan PPh Final Pasal 4 Ayat (2) Atas Bunga Deposito / Tabunga" & _
    "n, Diskonto SBI, Jasa Giro"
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
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents A7 As System.Windows.Forms.TextBox
    Friend WithEvents A35 As System.Windows.Forms.TextBox
    Friend WithEvents A13 As System.Windows.Forms.TextBox
    Friend WithEvents A9 As System.Windows.Forms.TextBox
    Friend WithEvents A31 As System.Windows.Forms.TextBox
    Friend WithEvents A34 As System.Windows.Forms.TextBox
    Friend WithEvents A33 As System.Windows.Forms.TextBox
    Friend WithEvents A12 As System.Windows.Forms.TextBox
    Friend WithEvents A28 As System.Windows.Forms.TextBox
    Friend WithEvents A24 As System.Windows.Forms.TextBox
    Friend WithEvents A16 As System.Windows.Forms.TextBox
    Friend WithEvents A8 As System.Windows.Forms.TextBox
    Friend WithEvents A20 As System.Windows.Forms.TextBox
    Friend WithEvents A11 As System.Windows.Forms.TextBox
    Friend WithEvents A15 As System.Windows.Forms.TextBox
    Friend WithEvents A19 As System.Windows.Forms.TextBox
    Friend WithEvents A23 As System.Windows.Forms.TextBox
    Friend WithEvents A27 As System.Windows.Forms.TextBox
    Friend WithEvents A30 As System.Windows.Forms.TextBox
    Friend WithEvents A17 As System.Windows.Forms.TextBox
    Friend WithEvents A21 As System.Windows.Forms.TextBox
    Friend WithEvents A25 As System.Windows.Forms.TextBox
    Friend WithEvents A29 As System.Windows.Forms.TextBox
    Friend WithEvents A32 As System.Windows.Forms.TextBox
    Friend WithEvents A36 As System.Windows.Forms.TextBox
    Friend WithEvents A38 As System.Windows.Forms.TextBox
    Friend WithEvents A37 As System.Windows.Forms.TextBox
    Friend WithEvents A26 As System.Windows.Forms.ComboBox
    Friend WithEvents A14 As System.Windows.Forms.ComboBox
    Friend WithEvents A22 As System.Windows.Forms.ComboBox
    Friend WithEvents A18 As System.Windows.Forms.ComboBox
    Friend WithEvents A10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents A39 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents A40 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents A41 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
End Class
End Namespace
