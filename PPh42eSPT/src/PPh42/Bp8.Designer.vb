Namespace PPh42
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bp8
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Bp8))
        Me.Label3 = New System.Windows.Forms.Label
        Me.A2 = New System.Windows.Forms.MaskedTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.A1 = New System.Windows.Forms.TextBox
        Me.A5 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.A6 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.A26 = New System.Windows.Forms.ComboBox
        Me.A22 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.A7 = New System.Windows.Forms.TextBox
        Me.A8 = New System.Windows.Forms.TextBox
        Me.A9 = New System.Windows.Forms.TextBox
        Me.A11 = New System.Windows.Forms.TextBox
        Me.A12 = New System.Windows.Forms.TextBox
        Me.A13 = New System.Windows.Forms.TextBox
        Me.A15 = New System.Windows.Forms.TextBox
        Me.A17 = New System.Windows.Forms.TextBox
        Me.A16 = New System.Windows.Forms.TextBox
        Me.A19 = New System.Windows.Forms.TextBox
        Me.A20 = New System.Windows.Forms.TextBox
        Me.A21 = New System.Windows.Forms.TextBox
        Me.A23 = New System.Windows.Forms.TextBox
        Me.A24 = New System.Windows.Forms.TextBox
        Me.A25 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.A37 = New System.Windows.Forms.TextBox
        Me.A38 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.A39 = New System.Windows.Forms.MaskedTextBox
        Me.A40 = New System.Windows.Forms.MaskedTextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.A41 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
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
        Me.A2.Location = New System.Drawing.Point(139, 38)
        Me.A2.Mask = "00.000.000.0-000.000"
        Me.A2.Name = "A2"
        Me.A2.Size = New System.Drawing.Size(124, 20)
        Me.A2.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Nomor Bukti Potong"
        '
        'A1
        '
        Me.A1.Location = New System.Drawing.Point(139, 12)
        Me.A1.Name = "A1"
        Me.A1.Size = New System.Drawing.Size(474, 20)
        Me.A1.TabIndex = 0
        '
        'A5
        '
        Me.A5.Location = New System.Drawing.Point(139, 64)
        Me.A5.Name = "A5"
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
        Me.A6.Location = New System.Drawing.Point(139, 90)
        Me.A6.Name = "A6"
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
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.Controls.Add(Me.A26, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.A22, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.A7, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.A8, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.A9, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.A11, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.A12, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.A13, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.A15, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.A17, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.A16, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.A19, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.A20, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.A21, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.A23, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.A24, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.A25, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.A37, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.A38, 4, 6)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(15, 116)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(598, 323)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'A26
        '
        Me.A26.FormattingEnabled = True
        Me.A26.Items.AddRange(New Object() {"Perencanaan", "Pengawasan"})
        Me.A26.Location = New System.Drawing.Point(523, 226)
        Me.A26.Name = "A26"
        Me.A26.Size = New System.Drawing.Size(71, 21)
        Me.A26.TabIndex = 16
        '
        'A22
        '
        Me.A22.FormattingEnabled = True
        Me.A22.Items.AddRange(New Object() {"Perencanaan", "Pengawasan"})
        Me.A22.Location = New System.Drawing.Point(523, 162)
        Me.A22.Name = "A22"
        Me.A22.Size = New System.Drawing.Size(71, 21)
        Me.A22.TabIndex = 12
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
        Me.Label10.Location = New System.Drawing.Point(212, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Jumlah Nilai Bruto"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(345, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Tarif"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(390, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "PPh yang Dipotong"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 36)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "1."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(34, 36)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(170, 39)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Jasa pelaksanaan konstruksi oleh penyedia jasa dengan kualifikasi usaha kecil"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(34, 77)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(170, 39)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Jasa pelaksanaan konstruksi oleh penyedia jasa yang tidak memiliki kualifikasi usa" & _
            "ha"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(34, 118)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(171, 39)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "Jasa Pelaksanaan konstruksi oleh penyedia jasa selain angka 1 dan angka 2 di atas" & _
            ""
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(34, 159)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(145, 52)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "Jasa perencanaan atau pengawasan konstruksi oleh penyedia jasa yang memiliki kual" & _
            "ifikasi usaha"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(34, 223)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(166, 52)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "Jasa perencanaan atau pengawasan konstruksi oleh penyedia jasa yang tidak memilik" & _
            "i kualifikasi usaha"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 77)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "2."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 118)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "3."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 159)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 13)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "4."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 223)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "5."
        '
        'A7
        '
        Me.A7.Location = New System.Drawing.Point(212, 39)
        Me.A7.Name = "A7"
        Me.A7.Size = New System.Drawing.Size(126, 20)
        Me.A7.TabIndex = 0
        Me.A7.Text = "0"
        Me.A7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A8
        '
        Me.A8.Location = New System.Drawing.Point(345, 39)
        Me.A8.Name = "A8"
        Me.A8.Size = New System.Drawing.Size(38, 20)
        Me.A8.TabIndex = 1
        Me.A8.Text = "0,00"
        Me.A8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A9
        '
        Me.A9.Location = New System.Drawing.Point(390, 39)
        Me.A9.Name = "A9"
        Me.A9.Size = New System.Drawing.Size(126, 20)
        Me.A9.TabIndex = 2
        Me.A9.Text = "0"
        Me.A9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A11
        '
        Me.A11.Location = New System.Drawing.Point(212, 80)
        Me.A11.Name = "A11"
        Me.A11.Size = New System.Drawing.Size(126, 20)
        Me.A11.TabIndex = 3
        Me.A11.Text = "0"
        Me.A11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A12
        '
        Me.A12.Location = New System.Drawing.Point(345, 80)
        Me.A12.Name = "A12"
        Me.A12.Size = New System.Drawing.Size(38, 20)
        Me.A12.TabIndex = 4
        Me.A12.Text = "0,00"
        Me.A12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A13
        '
        Me.A13.Location = New System.Drawing.Point(390, 80)
        Me.A13.Name = "A13"
        Me.A13.Size = New System.Drawing.Size(126, 20)
        Me.A13.TabIndex = 5
        Me.A13.Text = "0"
        Me.A13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A15
        '
        Me.A15.Location = New System.Drawing.Point(212, 121)
        Me.A15.Name = "A15"
        Me.A15.Size = New System.Drawing.Size(126, 20)
        Me.A15.TabIndex = 6
        Me.A15.Text = "0"
        Me.A15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A17
        '
        Me.A17.Location = New System.Drawing.Point(390, 121)
        Me.A17.Name = "A17"
        Me.A17.Size = New System.Drawing.Size(126, 20)
        Me.A17.TabIndex = 8
        Me.A17.Text = "0"
        Me.A17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A16
        '
        Me.A16.Location = New System.Drawing.Point(345, 121)
        Me.A16.Name = "A16"
        Me.A16.Size = New System.Drawing.Size(38, 20)
        Me.A16.TabIndex = 7
        Me.A16.Text = "0,00"
        Me.A16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A19
        '
        Me.A19.Location = New System.Drawing.Point(212, 162)
        Me.A19.Name = "A19"
        Me.A19.Size = New System.Drawing.Size(126, 20)
        Me.A19.TabIndex = 9
        Me.A19.Text = "0"
        Me.A19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A20
        '
        Me.A20.Location = New System.Drawing.Point(345, 162)
        Me.A20.Name = "A20"
        Me.A20.Size = New System.Drawing.Size(38, 20)
        Me.A20.TabIndex = 10
        Me.A20.Text = "0,00"
        Me.A20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A21
        '
        Me.A21.Location = New System.Drawing.Point(390, 162)
        Me.A21.Name = "A21"
        Me.A21.Size = New System.Drawing.Size(126, 20)
        Me.A21.TabIndex = 11
        Me.A21.Text = "0"
        Me.A21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A23
        '
        Me.A23.Location = New System.Drawing.Point(212, 226)
        Me.A23.Name = "A23"
        Me.A23.Size = New System.Drawing.Size(126, 20)
        Me.A23.TabIndex = 13
        Me.A23.Text = "0"
        Me.A23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A24
        '
        Me.A24.Location = New System.Drawing.Point(345, 226)
        Me.A24.Name = "A24"
        Me.A24.Size = New System.Drawing.Size(38, 20)
        Me.A24.TabIndex = 14
        Me.A24.Text = "0,00"
        Me.A24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A25
        '
        Me.A25.Location = New System.Drawing.Point(390, 226)
        Me.A25.Name = "A25"
        Me.A25.Size = New System.Drawing.Size(126, 20)
        Me.A25.TabIndex = 15
        Me.A25.Text = "0"
        Me.A25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(34, 287)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(46, 13)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Jumlah"
        '
        'A37
        '
        Me.A37.BackColor = System.Drawing.Color.Yellow
        Me.A37.Location = New System.Drawing.Point(212, 290)
        Me.A37.Name = "A37"
        Me.A37.ReadOnly = True
        Me.A37.Size = New System.Drawing.Size(126, 20)
        Me.A37.TabIndex = 17
        Me.A37.Text = "0"
        Me.A37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'A38
        '
        Me.A38.BackColor = System.Drawing.Color.Yellow
        Me.A38.Location = New System.Drawing.Point(390, 290)
        Me.A38.Name = "A38"
        Me.A38.ReadOnly = True
        Me.A38.Size = New System.Drawing.Size(126, 20)
        Me.A38.TabIndex = 18
        Me.A38.Text = "0"
        Me.A38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(365, 452)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Tanggal"
        '
        'A39
        '
        Me.A39.Location = New System.Drawing.Point(489, 449)
        Me.A39.Mask = "00/00/0000"
        Me.A39.Name = "A39"
        Me.A39.Size = New System.Drawing.Size(124, 20)
        Me.A39.TabIndex = 7
        Me.A39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'A40
        '
        Me.A40.Location = New System.Drawing.Point(489, 476)
        Me.A40.Mask = "00.000.000.0-000.000"
        Me.A40.Name = "A40"
        Me.A40.ReadOnly = True
        Me.A40.Size = New System.Drawing.Size(124, 20)
        Me.A40.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(365, 479)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(121, 13)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "NPWP Pemotong Pajak"
        '
        'A41
        '
        Me.A41.Location = New System.Drawing.Point(489, 502)
        Me.A41.Name = "A41"
        Me.A41.ReadOnly = True
        Me.A41.Size = New System.Drawing.Size(124, 20)
        Me.A41.TabIndex = 9
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(365, 505)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(116, 13)
        Me.Label30.TabIndex = 18
        Me.Label30.Text = "Nama Pemotong Pajak"
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(538, 530)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "     Simpan"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Bp8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 565)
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
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Bp8"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Input Bukti Pemotongan PPh Final Pasal 4 Ayat (2) Atas Penghasilan Dari Usaha J" & _
            "asa Konstruksi"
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
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents A7 As System.Windows.Forms.TextBox
    Friend WithEvents A13 As System.Windows.Forms.TextBox
    Friend WithEvents A9 As System.Windows.Forms.TextBox
    Friend WithEvents A12 As System.Windows.Forms.TextBox
    Friend WithEvents A24 As System.Windows.Forms.TextBox
    Friend WithEvents A16 As System.Windows.Forms.TextBox
    Friend WithEvents A8 As System.Windows.Forms.TextBox
    Friend WithEvents A20 As System.Windows.Forms.TextBox
    Friend WithEvents A11 As System.Windows.Forms.TextBox
    Friend WithEvents A15 As System.Windows.Forms.TextBox
    Friend WithEvents A19 As System.Windows.Forms.TextBox
    Friend WithEvents A23 As System.Windows.Forms.TextBox
    Friend WithEvents A17 As System.Windows.Forms.TextBox
    Friend WithEvents A21 As System.Windows.Forms.TextBox
    Friend WithEvents A25 As System.Windows.Forms.TextBox
    Friend WithEvents A38 As System.Windows.Forms.TextBox
    Friend WithEvents A37 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents A39 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents A40 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents A41 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents A26 As System.Windows.Forms.ComboBox
    Friend WithEvents A22 As System.Windows.Forms.ComboBox
End Class
End Namespace
