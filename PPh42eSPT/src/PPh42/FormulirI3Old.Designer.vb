Namespace PPh42
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormulirI3Old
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormulirI3Old))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Label8 = New System.Windows.Forms.Label
        Me.A2 = New System.Windows.Forms.TextBox
        Me.A3 = New System.Windows.Forms.TextBox
        Me.A6 = New System.Windows.Forms.TextBox
        Me.A12 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.A8 = New System.Windows.Forms.TextBox
        Me.A9 = New System.Windows.Forms.TextBox
        Me.A1 = New System.Windows.Forms.TextBox
        Me.A5 = New System.Windows.Forms.TextBox
        Me.A4 = New System.Windows.Forms.TextBox
        Me.A7 = New System.Windows.Forms.TextBox
        Me.A11 = New System.Windows.Forms.TextBox
        Me.A10 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.A2, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.A3, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.A6, 3, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.A12, 3, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label10, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label11, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label13, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel7, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel8, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel9, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel12, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.A8, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.A9, 3, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.A1, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.A5, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.A4, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.A7, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.A11, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.A10, 1, 6)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(18, 18)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 7
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(909, 311)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 1)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(145, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Jenis Penghasilan"
        '
        'A2
        '
        Me.A2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A2.BackColor = System.Drawing.SystemColors.Window
        Me.A2.Location = New System.Drawing.Point(548, 122)
        Me.A2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A2.Name = "A2"
        Me.A2.Size = New System.Drawing.Size(172, 26)
        Me.A2.TabIndex = 1
        Me.A2.Text = "0"
        Me.A2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A3
        '
        Me.A3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A3.BackColor = System.Drawing.SystemColors.Window
        Me.A3.Location = New System.Drawing.Point(729, 122)
        Me.A3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A3.Name = "A3"
        Me.A3.Size = New System.Drawing.Size(175, 26)
        Me.A3.TabIndex = 2
        Me.A3.Text = "0"
        Me.A3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A6
        '
        Me.A6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A6.BackColor = System.Drawing.SystemColors.Window
        Me.A6.Location = New System.Drawing.Point(729, 169)
        Me.A6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A6.Name = "A6"
        Me.A6.Size = New System.Drawing.Size(175, 26)
        Me.A6.TabIndex = 5
        Me.A6.Text = "0"
        Me.A6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A12
        '
        Me.A12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A12.BackColor = System.Drawing.SystemColors.Window
        Me.A12.Location = New System.Drawing.Point(729, 263)
        Me.A12.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A12.Name = "A12"
        Me.A12.Size = New System.Drawing.Size(175, 26)
        Me.A12.TabIndex = 11
        Me.A12.Text = "0"
        Me.A12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(430, 1)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 40)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Jumlah Nasabah"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(548, 1)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(136, 20)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Nilai Objek Pajak"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(729, 1)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(152, 20)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "PPh yang Dipotong"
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
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(5, 85)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(416, 26)
        Me.TableLayoutPanel3.TabIndex = 31
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 0)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(18, 20)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(53, 0)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(208, 20)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Bunga Deposito / Tabungan"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 78.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label22, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label23, 2, 0)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(5, 122)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(416, 31)
        Me.TableLayoutPanel7.TabIndex = 35
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(53, 0)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(22, 20)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "a."
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(94, 0)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(255, 20)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Yang ditempatkan di Dalam Negeri"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel8.ColumnCount = 3
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 78.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Label24, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label25, 2, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(5, 169)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(416, 31)
        Me.TableLayoutPanel8.TabIndex = 36
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(53, 0)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(22, 20)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "b."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(94, 0)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(241, 20)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "Yang ditempatkan di Luar Negeri"
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 88.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label26, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label27, 1, 0)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(5, 216)
        Me.TableLayoutPanel9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(416, 31)
        Me.TableLayoutPanel9.TabIndex = 37
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(4, 0)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(18, 20)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "2"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(53, 0)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(254, 20)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Diskonto Sertifikat Bank Indonesia"
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel12.ColumnCount = 2
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 88.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.Label37, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.Label38, 1, 0)
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(5, 263)
        Me.TableLayoutPanel12.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 1
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(416, 31)
        Me.TableLayoutPanel12.TabIndex = 45
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(4, 0)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(22, 20)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "3."
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(53, 0)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(77, 20)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "Jasa Giro"
        '
        'A8
        '
        Me.A8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A8.BackColor = System.Drawing.SystemColors.Window
        Me.A8.Location = New System.Drawing.Point(548, 216)
        Me.A8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A8.Name = "A8"
        Me.A8.Size = New System.Drawing.Size(172, 26)
        Me.A8.TabIndex = 7
        Me.A8.Text = "0"
        Me.A8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A9
        '
        Me.A9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A9.BackColor = System.Drawing.SystemColors.Window
        Me.A9.Location = New System.Drawing.Point(729, 216)
        Me.A9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A9.Name = "A9"
        Me.A9.Size = New System.Drawing.Size(175, 26)
        Me.A9.TabIndex = 8
        Me.A9.Text = "0"
        Me.A9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A1
        '
        Me.A1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A1.BackColor = System.Drawing.SystemColors.Window
        Me.A1.Location = New System.Drawing.Point(430, 122)
        Me.A1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A1.Name = "A1"
        Me.A1.Size = New System.Drawing.Size(109, 26)
        Me.A1.TabIndex = 0
        Me.A1.Text = "0"
        Me.A1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A5
        '
        Me.A5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A5.BackColor = System.Drawing.SystemColors.Window
        Me.A5.Location = New System.Drawing.Point(548, 169)
        Me.A5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A5.Name = "A5"
        Me.A5.Size = New System.Drawing.Size(172, 26)
        Me.A5.TabIndex = 4
        Me.A5.Text = "0"
        Me.A5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A4
        '
        Me.A4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A4.BackColor = System.Drawing.SystemColors.Window
        Me.A4.Location = New System.Drawing.Point(430, 169)
        Me.A4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A4.Name = "A4"
        Me.A4.Size = New System.Drawing.Size(109, 26)
        Me.A4.TabIndex = 3
        Me.A4.Text = "0"
        Me.A4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A7
        '
        Me.A7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A7.BackColor = System.Drawing.SystemColors.Window
        Me.A7.Location = New System.Drawing.Point(430, 216)
        Me.A7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A7.Name = "A7"
        Me.A7.Size = New System.Drawing.Size(109, 26)
        Me.A7.TabIndex = 6
        Me.A7.Text = "0"
        Me.A7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A11
        '
        Me.A11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A11.BackColor = System.Drawing.SystemColors.Window
        Me.A11.Location = New System.Drawing.Point(548, 263)
        Me.A11.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A11.Name = "A11"
        Me.A11.Size = New System.Drawing.Size(172, 26)
        Me.A11.TabIndex = 10
        Me.A11.Text = "0"
        Me.A11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A10
        '
        Me.A10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A10.BackColor = System.Drawing.SystemColors.Window
        Me.A10.Location = New System.Drawing.Point(430, 263)
        Me.A10.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A10.Name = "A10"
        Me.A10.Size = New System.Drawing.Size(109, 26)
        Me.A10.TabIndex = 9
        Me.A10.Text = "0"
        Me.A10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(815, 345)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 35)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "     Simpan"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FormulirI3Old
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(945, 395)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormulirI3Old"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Daftar Bukti Pemotongan PPh Final Pasal 4 ayat (2) atas Bunga Deposito/Tabungan, " & _
            "Diskonto SBI, Jasa Giro"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents A2 As System.Windows.Forms.TextBox
    Friend WithEvents A3 As System.Windows.Forms.TextBox
    Friend WithEvents A6 As System.Windows.Forms.TextBox
    Friend WithEvents A12 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents A8 As System.Windows.Forms.TextBox
    Friend WithEvents A9 As System.Windows.Forms.TextBox
    Friend WithEvents A1 As System.Windows.Forms.TextBox
    Friend WithEvents A5 As System.Windows.Forms.TextBox
    Friend WithEvents A4 As System.Windows.Forms.TextBox
    Friend WithEvents A7 As System.Windows.Forms.TextBox
    Friend WithEvents A11 As System.Windows.Forms.TextBox
    Friend WithEvents A10 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
End Namespace
