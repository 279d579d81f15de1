Namespace PPh42
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingTarif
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingTarif))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.A5 = New System.Windows.Forms.TextBox()
        Me.A2 = New System.Windows.Forms.TextBox()
        Me.A1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.A9 = New System.Windows.Forms.TextBox()
        Me.A10 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.A3 = New System.Windows.Forms.TextBox()
        Me.A4 = New System.Windows.Forms.TextBox()
        Me.A14 = New System.Windows.Forms.TextBox()
        Me.A13 = New System.Windows.Forms.TextBox()
        Me.A12 = New System.Windows.Forms.TextBox()
        Me.A11 = New System.Windows.Forms.TextBox()
        Me.A6 = New System.Windows.Forms.TextBox()
        Me.A7 = New System.Windows.Forms.TextBox()
        Me.A8 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.A15 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.A16 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 77.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label31, 1, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.A5, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.A2, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.A1, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.A9, 2, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.A10, 2, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.A3, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.A4, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.A14, 2, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.A13, 2, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.A12, 2, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.A11, 2, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.A6, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.A7, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.A8, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label26, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label27, 1, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 1, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.Label29, 1, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.Label30, 1, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.Label32, 0, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.A15, 2, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.Label34, 1, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.Label33, 0, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.A16, 2, 19)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(18, 18)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 20
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(549, 838)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(60, 699)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(393, 40)
        Me.Label31.TabIndex = 39
        Me.Label31.Text = "Penghasilan Dari Usaha yang Diterima atau Diperoleh Wajib Pajak yang Memiliki Per" & _
            "edaran Bruto Tertentu"
        '
        'A5
        '
        Me.A5.Location = New System.Drawing.Point(480, 234)
        Me.A5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A5.Name = "A5"
        Me.A5.Size = New System.Drawing.Size(61, 26)
        Me.A5.TabIndex = 4
        Me.A5.Text = "0,00"
        Me.A5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A2
        '
        Me.A2.Location = New System.Drawing.Point(480, 82)
        Me.A2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A2.Name = "A2"
        Me.A2.Size = New System.Drawing.Size(61, 26)
        Me.A2.TabIndex = 1
        Me.A2.Text = "0,00"
        Me.A2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A1
        '
        Me.A1.Location = New System.Drawing.Point(480, 45)
        Me.A1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A1.Name = "A1"
        Me.A1.Size = New System.Drawing.Size(61, 26)
        Me.A1.TabIndex = 0
        Me.A1.Text = "0,00"
        Me.A1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 1)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "No."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 40)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "1."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 77)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "2."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 114)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "3."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 229)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "4."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 266)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 20)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "5."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 421)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 20)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "6."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 535)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 20)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "7."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 576)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(22, 20)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "8."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 617)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 20)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "9."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 658)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 20)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "10"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(60, 1)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(162, 20)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Jenis Penghasilan"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(480, 1)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 20)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Tarif"
        '
        'A9
        '
        Me.A9.Location = New System.Drawing.Point(480, 458)
        Me.A9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A9.Name = "A9"
        Me.A9.Size = New System.Drawing.Size(61, 26)
        Me.A9.TabIndex = 8
        Me.A9.Text = "0,00"
        Me.A9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A10
        '
        Me.A10.Location = New System.Drawing.Point(480, 499)
        Me.A10.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A10.Name = "A10"
        Me.A10.Size = New System.Drawing.Size(61, 26)
        Me.A10.TabIndex = 9
        Me.A10.Text = "0,00"
        Me.A10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(60, 40)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(115, 20)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Hadiah Undian"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(60, 77)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(405, 20)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "Bunga Deposito/Tabungan, Diskonto SBI dan Jasa Giro"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(60, 114)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(303, 40)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "Penjualan Saham dan atau Obligasi yang Diperdagangkan Di Bursa Efek"
        '
        'A3
        '
        Me.A3.Location = New System.Drawing.Point(480, 160)
        Me.A3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A3.Name = "A3"
        Me.A3.Size = New System.Drawing.Size(61, 26)
        Me.A3.TabIndex = 2
        Me.A3.Text = "0,00"
        Me.A3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A4
        '
        Me.A4.Location = New System.Drawing.Point(480, 197)
        Me.A4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A4.Name = "A4"
        Me.A4.Size = New System.Drawing.Size(61, 26)
        Me.A4.TabIndex = 3
        Me.A4.Text = "0,00"
        Me.A4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A14
        '
        Me.A14.Location = New System.Drawing.Point(480, 663)
        Me.A14.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A14.Name = "A14"
        Me.A14.Size = New System.Drawing.Size(61, 26)
        Me.A14.TabIndex = 13
        Me.A14.Text = "0,00"
        Me.A14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A13
        '
        Me.A13.Location = New System.Drawing.Point(480, 622)
        Me.A13.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A13.Name = "A13"
        Me.A13.Size = New System.Drawing.Size(61, 26)
        Me.A13.TabIndex = 12
        Me.A13.Text = "0,00"
        Me.A13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A12
        '
        Me.A12.Location = New System.Drawing.Point(480, 581)
        Me.A12.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A12.Name = "A12"
        Me.A12.Size = New System.Drawing.Size(61, 26)
        Me.A12.TabIndex = 11
        Me.A12.Text = "0,00"
        Me.A12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A11
        '
        Me.A11.Location = New System.Drawing.Point(480, 540)
        Me.A11.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A11.Name = "A11"
        Me.A11.Size = New System.Drawing.Size(61, 26)
        Me.A11.TabIndex = 10
        Me.A11.Text = "0,00"
        Me.A11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A6
        '
        Me.A6.Location = New System.Drawing.Point(480, 303)
        Me.A6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A6.Name = "A6"
        Me.A6.Size = New System.Drawing.Size(61, 26)
        Me.A6.TabIndex = 5
        Me.A6.Text = "0,00"
        Me.A6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A7
        '
        Me.A7.Location = New System.Drawing.Point(480, 344)
        Me.A7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A7.Name = "A7"
        Me.A7.Size = New System.Drawing.Size(61, 26)
        Me.A7.TabIndex = 6
        Me.A7.Text = "0,00"
        Me.A7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A8
        '
        Me.A8.Location = New System.Drawing.Point(480, 385)
        Me.A8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A8.Name = "A8"
        Me.A8.Size = New System.Drawing.Size(61, 26)
        Me.A8.TabIndex = 7
        Me.A8.Text = "0,00"
        Me.A8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(60, 155)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(129, 20)
        Me.Label17.TabIndex = 25
        Me.Label17.Text = "a. Saham Pendiri"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(60, 192)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(179, 20)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "b. Bukan Saham Pendiri"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(60, 229)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(243, 20)
        Me.Label19.TabIndex = 27
        Me.Label19.Text = "Sewa Tanah dan/atau Bangunan"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(60, 266)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(217, 20)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "Jasa Pelaksanaan Konstruksi"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(60, 298)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(379, 40)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "a. Jasa Pelaksanaan Konstruksi oleh Penyedia Jasa dengan Kualifikasi Usaha Kecil"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(60, 339)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(379, 40)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "b. Jasa Pelaksanaan Konstruksi oleh Penyedia Jasa yang Tidak Memiliki Kualifikasi" & _
            " Usaha Kecil"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(60, 380)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(378, 40)
        Me.Label23.TabIndex = 31
        Me.Label23.Text = "c. Jasa Pelaksanaan Konstruksi oleh Penyedia Jasa Selain Angka 5.a dan 5.b Di Ata" & _
            "s"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(60, 421)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(324, 20)
        Me.Label24.TabIndex = 32
        Me.Label24.Text = "Jasa Perencanaan / Pengawasan Konstruksi"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(60, 453)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(407, 40)
        Me.Label25.TabIndex = 33
        Me.Label25.Text = "a. Jasa Perencanaan atau Pengawasan Konstruksi oleh Penyedia Jasa yang Memiliki K" & _
            "ualifikasi Usaha"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(60, 494)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(407, 40)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "b. Jasa Perencanaan atau Pengawasan Konstruksi oleh Penyedia Jasa yang Tidak Memi" & _
            "liki Kualifikasi Usaha"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(60, 535)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(386, 40)
        Me.Label27.TabIndex = 35
        Me.Label27.Text = "Bunga dan Diskonto Obligasi yang Diperdagangkan / Dilaporkan Perdagangannya"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(60, 576)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(411, 40)
        Me.Label28.TabIndex = 36
        Me.Label28.Text = "Bunga Simpanan yang Dibayarkan oleh Koperasi kepada Anggota Koperasi Orang Priba" & _
            "di"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(60, 617)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(379, 40)
        Me.Label29.TabIndex = 37
        Me.Label29.Text = "Penghasilan dari Transaksi Derivatif Berupa Kontrak Berjangka yang Diperdagangkan" & _
            " di Bursa"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(60, 658)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(410, 40)
        Me.Label30.TabIndex = 38
        Me.Label30.Text = "Deviden yang Diterima atau Diperoleh Wajib Pajak Orang Pribadi Dalam Negeri"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(5, 699)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(27, 20)
        Me.Label32.TabIndex = 40
        Me.Label32.Text = "11"
        '
        'A15
        '
        Me.A15.Location = New System.Drawing.Point(480, 704)
        Me.A15.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A15.Name = "A15"
        Me.A15.Size = New System.Drawing.Size(61, 26)
        Me.A15.TabIndex = 41
        Me.A15.Text = "0,00"
        Me.A15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(60, 740)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(391, 97)
        Me.Label34.TabIndex = 43
        Me.Label34.Text = "Penghasilan Dari Persewaan dan Penghasilan Lain Sehubungan dengan Penggunaan Hart" & _
            "a selain Sewa Tanah dan/atau Bangunan" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(5, 740)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(27, 20)
        Me.Label33.TabIndex = 42
        Me.Label33.Text = "12"
        '
        'A16
        '
        Me.A16.Location = New System.Drawing.Point(480, 745)
        Me.A16.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.A16.Name = "A16"
        Me.A16.Size = New System.Drawing.Size(61, 26)
        Me.A16.TabIndex = 44
        Me.A16.Text = "0,00"
        Me.A16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(455, 866)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 35)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "     Simpan"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'SettingTarif
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(585, 909)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SettingTarif"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Setting Tarif PPh Masa Pasal 4 Ayat (2)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents A3 As System.Windows.Forms.TextBox
    Friend WithEvents A2 As System.Windows.Forms.TextBox
    Friend WithEvents A1 As System.Windows.Forms.TextBox
    Friend WithEvents A6 As System.Windows.Forms.TextBox
    Friend WithEvents A13 As System.Windows.Forms.TextBox
    Friend WithEvents A5 As System.Windows.Forms.TextBox
    Friend WithEvents A14 As System.Windows.Forms.TextBox
    Friend WithEvents A4 As System.Windows.Forms.TextBox
    Friend WithEvents A7 As System.Windows.Forms.TextBox
    Friend WithEvents A8 As System.Windows.Forms.TextBox
    Friend WithEvents A9 As System.Windows.Forms.TextBox
    Friend WithEvents A10 As System.Windows.Forms.TextBox
    Friend WithEvents A11 As System.Windows.Forms.TextBox
    Friend WithEvents A12 As System.Windows.Forms.TextBox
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
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents A15 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents A16 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
End Class
End Namespace
