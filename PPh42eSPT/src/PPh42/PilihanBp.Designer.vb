Namespace PPh42
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PilihanBp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PilihanBp))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Bp4 = New System.Windows.Forms.RadioButton()
        Me.Bp6 = New System.Windows.Forms.RadioButton()
        Me.Bp7 = New System.Windows.Forms.RadioButton()
        Me.Bp8 = New System.Windows.Forms.RadioButton()
        Me.Bp9 = New System.Windows.Forms.RadioButton()
        Me.Bp10 = New System.Windows.Forms.RadioButton()
        Me.Bp11 = New System.Windows.Forms.RadioButton()
        Me.Bp16 = New System.Windows.Forms.RadioButton()
        Me.Bp5 = New System.Windows.Forms.RadioButton()
        Me.Bp19 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(447, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Pilih Jenis Bukti Pemotongan/Pemungutan PPh Final Pasal 4 Ayat (2):"
        '
        'Bp4
        '
        Me.Bp4.AutoSize = True
        Me.Bp4.Location = New System.Drawing.Point(48, 37)
        Me.Bp4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bp4.Name = "Bp4"
        Me.Bp4.Size = New System.Drawing.Size(154, 21)
        Me.Bp4.TabIndex = 1
        Me.Bp4.TabStop = True
        Me.Bp4.Text = "atas Hadiah Undian"
        Me.Bp4.UseVisualStyleBackColor = True
        '
        'Bp6
        '
        Me.Bp6.AutoSize = True
        Me.Bp6.Location = New System.Drawing.Point(48, 94)
        Me.Bp6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bp6.Name = "Bp6"
        Me.Bp6.Size = New System.Drawing.Size(585, 21)
        Me.Bp6.TabIndex = 2
        Me.Bp6.TabStop = True
        Me.Bp6.Text = "atas Penghasilan Dari Transaksi Penjualan Saham Yang Diperdagangkan Di Bursa Efe" & _
    "k"
        Me.Bp6.UseVisualStyleBackColor = True
        '
        'Bp7
        '
        Me.Bp7.AutoSize = True
        Me.Bp7.Location = New System.Drawing.Point(48, 122)
        Me.Bp7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bp7.Name = "Bp7"
        Me.Bp7.Size = New System.Drawing.Size(386, 21)
        Me.Bp7.TabIndex = 3
        Me.Bp7.TabStop = True
        Me.Bp7.Text = "atas Penghasilan Persewaan Tanah dan/atau Bangunan"
        Me.Bp7.UseVisualStyleBackColor = True
        '
        'Bp8
        '
        Me.Bp8.AutoSize = True
        Me.Bp8.Location = New System.Drawing.Point(48, 150)
        Me.Bp8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bp8.Name = "Bp8"
        Me.Bp8.Size = New System.Drawing.Size(317, 21)
        Me.Bp8.TabIndex = 5
        Me.Bp8.TabStop = True
        Me.Bp8.Text = "atas Penghasilan Dari Usaha Jasa Konstruksi"
        Me.Bp8.UseVisualStyleBackColor = True
        '
        'Bp9
        '
        Me.Bp9.AutoSize = True
        Me.Bp9.Location = New System.Drawing.Point(48, 178)
        Me.Bp9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bp9.Name = "Bp9"
        Me.Bp9.Size = New System.Drawing.Size(497, 21)
        Me.Bp9.TabIndex = 7
        Me.Bp9.TabStop = True
        Me.Bp9.Text = "atas Bunga dan/atau Diskonto Obligasi dan Surat Berharga Negara (SBN)"
        Me.Bp9.UseVisualStyleBackColor = True
        '
        'Bp10
        '
        Me.Bp10.AutoSize = True
        Me.Bp10.Location = New System.Drawing.Point(48, 206)
        Me.Bp10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bp10.Name = "Bp10"
        Me.Bp10.Size = New System.Drawing.Size(635, 21)
        Me.Bp10.TabIndex = 8
        Me.Bp10.TabStop = True
        Me.Bp10.Text = "atas Bunga Simpanan yang Dibayarkan Oleh Koperasi Kepada Anggota Koperasi Orang " & _
    "Pribadi"
        Me.Bp10.UseVisualStyleBackColor = True
        '
        'Bp11
        '
        Me.Bp11.AutoSize = True
        Me.Bp11.Location = New System.Drawing.Point(48, 235)
        Me.Bp11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bp11.Name = "Bp11"
        Me.Bp11.Size = New System.Drawing.Size(560, 21)
        Me.Bp11.TabIndex = 9
        Me.Bp11.TabStop = True
        Me.Bp11.Text = "atas Deviden yang Diterima atau Diperoleh Wajib Pajak Orang Pribadi Dalam Negeri"
        Me.Bp11.UseVisualStyleBackColor = True
        '
        'Bp16
        '
        Me.Bp16.AutoSize = True
        Me.Bp16.Location = New System.Drawing.Point(48, 263)
        Me.Bp16.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bp16.Name = "Bp16"
        Me.Bp16.Size = New System.Drawing.Size(734, 21)
        Me.Bp16.TabIndex = 11
        Me.Bp16.TabStop = True
        Me.Bp16.Text = "atas Penghasilan Dari Usaha yang Diterima atau Diperoleh Wajib Pajak yang Memili" & _
    "ki Peredaran Bruto Tertentu"
        Me.Bp16.UseVisualStyleBackColor = True
        '
        'Bp5
        '
        Me.Bp5.AutoSize = True
        Me.Bp5.Location = New System.Drawing.Point(48, 66)
        Me.Bp5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bp5.Name = "Bp5"
        Me.Bp5.Size = New System.Drawing.Size(387, 21)
        Me.Bp5.TabIndex = 12
        Me.Bp5.TabStop = True
        Me.Bp5.Text = "atas Bunga Deposito/Tabungan, Diskonto SBI, Jasa Giro"
        Me.Bp5.UseVisualStyleBackColor = True
        '
        'Bp19
        '
        Me.Bp19.AutoSize = True
        Me.Bp19.Location = New System.Drawing.Point(48, 291)
        Me.Bp19.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Bp19.Name = "Bp19"
        Me.Bp19.Size = New System.Drawing.Size(749, 21)
        Me.Bp19.TabIndex = 13
        Me.Bp19.TabStop = True
        Me.Bp19.Text = "atas Sewa dan Penghasilan Lain Sehubungan dengan Penggunaan Harta selain Sewa Ta" & _
    "nah dan/atau Bangunan"
        Me.Bp19.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = Global.PPh42.eSPT.My.Resources.Resources._Next
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(668, 353)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 28)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "   Lanjutkan"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PilihanBp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 396)
        Me.Controls.Add(Me.Bp19)
        Me.Controls.Add(Me.Bp5)
        Me.Controls.Add(Me.Bp16)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Bp11)
        Me.Controls.Add(Me.Bp10)
        Me.Controls.Add(Me.Bp9)
        Me.Controls.Add(Me.Bp8)
        Me.Controls.Add(Me.Bp7)
        Me.Controls.Add(Me.Bp6)
        Me.Controls.Add(Me.Bp4)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PilihanBp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Bp4 As System.Windows.Forms.RadioButton
    Friend WithEvents Bp6 As System.Windows.Forms.RadioButton
    Friend WithEvents Bp7 As System.Windows.Forms.RadioButton
    Friend WithEvents Bp8 As System.Windows.Forms.RadioButton
    Friend WithEvents Bp9 As System.Windows.Forms.RadioButton
    Friend WithEvents Bp10 As System.Windows.Forms.RadioButton
    Friend WithEvents Bp11 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Bp16 As System.Windows.Forms.RadioButton
    Friend WithEvents Bp5 As System.Windows.Forms.RadioButton
    Friend WithEvents Bp19 As System.Windows.Forms.RadioButton
End Class
End Namespace
