Namespace PPh42
Partial Class FormulirI1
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.ANpwp = New System.Windows.Forms.MaskedTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ANama = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.AAlamat = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.A1 = New System.Windows.Forms.TextBox
        Me.A2 = New System.Windows.Forms.TextBox
        Me.A3 = New System.Windows.Forms.TextBox
        Me.A4 = New System.Windows.Forms.TextBox
        Me.A5 = New System.Windows.Forms.TextBox
        Me.A6 = New System.Windows.Forms.TextBox
        Me.A7 = New System.Windows.Forms.TextBox
        Me.A8 = New System.Windows.Forms.TextBox
        Me.A9 = New System.Windows.Forms.TextBox
        Me.A10 = New System.Windows.Forms.TextBox
        Me.A11 = New System.Windows.Forms.TextBox
        Me.A12 = New System.Windows.Forms.TextBox
        Me.A13 = New System.Windows.Forms.TextBox
        Me.A14 = New System.Windows.Forms.TextBox
        Me.A15 = New System.Windows.Forms.TextBox
        Me.A16 = New System.Windows.Forms.TextBox
        Me.A17 = New System.Windows.Forms.TextBox
        Me.A18 = New System.Windows.Forms.TextBox
        Me.A19 = New System.Windows.Forms.TextBox
        Me.A20 = New System.Windows.Forms.TextBox
        Me.A21 = New System.Windows.Forms.TextBox
        Me.A22 = New System.Windows.Forms.TextBox
        Me.A23 = New System.Windows.Forms.TextBox
        Me.A24 = New System.Windows.Forms.TextBox
        Me.A25 = New System.Windows.Forms.TextBox
        Me.A26 = New System.Windows.Forms.TextBox
        Me.A27 = New System.Windows.Forms.TextBox
        Me.A28 = New System.Windows.Forms.TextBox
        Me.A29 = New System.Windows.Forms.TextBox
        Me.A30 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel27 = New System.Windows.Forms.TableLayoutPanel
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.TableLayoutPanel26 = New System.Windows.Forms.TableLayoutPanel
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.A35 = New System.Windows.Forms.TextBox
        Me.A32 = New System.Windows.Forms.TextBox
        Me.A49 = New System.Windows.Forms.TextBox
        Me.A46 = New System.Windows.Forms.TextBox
        Me.A43 = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.A31 = New System.Windows.Forms.TextBox
        Me.A34 = New System.Windows.Forms.TextBox
        Me.A37 = New System.Windows.Forms.TextBox
        Me.A33 = New System.Windows.Forms.TextBox
        Me.A36 = New System.Windows.Forms.TextBox
        Me.A45 = New System.Windows.Forms.TextBox
        Me.A48 = New System.Windows.Forms.TextBox
        Me.A51 = New System.Windows.Forms.TextBox
        Me.A44 = New System.Windows.Forms.TextBox
        Me.A47 = New System.Windows.Forms.TextBox
        Me.A50 = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.TableLayoutPanel21 = New System.Windows.Forms.TableLayoutPanel
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.TableLayoutPanel25 = New System.Windows.Forms.TableLayoutPanel
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.TableLayoutPanel28 = New System.Windows.Forms.TableLayoutPanel
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.TableLayoutPanel29 = New System.Windows.Forms.TableLayoutPanel
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.A40 = New System.Windows.Forms.TextBox
        Me.A41 = New System.Windows.Forms.TextBox
        Me.A38 = New System.Windows.Forms.TextBox
        Me.A42 = New System.Windows.Forms.TextBox
        Me.A39 = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.A52 = New System.Windows.Forms.TextBox
        Me.A53 = New System.Windows.Forms.TextBox
        Me.A54 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel30 = New System.Windows.Forms.TableLayoutPanel
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.A70 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.TableLayoutPanel35 = New System.Windows.Forms.TableLayoutPanel
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.TableLayoutPanel31 = New System.Windows.Forms.TableLayoutPanel
        Me.Label83 = New System.Windows.Forms.Label
        Me.A66 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel36 = New System.Windows.Forms.TableLayoutPanel
        Me.Label107 = New System.Windows.Forms.Label
        Me.A62 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel39 = New System.Windows.Forms.TableLayoutPanel
        Me.Label113 = New System.Windows.Forms.Label
        Me.A58 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel38 = New System.Windows.Forms.TableLayoutPanel
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.TableLayoutPanel32 = New System.Windows.Forms.TableLayoutPanel
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.A67 = New System.Windows.Forms.TextBox
        Me.A63 = New System.Windows.Forms.TextBox
        Me.A59 = New System.Windows.Forms.TextBox
        Me.A68 = New System.Windows.Forms.TextBox
        Me.A64 = New System.Windows.Forms.TextBox
        Me.A60 = New System.Windows.Forms.TextBox
        Me.A69 = New System.Windows.Forms.TextBox
        Me.A65 = New System.Windows.Forms.TextBox
        Me.A61 = New System.Windows.Forms.TextBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.A55 = New System.Windows.Forms.TextBox
        Me.A56 = New System.Windows.Forms.TextBox
        Me.A57 = New System.Windows.Forms.TextBox
        Me.A71 = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label114 = New System.Windows.Forms.Label
        Me.A91 = New System.Windows.Forms.MaskedTextBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.A90 = New System.Windows.Forms.MaskedTextBox
        Me.A89 = New System.Windows.Forms.TextBox
        Me.A88 = New System.Windows.Forms.RadioButton
        Me.A87 = New System.Windows.Forms.RadioButton
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label94 = New System.Windows.Forms.Label
        Me.A75 = New System.Windows.Forms.CheckBox
        Me.A72 = New System.Windows.Forms.CheckBox
        Me.A74 = New System.Windows.Forms.CheckBox
        Me.A73 = New System.Windows.Forms.TextBox
        Me.A76 = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.A77 = New System.Windows.Forms.CheckBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.TableLayoutPanel27.SuspendLayout()
        Me.TableLayoutPanel26.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.TableLayoutPanel21.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.TableLayoutPanel25.SuspendLayout()
        Me.TableLayoutPanel28.SuspendLayout()
        Me.TableLayoutPanel29.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TableLayoutPanel30.SuspendLayout()
        Me.TableLayoutPanel35.SuspendLayout()
        Me.TableLayoutPanel31.SuspendLayout()
        Me.TableLayoutPanel36.SuspendLayout()
        Me.TableLayoutPanel39.SuspendLayout()
        Me.TableLayoutPanel38.SuspendLayout()
        Me.TableLayoutPanel32.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(16, 15)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(817, 724)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(809, 695)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bagian A"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 84.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ANpwp, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ANama, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.AAlamat, 1, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 23)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(785, 122)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 1)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "NPWP"
        '
        'ANpwp
        '
        Me.ANpwp.BackColor = System.Drawing.SystemColors.Window
        Me.ANpwp.Location = New System.Drawing.Point(131, 5)
        Me.ANpwp.Margin = New System.Windows.Forms.Padding(4)
        Me.ANpwp.Mask = "00.000.000.0-000.000"
        Me.ANpwp.Name = "ANpwp"
        Me.ANpwp.ReadOnly = True
        Me.ANpwp.Size = New System.Drawing.Size(164, 22)
        Me.ANpwp.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 32)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 17)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Nama"
        '
        'ANama
        '
        Me.ANama.BackColor = System.Drawing.SystemColors.Window
        Me.ANama.Location = New System.Drawing.Point(131, 36)
        Me.ANama.Margin = New System.Windows.Forms.Padding(4)
        Me.ANama.Name = "ANama"
        Me.ANama.ReadOnly = True
        Me.ANama.Size = New System.Drawing.Size(644, 22)
        Me.ANama.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 63)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 17)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Alamat"
        '
        'AAlamat
        '
        Me.AAlamat.Location = New System.Drawing.Point(131, 67)
        Me.AAlamat.Margin = New System.Windows.Forms.Padding(4)
        Me.AAlamat.Multiline = True
        Me.AAlamat.Name = "AAlamat"
        Me.AAlamat.Size = New System.Drawing.Size(644, 50)
        Me.AAlamat.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 4)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(246, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Identitas Pemotong / Pemungut Pajak"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(809, 695)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Bagian B (1 - 5)"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label10, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label11, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label12, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label13, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label15, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.A1, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.A2, 3, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.A3, 4, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.A4, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.A5, 3, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.A6, 4, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.A7, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.A8, 3, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.A9, 4, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.A10, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.A11, 3, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.A12, 4, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.A13, 2, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.A14, 3, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.A15, 4, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.A16, 2, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.A17, 3, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.A18, 4, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.A19, 2, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.A20, 3, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.A21, 4, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.A22, 2, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.A23, 3, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.A24, 4, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.A25, 2, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.A26, 3, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.A27, 4, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.A28, 2, 15)
        Me.TableLayoutPanel2.Controls.Add(Me.A29, 3, 15)
        Me.TableLayoutPanel2.Controls.Add(Me.A30, 4, 15)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel5, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel6, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel4, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel7, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel8, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel9, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel10, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel11, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel12, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel13, 0, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel14, 0, 13)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel15, 0, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel16, 0, 15)
        Me.TableLayoutPanel2.Controls.Add(Me.Label28, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label29, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label30, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label32, 1, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.Label31, 1, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.Label47, 1, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.Label48, 1, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.Label49, 1, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.Label50, 1, 15)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 23)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 16
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(781, 649)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 1)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 17)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Uraian"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(308, 1)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 17)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "KAP/KJS"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(409, 1)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 17)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "Nilai Objek Pajak"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(565, 1)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 17)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "Tarif"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(628, 1)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(142, 50)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "PPh yang Dipotong / Dipungut / Disetor Sendiri"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(308, 145)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 17)
        Me.Label15.TabIndex = 45
        Me.Label15.Text = "411128/404"
        '
        'A1
        '
        Me.A1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A1.Location = New System.Drawing.Point(409, 149)
        Me.A1.Margin = New System.Windows.Forms.Padding(4)
        Me.A1.Name = "A1"
        Me.A1.Size = New System.Drawing.Size(147, 22)
        Me.A1.TabIndex = 0
        Me.A1.Text = "0"
        Me.A1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A2
        '
        Me.A2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A2.Location = New System.Drawing.Point(565, 149)
        Me.A2.Margin = New System.Windows.Forms.Padding(4)
        Me.A2.Name = "A2"
        Me.A2.Size = New System.Drawing.Size(54, 22)
        Me.A2.TabIndex = 1
        Me.A2.Text = "0,00"
        Me.A2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A3
        '
        Me.A3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A3.Location = New System.Drawing.Point(628, 149)
        Me.A3.Margin = New System.Windows.Forms.Padding(4)
        Me.A3.Name = "A3"
        Me.A3.Size = New System.Drawing.Size(148, 22)
        Me.A3.TabIndex = 2
        Me.A3.Text = "0"
        Me.A3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A4
        '
        Me.A4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A4.Location = New System.Drawing.Point(409, 195)
        Me.A4.Margin = New System.Windows.Forms.Padding(4)
        Me.A4.Name = "A4"
        Me.A4.Size = New System.Drawing.Size(147, 22)
        Me.A4.TabIndex = 3
        Me.A4.Text = "0"
        Me.A4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A5
        '
        Me.A5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A5.Location = New System.Drawing.Point(565, 195)
        Me.A5.Margin = New System.Windows.Forms.Padding(4)
        Me.A5.Name = "A5"
        Me.A5.Size = New System.Drawing.Size(54, 22)
        Me.A5.TabIndex = 4
        Me.A5.Text = "0,00"
        Me.A5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A6
        '
        Me.A6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A6.Location = New System.Drawing.Point(628, 195)
        Me.A6.Margin = New System.Windows.Forms.Padding(4)
        Me.A6.Name = "A6"
        Me.A6.Size = New System.Drawing.Size(148, 22)
        Me.A6.TabIndex = 5
        Me.A6.Text = "0"
        Me.A6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A7
        '
        Me.A7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A7.Location = New System.Drawing.Point(409, 241)
        Me.A7.Margin = New System.Windows.Forms.Padding(4)
        Me.A7.Name = "A7"
        Me.A7.Size = New System.Drawing.Size(147, 22)
        Me.A7.TabIndex = 6
        Me.A7.Text = "0"
        Me.A7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A8
        '
        Me.A8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A8.Location = New System.Drawing.Point(565, 241)
        Me.A8.Margin = New System.Windows.Forms.Padding(4)
        Me.A8.Name = "A8"
        Me.A8.Size = New System.Drawing.Size(54, 22)
        Me.A8.TabIndex = 7
        Me.A8.Text = "0,00"
        Me.A8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A9
        '
        Me.A9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A9.Location = New System.Drawing.Point(628, 241)
        Me.A9.Margin = New System.Windows.Forms.Padding(4)
        Me.A9.Name = "A9"
        Me.A9.Size = New System.Drawing.Size(148, 22)
        Me.A9.TabIndex = 8
        Me.A9.Text = "0"
        Me.A9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A10
        '
        Me.A10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A10.Location = New System.Drawing.Point(409, 287)
        Me.A10.Margin = New System.Windows.Forms.Padding(4)
        Me.A10.Name = "A10"
        Me.A10.Size = New System.Drawing.Size(147, 22)
        Me.A10.TabIndex = 9
        Me.A10.Text = "0"
        Me.A10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A11
        '
        Me.A11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A11.Location = New System.Drawing.Point(565, 287)
        Me.A11.Margin = New System.Windows.Forms.Padding(4)
        Me.A11.Name = "A11"
        Me.A11.Size = New System.Drawing.Size(54, 22)
        Me.A11.TabIndex = 10
        Me.A11.Text = "0,00"
        Me.A11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A12
        '
        Me.A12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A12.Location = New System.Drawing.Point(628, 287)
        Me.A12.Margin = New System.Windows.Forms.Padding(4)
        Me.A12.Name = "A12"
        Me.A12.Size = New System.Drawing.Size(148, 22)
        Me.A12.TabIndex = 11
        Me.A12.Text = "0"
        Me.A12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A13
        '
        Me.A13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A13.BackColor = System.Drawing.Color.Yellow
        Me.A13.Location = New System.Drawing.Point(409, 367)
        Me.A13.Margin = New System.Windows.Forms.Padding(4)
        Me.A13.Name = "A13"
        Me.A13.ReadOnly = True
        Me.A13.Size = New System.Drawing.Size(147, 22)
        Me.A13.TabIndex = 18
        Me.A13.Text = "0"
        Me.A13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A14
        '
        Me.A14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A14.Location = New System.Drawing.Point(565, 367)
        Me.A14.Margin = New System.Windows.Forms.Padding(4)
        Me.A14.Name = "A14"
        Me.A14.Size = New System.Drawing.Size(54, 22)
        Me.A14.TabIndex = 12
        Me.A14.Text = "0,00"
        Me.A14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A15
        '
        Me.A15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A15.BackColor = System.Drawing.Color.Yellow
        Me.A15.Location = New System.Drawing.Point(628, 367)
        Me.A15.Margin = New System.Windows.Forms.Padding(4)
        Me.A15.Name = "A15"
        Me.A15.ReadOnly = True
        Me.A15.Size = New System.Drawing.Size(148, 22)
        Me.A15.TabIndex = 19
        Me.A15.Text = "0"
        Me.A15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A16
        '
        Me.A16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A16.BackColor = System.Drawing.Color.Yellow
        Me.A16.Location = New System.Drawing.Point(409, 401)
        Me.A16.Margin = New System.Windows.Forms.Padding(4)
        Me.A16.Name = "A16"
        Me.A16.ReadOnly = True
        Me.A16.Size = New System.Drawing.Size(147, 22)
        Me.A16.TabIndex = 20
        Me.A16.Text = "0"
        Me.A16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A17
        '
        Me.A17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A17.Location = New System.Drawing.Point(565, 401)
        Me.A17.Margin = New System.Windows.Forms.Padding(4)
        Me.A17.Name = "A17"
        Me.A17.Size = New System.Drawing.Size(54, 22)
        Me.A17.TabIndex = 13
        Me.A17.Text = "0,00"
        Me.A17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A18
        '
        Me.A18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A18.BackColor = System.Drawing.Color.Yellow
        Me.A18.Location = New System.Drawing.Point(628, 401)
        Me.A18.Margin = New System.Windows.Forms.Padding(4)
        Me.A18.Name = "A18"
        Me.A18.ReadOnly = True
        Me.A18.Size = New System.Drawing.Size(148, 22)
        Me.A18.TabIndex = 21
        Me.A18.Text = "0"
        Me.A18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A19
        '
        Me.A19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A19.BackColor = System.Drawing.Color.Yellow
        Me.A19.Location = New System.Drawing.Point(409, 435)
        Me.A19.Margin = New System.Windows.Forms.Padding(4)
        Me.A19.Name = "A19"
        Me.A19.ReadOnly = True
        Me.A19.Size = New System.Drawing.Size(147, 22)
        Me.A19.TabIndex = 22
        Me.A19.Text = "0"
        Me.A19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A20
        '
        Me.A20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A20.Location = New System.Drawing.Point(565, 435)
        Me.A20.Margin = New System.Windows.Forms.Padding(4)
        Me.A20.Name = "A20"
        Me.A20.Size = New System.Drawing.Size(54, 22)
        Me.A20.TabIndex = 14
        Me.A20.Text = "0,00"
        Me.A20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A21
        '
        Me.A21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A21.BackColor = System.Drawing.Color.Yellow
        Me.A21.Location = New System.Drawing.Point(628, 435)
        Me.A21.Margin = New System.Windows.Forms.Padding(4)
        Me.A21.Name = "A21"
        Me.A21.ReadOnly = True
        Me.A21.Size = New System.Drawing.Size(148, 22)
        Me.A21.TabIndex = 23
        Me.A21.Text = "0"
        Me.A21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A22
        '
        Me.A22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A22.BackColor = System.Drawing.Color.Yellow
        Me.A22.Location = New System.Drawing.Point(409, 481)
        Me.A22.Margin = New System.Windows.Forms.Padding(4)
        Me.A22.Name = "A22"
        Me.A22.ReadOnly = True
        Me.A22.Size = New System.Drawing.Size(147, 22)
        Me.A22.TabIndex = 24
        Me.A22.Text = "0"
        Me.A22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A23
        '
        Me.A23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A23.Location = New System.Drawing.Point(565, 481)
        Me.A23.Margin = New System.Windows.Forms.Padding(4)
        Me.A23.Name = "A23"
        Me.A23.Size = New System.Drawing.Size(54, 22)
        Me.A23.TabIndex = 15
        Me.A23.Text = "0,00"
        Me.A23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A24
        '
        Me.A24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A24.BackColor = System.Drawing.Color.Yellow
        Me.A24.Location = New System.Drawing.Point(628, 481)
        Me.A24.Margin = New System.Windows.Forms.Padding(4)
        Me.A24.Name = "A24"
        Me.A24.ReadOnly = True
        Me.A24.Size = New System.Drawing.Size(148, 22)
        Me.A24.TabIndex = 25
        Me.A24.Text = "0"
        Me.A24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A25
        '
        Me.A25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A25.BackColor = System.Drawing.Color.Yellow
        Me.A25.Location = New System.Drawing.Point(409, 561)
        Me.A25.Margin = New System.Windows.Forms.Padding(4)
        Me.A25.Name = "A25"
        Me.A25.ReadOnly = True
        Me.A25.Size = New System.Drawing.Size(147, 22)
        Me.A25.TabIndex = 26
        Me.A25.Text = "0"
        Me.A25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A26
        '
        Me.A26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A26.Location = New System.Drawing.Point(565, 561)
        Me.A26.Margin = New System.Windows.Forms.Padding(4)
        Me.A26.Name = "A26"
        Me.A26.Size = New System.Drawing.Size(54, 22)
        Me.A26.TabIndex = 16
        Me.A26.Text = "0,00"
        Me.A26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A27
        '
        Me.A27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A27.BackColor = System.Drawing.Color.Yellow
        Me.A27.Location = New System.Drawing.Point(628, 561)
        Me.A27.Margin = New System.Windows.Forms.Padding(4)
        Me.A27.Name = "A27"
        Me.A27.ReadOnly = True
        Me.A27.Size = New System.Drawing.Size(148, 22)
        Me.A27.TabIndex = 27
        Me.A27.Text = "0"
        Me.A27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A28
        '
        Me.A28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A28.BackColor = System.Drawing.Color.Yellow
        Me.A28.Location = New System.Drawing.Point(409, 607)
        Me.A28.Margin = New System.Windows.Forms.Padding(4)
        Me.A28.Name = "A28"
        Me.A28.ReadOnly = True
        Me.A28.Size = New System.Drawing.Size(147, 22)
        Me.A28.TabIndex = 28
        Me.A28.Text = "0"
        Me.A28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A29
        '
        Me.A29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A29.Location = New System.Drawing.Point(565, 607)
        Me.A29.Margin = New System.Windows.Forms.Padding(4)
        Me.A29.Name = "A29"
        Me.A29.Size = New System.Drawing.Size(54, 22)
        Me.A29.TabIndex = 17
        Me.A29.Text = "0,00"
        Me.A29.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A30
        '
        Me.A30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A30.BackColor = System.Drawing.Color.Yellow
        Me.A30.Location = New System.Drawing.Point(628, 607)
        Me.A30.Margin = New System.Windows.Forms.Padding(4)
        Me.A30.Name = "A30"
        Me.A30.ReadOnly = True
        Me.A30.Size = New System.Drawing.Size(148, 22)
        Me.A30.TabIndex = 29
        Me.A30.Text = "0"
        Me.A30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 88.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label17, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label9, 1, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(5, 69)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(294, 37)
        Me.TableLayoutPanel3.TabIndex = 31
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 0)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 17)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(39, 0)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        'The rest of Label9 and the later tabs are set up in the parts that follow, in this order.
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
End Namespace
