Namespace PPh42
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PilihanBpSS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PilihanBpSS))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Bp14 = New System.Windows.Forms.RadioButton()
        Me.Bp15 = New System.Windows.Forms.RadioButton()
        Me.Bp12 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 14)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(395, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Pilih Jenis PPh Final Pasal 4 Ayat (2) Menyetor Sendiri :"
        '
        'Bp14
        '
        Me.Bp14.AutoSize = True
        Me.Bp14.Location = New System.Drawing.Point(54, 82)
        Me.Bp14.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bp14.Name = "Bp14"
        Me.Bp14.Size = New System.Drawing.Size(433, 24)
        Me.Bp14.TabIndex = 1
        Me.Bp14.TabStop = True
        Me.Bp14.Text = "atas Penghasilan Persewaan Tanah dan/atau Bangunan"
        Me.Bp14.UseVisualStyleBackColor = True
        '
        'Bp15
        '
        Me.Bp15.AutoSize = True
        Me.Bp15.Location = New System.Drawing.Point(54, 117)
        Me.Bp15.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bp15.Name = "Bp15"
        Me.Bp15.Size = New System.Drawing.Size(356, 24)
        Me.Bp15.TabIndex = 2
        Me.Bp15.TabStop = True
        Me.Bp15.Text = "atas Penghasilan Dari Usaha Jasa Konstruksi"
        Me.Bp15.UseVisualStyleBackColor = True
        '
        'Bp12
        '
        Me.Bp12.AutoSize = True
        Me.Bp12.Location = New System.Drawing.Point(54, 46)
        Me.Bp12.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bp12.Name = "Bp12"
        Me.Bp12.Size = New System.Drawing.Size(343, 24)
        Me.Bp12.TabIndex = 0
        Me.Bp12.TabStop = True
        Me.Bp12.Text = "atas Pengalihan Hak atas Tanah/Bangunan"
        Me.Bp12.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = My.Resources.Resources._Next
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(406, 162)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(122, 35)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "   Lanjutkan"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PilihanBpSS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(546, 215)
        Me.Controls.Add(Me.Bp12)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Bp15)
        Me.Controls.Add(Me.Bp14)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PilihanBpSS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Bp14 As System.Windows.Forms.RadioButton
    Friend WithEvents Bp15 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Bp12 As System.Windows.Forms.RadioButton
End Class
End Namespace
