<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BukaSpt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BukaSpt))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jnsSptString = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.masapjk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.thnPjk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.revNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idSpt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jnsSpt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fgCsv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.no, Me.jnsSptString, Me.masapjk, Me.thnPjk, Me.revNo, Me.idSpt, Me.jnsSpt, Me.fgCsv})
        Me.DataGridView1.Location = New System.Drawing.Point(18, 45)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(522, 231)
        Me.DataGridView1.TabIndex = 4
        '
        'no
        '
        Me.no.DataPropertyName = "no"
        Me.no.HeaderText = "No."
        Me.no.Name = "no"
        Me.no.ReadOnly = True
        '
        'jnsSptString
        '
        Me.jnsSptString.DataPropertyName = "jnsSptString"
        Me.jnsSptString.HeaderText = "Jenis SPT"
        Me.jnsSptString.Name = "jnsSptString"
        Me.jnsSptString.ReadOnly = True
        '
        'masapjk
        '
        Me.masapjk.DataPropertyName = "masaPjk"
        Me.masapjk.HeaderText = "Masa Pajak"
        Me.masapjk.Name = "masapjk"
        Me.masapjk.ReadOnly = True
        '
        'thnPjk
        '
        Me.thnPjk.DataPropertyName = "thnPjk"
        Me.thnPjk.HeaderText = "Tahun Pajak"
        Me.thnPjk.Name = "thnPjk"
        Me.thnPjk.ReadOnly = True
        '
        'revNo
        '
        Me.revNo.DataPropertyName = "revNo"
        Me.revNo.HeaderText = "Pbtl Ke-"
        Me.revNo.Name = "revNo"
        Me.revNo.ReadOnly = True
        '
        'idSpt
        '
        Me.idSpt.DataPropertyName = "idSpt"
        Me.idSpt.HeaderText = "idSpt"
        Me.idSpt.Name = "idSpt"
        Me.idSpt.ReadOnly = True
        Me.idSpt.Visible = False
        '
        'jnsSpt
        '
        Me.jnsSpt.DataPropertyName = "jnsSpt"
        Me.jnsSpt.HeaderText = "jnsSpt"
        Me.jnsSpt.Name = "jnsSpt"
        Me.jnsSpt.ReadOnly = True
        Me.jnsSpt.Visible = False
        '
        'fgCsv
        '
        Me.fgCsv.DataPropertyName = "fgCsv"
        Me.fgCsv.HeaderText = "fgCsv"
        Me.fgCsv.Name = "fgCsv"
        Me.fgCsv.ReadOnly = True
        Me.fgCsv.Visible = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(428, 311)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 35)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "&Buka"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 280)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(253, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Silahkan pilih untuk membuka SPT"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(226, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Data SPT yang pernah dibuat :"
        '
        'BukaSpt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 369)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BukaSpt"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BukaSpt"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jnsSptString As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents masapjk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents thnPjk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents revNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idSpt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jnsSpt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fgCsv As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
