Namespace PPh42
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImporBp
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImporBp))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.kdBpValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barisValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.msPjkValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.thPjkValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.revValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.npwpValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kdIdValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomorIdValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.namaValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.alamatValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomorValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tanggalValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jmlBrutoValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jmlPPhValid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.kdBpInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barisInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.msPjkInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.thPjkInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ravInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.npwpInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kdIdInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomorIdInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.namaInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.alamatInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomorInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tanggalInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jmlBrutoInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jmlPPhInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ketErrorInvalid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(13, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(563, 67)
        Me.Panel1.TabIndex = 0
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(245, 3)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox1.TabIndex = 15
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(483, 33)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "     Pilih File"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(448, 3)
        Me.TextBox4.MaxLength = 2
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(48, 20)
        Me.TextBox4.TabIndex = 13
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.Color.Yellow
        Me.TextBox1.Location = New System.Drawing.Point(63, 35)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(415, 20)
        Me.TextBox1.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Nama File"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(357, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Pembetulan Ke :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(171, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Masa Pajak :"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(77, 3)
        Me.TextBox2.MaxLength = 4
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(72, 20)
        Me.TextBox2.TabIndex = 11
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Tahun Pajak :"
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Enabled = False
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(440, 187)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(117, 25)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "     Simpan"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'LblStatus
        '
        Me.LblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblStatus.AutoSize = True
        Me.LblStatus.Location = New System.Drawing.Point(10, 517)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(43, 13)
        Me.LblStatus.TabIndex = 13
        Me.LblStatus.Text = "Status :"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(13, 534)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(563, 23)
        Me.ProgressBar1.TabIndex = 12
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.kdBpValid, Me.barisValid, Me.msPjkValid, Me.thPjkValid, Me.revValid, Me.npwpValid, Me.kdIdValid, Me.nomorIdValid, Me.namaValid, Me.alamatValid, Me.nomorValid, Me.tanggalValid, Me.jmlBrutoValid, Me.jmlPPhValid})
        Me.DataGridView1.Cursor = System.Windows.Forms.Cursors.Default
        Me.DataGridView1.Location = New System.Drawing.Point(4, 21)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(553, 160)
        Me.DataGridView1.TabIndex = 11
        '
        'kdBpValid
        '
        Me.kdBpValid.DataPropertyName = "kdBp"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.kdBpValid.DefaultCellStyle = DataGridViewCellStyle11
        Me.kdBpValid.HeaderText = "Nama Worksheet"
        Me.kdBpValid.Name = "kdBpValid"
        Me.kdBpValid.ReadOnly = True
        Me.kdBpValid.Width = 103
        '
        'barisValid
        '
        Me.barisValid.DataPropertyName = "baris"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.barisValid.DefaultCellStyle = DataGridViewCellStyle12
        Me.barisValid.HeaderText = "Baris Ke-"
        Me.barisValid.Name = "barisValid"
        Me.barisValid.ReadOnly = True
        Me.barisValid.Width = 104
        '
        'msPjkValid
        '
        Me.msPjkValid.DataPropertyName = "msPjk"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.msPjkValid.DefaultCellStyle = DataGridViewCellStyle13
        Me.msPjkValid.HeaderText = "Masa Pjk"
        Me.msPjkValid.Name = "msPjkValid"
        Me.msPjkValid.ReadOnly = True
        Me.msPjkValid.Visible = False
        Me.msPjkValid.Width = 50
        '
        'thPjkValid
        '
        Me.thPjkValid.DataPropertyName = "thPjk"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.thPjkValid.DefaultCellStyle = DataGridViewCellStyle14
        Me.thPjkValid.HeaderText = "Tahun Pjk"
        Me.thPjkValid.Name = "thPjkValid"
        Me.thPjkValid.ReadOnly = True
        Me.thPjkValid.Visible = False
        Me.thPjkValid.Width = 50
        '
        'revValid
        '
        Me.revValid.DataPropertyName = "rev"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.revValid.DefaultCellStyle = DataGridViewCellStyle15
        Me.revValid.HeaderText = "Pbtln Ke-"
        Me.revValid.Name = "revValid"
        Me.revValid.ReadOnly = True
        Me.revValid.Visible = False
        Me.revValid.Width = 50
        '
        'npwpValid
        '
        Me.npwpValid.DataPropertyName = "npwp"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.Format = "00.000.000.0-000.000"
        DataGridViewCellStyle16.NullValue = "00.000.000.0-000.000"
        Me.npwpValid.DefaultCellStyle = DataGridViewCellStyle16
        Me.npwpValid.HeaderText = "NPWP"
        Me.npwpValid.Name = "npwpValid"
        Me.npwpValid.ReadOnly = True
        Me.npwpValid.Width = 103
        '
        'kdIdValid
        '
        Me.kdIdValid.DataPropertyName = "kdId"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.kdIdValid.DefaultCellStyle = DataGridViewCellStyle17
        Me.kdIdValid.HeaderText = "Kode Id"
        Me.kdIdValid.Name = "kdIdValid"
        Me.kdIdValid.ReadOnly = True
        Me.kdIdValid.Visible = False
        Me.kdIdValid.Width = 50
        '
        'nomorIdValid
        '
        Me.nomorIdValid.DataPropertyName = "nomorId"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.nomorIdValid.DefaultCellStyle = DataGridViewCellStyle18
        Me.nomorIdValid.HeaderText = "Nomor Identitas"
        Me.nomorIdValid.Name = "nomorIdValid"
        Me.nomorIdValid.ReadOnly = True
        Me.nomorIdValid.Visible = False
        '
        'namaValid
        '
        Me.namaValid.DataPropertyName = "nama"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.namaValid.DefaultCellStyle = DataGridViewCellStyle19
        Me.namaValid.HeaderText = "Nama"
        Me.namaValid.Name = "namaValid"
        Me.namaValid.ReadOnly = True
        Me.namaValid.Width = 103
        '
        'alamatValid
        '
        Me.alamatValid.DataPropertyName = "alamat"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.alamatValid.DefaultCellStyle = DataGridViewCellStyle20
        Me.alamatValid.HeaderText = "Alamat"
        Me.alamatValid.Name = "alamatValid"
        Me.alamatValid.ReadOnly = True
        Me.alamatValid.Width = 103
        '
        'nomorValid
        '
        Me.nomorValid.DataPropertyName = "nomor"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.nomorValid.DefaultCellStyle = DataGridViewCellStyle21
        Me.nomorValid.HeaderText = "Nomor Bp / NTPN"
        Me.nomorValid.Name = "nomorValid"
        Me.nomorValid.ReadOnly = True
        Me.nomorValid.Width = 104
        '
        'tanggalValid
        '
        Me.tanggalValid.DataPropertyName = "tanggal"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.tanggalValid.DefaultCellStyle = DataGridViewCellStyle22
        Me.tanggalValid.HeaderText = "Tanggal Bp / Setor"
        Me.tanggalValid.Name = "tanggalValid"
        Me.tanggalValid.ReadOnly = True
        Me.tanggalValid.Width = 103
        '
        'jmlBrutoValid
        '
        Me.jmlBrutoValid.DataPropertyName = "jmlBruto"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N0"
        DataGridViewCellStyle23.NullValue = "0"
        Me.jmlBrutoValid.DefaultCellStyle = DataGridViewCellStyle23
        Me.jmlBrutoValid.HeaderText = "Jumlah Bruto"
        Me.jmlBrutoValid.Name = "jmlBrutoValid"
        Me.jmlBrutoValid.ReadOnly = True
        Me.jmlBrutoValid.Width = 103
        '
        'jmlPPhValid
        '
        Me.jmlPPhValid.DataPropertyName = "jmlPPh"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N0"
        DataGridViewCellStyle24.NullValue = "0"
        Me.jmlPPhValid.DefaultCellStyle = DataGridViewCellStyle24
        Me.jmlPPhValid.HeaderText = "Jumlah PPh"
        Me.jmlPPhValid.Name = "jmlPPhValid"
        Me.jmlPPhValid.ReadOnly = True
        Me.jmlPPhValid.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.kdBpInvalid, Me.barisInvalid, Me.msPjkInvalid, Me.thPjkInvalid, Me.ravInvalid, Me.npwpInvalid, Me.kdIdInvalid, Me.nomorIdInvalid, Me.namaInvalid, Me.alamatInvalid, Me.nomorInvalid, Me.tanggalInvalid, Me.jmlBrutoInvalid, Me.jmlPPhInvalid, Me.ketErrorInvalid})
        Me.DataGridView2.Location = New System.Drawing.Point(5, 22)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.Size = New System.Drawing.Size(550, 155)
        Me.DataGridView2.TabIndex = 12
        '
        'kdBpInvalid
        '
        Me.kdBpInvalid.DataPropertyName = "kdBp"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.kdBpInvalid.DefaultCellStyle = DataGridViewCellStyle25
        Me.kdBpInvalid.HeaderText = "Nama Worksheet"
        Me.kdBpInvalid.Name = "kdBpInvalid"
        Me.kdBpInvalid.ReadOnly = True
        Me.kdBpInvalid.Width = 92
        '
        'barisInvalid
        '
        Me.barisInvalid.DataPropertyName = "baris"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.barisInvalid.DefaultCellStyle = DataGridViewCellStyle26
        Me.barisInvalid.HeaderText = "Baris Ke-"
        Me.barisInvalid.Name = "barisInvalid"
        Me.barisInvalid.ReadOnly = True
        Me.barisInvalid.Width = 92
        '
        'msPjkInvalid
        '
        Me.msPjkInvalid.DataPropertyName = "msPjk"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.msPjkInvalid.DefaultCellStyle = DataGridViewCellStyle27
        Me.msPjkInvalid.HeaderText = "Masa Pjk"
        Me.msPjkInvalid.Name = "msPjkInvalid"
        Me.msPjkInvalid.ReadOnly = True
        Me.msPjkInvalid.Visible = False
        Me.msPjkInvalid.Width = 50
        '
        'thPjkInvalid
        '
        Me.thPjkInvalid.DataPropertyName = "thPjk"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.thPjkInvalid.DefaultCellStyle = DataGridViewCellStyle28
        Me.thPjkInvalid.HeaderText = "Tahun Pjk"
        Me.thPjkInvalid.Name = "thPjkInvalid"
        Me.thPjkInvalid.ReadOnly = True
        Me.thPjkInvalid.Visible = False
        Me.thPjkInvalid.Width = 50
        '
        'ravInvalid
        '
        Me.ravInvalid.DataPropertyName = "rev"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ravInvalid.DefaultCellStyle = DataGridViewCellStyle29
        Me.ravInvalid.HeaderText = "Pbtln Ke-"
        Me.ravInvalid.Name = "ravInvalid"
        Me.ravInvalid.ReadOnly = True
        Me.ravInvalid.Visible = False
        Me.ravInvalid.Width = 50
        '
        'npwpInvalid
        '
        Me.npwpInvalid.DataPropertyName = "npwp"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.npwpInvalid.DefaultCellStyle = DataGridViewCellStyle30
        Me.npwpInvalid.HeaderText = "NPWP"
        Me.npwpInvalid.Name = "npwpInvalid"
        Me.npwpInvalid.ReadOnly = True
        Me.npwpInvalid.Width = 92
        '
        'kdIdInvalid
        '
        Me.kdIdInvalid.DataPropertyName = "kdId"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.kdIdInvalid.DefaultCellStyle = DataGridViewCellStyle31
        Me.kdIdInvalid.HeaderText = "Kode Id"
        Me.kdIdInvalid.Name = "kdIdInvalid"
        Me.kdIdInvalid.ReadOnly = True
        Me.kdIdInvalid.Visible = False
        Me.kdIdInvalid.Width = 50
        '
        'nomorIdInvalid
        '
        Me.nomorIdInvalid.DataPropertyName = "nomorId"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.nomorIdInvalid.DefaultCellStyle = DataGridViewCellStyle32
        Me.nomorIdInvalid.HeaderText = "Nomor Identitas"
        Me.nomorIdInvalid.Name = "nomorIdInvalid"
        Me.nomorIdInvalid.ReadOnly = True
        Me.nomorIdInvalid.Visible = False
        '
        'namaInvalid
        '
        Me.namaInvalid.DataPropertyName = "nama"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.namaInvalid.DefaultCellStyle = DataGridViewCellStyle33
        Me.namaInvalid.HeaderText = "Nama"
        Me.namaInvalid.Name = "namaInvalid"
        Me.namaInvalid.ReadOnly = True
        Me.namaInvalid.Width = 92
        '
        'alamatInvalid
        '
        Me.alamatInvalid.DataPropertyName = "alamat"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.alamatInvalid.DefaultCellStyle = DataGridViewCellStyle34
        Me.alamatInvalid.HeaderText = "Alamat"
        Me.alamatInvalid.Name = "alamatInvalid"
        Me.alamatInvalid.ReadOnly = True
        Me.alamatInvalid.Width = 93
        '
        'nomorInvalid
        '
        Me.nomorInvalid.DataPropertyName = "nomor"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.nomorInvalid.DefaultCellStyle = DataGridViewCellStyle35
        Me.nomorInvalid.HeaderText = "Nomor Bp / NTPN"
        Me.nomorInvalid.Name = "nomorInvalid"
        Me.nomorInvalid.ReadOnly = True
        Me.nomorInvalid.Width = 92
        '
        'tanggalInvalid
        '
        Me.tanggalInvalid.DataPropertyName = "tanggal"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.tanggalInvalid.DefaultCellStyle = DataGridViewCellStyle36
        Me.tanggalInvalid.HeaderText = "Tanggal Bp / Setor"
        Me.tanggalInvalid.Name = "tanggalInvalid"
        Me.tanggalInvalid.ReadOnly = True
        Me.tanggalInvalid.Width = 92
        '
        'jmlBrutoInvalid
        '
        Me.jmlBrutoInvalid.DataPropertyName = "jmlBruto"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle37.Format = "N0"
        DataGridViewCellStyle37.NullValue = "0"
        Me.jmlBrutoInvalid.DefaultCellStyle = DataGridViewCellStyle37
        Me.jmlBrutoInvalid.HeaderText = "Jumlah Bruto"
        Me.jmlBrutoInvalid.Name = "jmlBrutoInvalid"
        Me.jmlBrutoInvalid.ReadOnly = True
        Me.jmlBrutoInvalid.Width = 92
        '
        'jmlPPhInvalid
        '
        Me.jmlPPhInvalid.DataPropertyName = "jmlPPh"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle38.Format = "N0"
        DataGridViewCellStyle38.NullValue = "0"
        Me.jmlPPhInvalid.DefaultCellStyle = DataGridViewCellStyle38
        Me.jmlPPhInvalid.HeaderText = "Jumlah PPh"
        Me.jmlPPhInvalid.Name = "jmlPPhInvalid"
        Me.jmlPPhInvalid.ReadOnly = True
        Me.jmlPPhInvalid.Visible = False
        '
        'ketErrorInvalid
        '
        Me.ketErrorInvalid.DataPropertyName = "keterror"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ketErrorInvalid.DefaultCellStyle = DataGridViewCellStyle39
        Me.ketErrorInvalid.HeaderText = "Keterangan Error"
        Me.ketErrorInvalid.Name = "ketErrorInvalid"
        Me.ketErrorInvalid.ReadOnly = True
        Me.ketErrorInvalid.Width = 92
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Location = New System.Drawing.Point(11, 84)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(1)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView2)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Size = New System.Drawing.Size(563, 423)
        Me.SplitContainer1.SplitterDistance = 218
        Me.SplitContainer1.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Data Bukti Potong (Valid)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(126, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Data Bukti Potong (Valid)"
        '
        'ImporBp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 568)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ImporBp"
        Me.Padding = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.Text = "Impor Bukti Potong PPh Final Pasal 4 Ayat (2)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents kdBpValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents barisValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents msPjkValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents thPjkValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents revValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents npwpValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kdIdValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomorIdValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents namaValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents alamatValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomorValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tanggalValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jmlBrutoValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jmlPPhValid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kdBpInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents barisInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents msPjkInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents thPjkInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ravInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents npwpInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kdIdInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomorIdInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents namaInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents alamatInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomorInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tanggalInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jmlBrutoInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jmlPPhInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ketErrorInvalid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
End Namespace
