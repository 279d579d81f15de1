<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListPbk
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ListPbk))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.IdPbk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idspt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TanggalPbk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomorPbk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JumlahPbk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdPbk, Me.idspt, Me.TanggalPbk, Me.NomorPbk, Me.JumlahPbk})
        Me.DataGridView1.Location = New System.Drawing.Point(24, 18)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(532, 411)
        Me.DataGridView1.TabIndex = 23
        '
        'IdPbk
        '
        Me.IdPbk.DataPropertyName = "IdPbk"
        Me.IdPbk.HeaderText = "id"
        Me.IdPbk.Name = "IdPbk"
        Me.IdPbk.ReadOnly = True
        Me.IdPbk.Visible = False
        '
        'idspt
        '
        Me.idspt.DataPropertyName = "idspt"
        Me.idspt.HeaderText = "idspt"
        Me.idspt.Name = "idspt"
        Me.idspt.ReadOnly = True
        Me.idspt.Visible = False
        '
        'TanggalPbk
        '
        Me.TanggalPbk.DataPropertyName = "TanggalPbk"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TanggalPbk.DefaultCellStyle = DataGridViewCellStyle4
        Me.TanggalPbk.HeaderText = "Tanggal Pbk"
        Me.TanggalPbk.Name = "TanggalPbk"
        Me.TanggalPbk.ReadOnly = True
        '
        'NomorPbk
        '
        Me.NomorPbk.DataPropertyName = "NomorPbk"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NomorPbk.DefaultCellStyle = DataGridViewCellStyle5
        Me.NomorPbk.HeaderText = "Nomor Pbk"
        Me.NomorPbk.Name = "NomorPbk"
        Me.NomorPbk.ReadOnly = True
        '
        'JumlahPbk
        '
        Me.JumlahPbk.DataPropertyName = "JumlahPbk"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.JumlahPbk.DefaultCellStyle = DataGridViewCellStyle6
        Me.JumlahPbk.HeaderText = "Nilai Pbk"
        Me.JumlahPbk.Name = "JumlahPbk"
        Me.JumlahPbk.ReadOnly = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(444, 438)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(112, 35)
        Me.Button3.TabIndex = 26
        Me.Button3.Text = "  Hapus"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(322, 438)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 35)
        Me.Button2.TabIndex = 25
        Me.Button2.Text = "     Ubah"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(201, 438)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 35)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "   Tambah"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListPbk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(574, 488)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ListPbk"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Daftar Pemindahbukuan"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents IdPbk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idspt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TanggalPbk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomorPbk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JumlahPbk As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
