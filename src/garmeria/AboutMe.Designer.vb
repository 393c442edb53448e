Namespace garmeria
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutMe
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelProductName = New System.Windows.Forms.Label()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.LabelCopyright = New System.Windows.Forms.Label()
        Me.LabelCompanyName = New System.Windows.Forms.Label()
        Me.TextBoxDescription = New System.Windows.Forms.TextBox()
        Me.ButtonAboutMeOk = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBoxUSBDisk = New System.Windows.Forms.CheckBox()
        Me.TextBoxXuliehao4 = New System.Windows.Forms.TextBox()
        Me.TextBoxZuCeHao4 = New System.Windows.Forms.TextBox()
        Me.TextBoxXuliehao3 = New System.Windows.Forms.TextBox()
        Me.TextBoxZuCeHao3 = New System.Windows.Forms.TextBox()
        Me.TextBoxXuliehao2 = New System.Windows.Forms.TextBox()
        Me.TextBoxXuliehao1 = New System.Windows.Forms.TextBox()
        Me.TextBoxZuCeHao2 = New System.Windows.Forms.TextBox()
        Me.TextBoxZuCeHao1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelProductName
        '
        Me.LabelProductName.AutoSize = True
        Me.LabelProductName.Location = New System.Drawing.Point(2, 70)
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.Size = New System.Drawing.Size(77, 12)
        Me.LabelProductName.TabIndex = 1
        Me.LabelProductName.Text = "程序：garmeria"
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Location = New System.Drawing.Point(2, 94)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(29, 12)
        Me.LabelVersion.TabIndex = 2
        Me.LabelVersion.Text = "版本"
        '
        'LabelCopyright
        '
        Me.LabelCopyright.AutoSize = True
        Me.LabelCopyright.Location = New System.Drawing.Point(2, 120)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Size = New System.Drawing.Size(29, 12)
        Me.LabelCopyright.TabIndex = 3
        Me.LabelCopyright.Text = "版权"
        '
        'LabelCompanyName
        '
        Me.LabelCompanyName.AutoSize = True
        Me.LabelCompanyName.Location = New System.Drawing.Point(2, 142)
        Me.LabelCompanyName.Name = "LabelCompanyName"
        Me.LabelCompanyName.Size = New System.Drawing.Size(29, 12)
        Me.LabelCompanyName.TabIndex = 4
        Me.LabelCompanyName.Text = "公司"
        '
        'TextBoxDescription
        '
        Me.TextBoxDescription.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TextBoxDescription.Enabled = False
        Me.TextBoxDescription.Location = New System.Drawing.Point(1, 160)
        Me.TextBoxDescription.Multiline = True
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.ReadOnly = True
        Me.TextBoxDescription.Size = New System.Drawing.Size(415, 37)
        Me.TextBoxDescription.TabIndex = 5
        Me.TextBoxDescription.Text = "说明，运行时会改写这里信息"
        '
        'ButtonAboutMeOk
        '
        Me.ButtonAboutMeOk.Location = New System.Drawing.Point(343, 203)
        Me.ButtonAboutMeOk.Name = "ButtonAboutMeOk"
        Me.ButtonAboutMeOk.Size = New System.Drawing.Size(63, 25)
        Me.ButtonAboutMeOk.TabIndex = 6
        Me.ButtonAboutMeOk.Text = "确 定"
        Me.ButtonAboutMeOk.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBoxUSBDisk)
        Me.Panel1.Controls.Add(Me.TextBoxXuliehao4)
        Me.Panel1.Controls.Add(Me.TextBoxZuCeHao4)
        Me.Panel1.Controls.Add(Me.TextBoxXuliehao3)
        Me.Panel1.Controls.Add(Me.TextBoxZuCeHao3)
        Me.Panel1.Controls.Add(Me.TextBoxXuliehao2)
        Me.Panel1.Controls.Add(Me.TextBoxXuliehao1)
        Me.Panel1.Controls.Add(Me.TextBoxZuCeHao2)
        Me.Panel1.Controls.Add(Me.TextBoxZuCeHao1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(185, 65)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(231, 67)
        Me.Panel1.TabIndex = 7
        Me.Panel1.Visible = False
        '
        'CheckBoxUSBDisk
        '
        Me.CheckBoxUSBDisk.AutoSize = True
        Me.CheckBoxUSBDisk.Location = New System.Drawing.Point(1, 50)
        Me.CheckBoxUSBDisk.Name = "CheckBoxUSBDisk"
        Me.CheckBoxUSBDisk.Size = New System.Drawing.Size(72, 16)
        Me.CheckBoxUSBDisk.TabIndex = 4
        Me.CheckBoxUSBDisk.Text = "优盘注册"
        Me.CheckBoxUSBDisk.UseVisualStyleBackColor = True
        '
        'TextBoxXuliehao4
        '
        Me.TextBoxXuliehao4.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TextBoxXuliehao4.Location = New System.Drawing.Point(189, 3)
        Me.TextBoxXuliehao4.Name = "TextBoxXuliehao4"
        Me.TextBoxXuliehao4.ReadOnly = True
        Me.TextBoxXuliehao4.Size = New System.Drawing.Size(38, 21)
        Me.TextBoxXuliehao4.TabIndex = 3
        Me.TextBoxXuliehao4.Text = "1234"
        Me.TextBoxXuliehao4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxZuCeHao4
        '
        Me.TextBoxZuCeHao4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBoxZuCeHao4.Location = New System.Drawing.Point(189, 25)
        Me.TextBoxZuCeHao4.Name = "TextBoxZuCeHao4"
        Me.TextBoxZuCeHao4.Size = New System.Drawing.Size(38, 21)
        Me.TextBoxZuCeHao4.TabIndex = 3
        Me.TextBoxZuCeHao4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxXuliehao3
        '
        Me.TextBoxXuliehao3.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TextBoxXuliehao3.Location = New System.Drawing.Point(145, 3)
        Me.TextBoxXuliehao3.Name = "TextBoxXuliehao3"
        Me.TextBoxXuliehao3.ReadOnly = True
        Me.TextBoxXuliehao3.Size = New System.Drawing.Size(38, 21)
        Me.TextBoxXuliehao3.TabIndex = 3
        Me.TextBoxXuliehao3.Text = "1234"
        Me.TextBoxXuliehao3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxZuCeHao3
        '
        Me.TextBoxZuCeHao3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBoxZuCeHao3.Location = New System.Drawing.Point(145, 25)
        Me.TextBoxZuCeHao3.Name = "TextBoxZuCeHao3"
        Me.TextBoxZuCeHao3.Size = New System.Drawing.Size(38, 21)
        Me.TextBoxZuCeHao3.TabIndex = 3
        Me.TextBoxZuCeHao3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxXuliehao2
        '
        Me.TextBoxXuliehao2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TextBoxXuliehao2.Location = New System.Drawing.Point(101, 3)
        Me.TextBoxXuliehao2.Name = "TextBoxXuliehao2"
        Me.TextBoxXuliehao2.ReadOnly = True
        Me.TextBoxXuliehao2.Size = New System.Drawing.Size(38, 21)
        Me.TextBoxXuliehao2.TabIndex = 3
        Me.TextBoxXuliehao2.Text = "1234"
        Me.TextBoxXuliehao2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxXuliehao1
        '
        Me.TextBoxXuliehao1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TextBoxXuliehao1.Location = New System.Drawing.Point(57, 3)
        Me.TextBoxXuliehao1.Name = "TextBoxXuliehao1"
        Me.TextBoxXuliehao1.ReadOnly = True
        Me.TextBoxXuliehao1.Size = New System.Drawing.Size(38, 21)
        Me.TextBoxXuliehao1.TabIndex = 3
        Me.TextBoxXuliehao1.Text = "1234"
        Me.TextBoxXuliehao1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxZuCeHao2
        '
        Me.TextBoxZuCeHao2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBoxZuCeHao2.Location = New System.Drawing.Point(101, 25)
        Me.TextBoxZuCeHao2.Name = "TextBoxZuCeHao2"
        Me.TextBoxZuCeHao2.Size = New System.Drawing.Size(38, 21)
        Me.TextBoxZuCeHao2.TabIndex = 3
        Me.TextBoxZuCeHao2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxZuCeHao1
        '
        Me.TextBoxZuCeHao1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBoxZuCeHao1.Location = New System.Drawing.Point(57, 25)
        Me.TextBoxZuCeHao1.Name = "TextBoxZuCeHao1"
        Me.TextBoxZuCeHao1.Size = New System.Drawing.Size(38, 21)
        Me.TextBoxZuCeHao1.TabIndex = 3
        Me.TextBoxZuCeHao1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "注册码："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "序列号："
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.测友论坛
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(416, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'AboutMe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(418, 228)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonAboutMeOk)
        Me.Controls.Add(Me.TextBoxDescription)
        Me.Controls.Add(Me.LabelCompanyName)
        Me.Controls.Add(Me.LabelCopyright)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.LabelProductName)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutMe"
        Me.Padding = New System.Windows.Forms.Padding(9, 8, 9, 8)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AboutMe"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
    Friend WithEvents LabelCompanyName As System.Windows.Forms.Label
    Friend WithEvents TextBoxDescription As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAboutMeOk As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxZuCeHao1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxUSBDisk As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxZuCeHao4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxZuCeHao3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxZuCeHao2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxXuliehao4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxXuliehao3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxXuliehao2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxXuliehao1 As System.Windows.Forms.TextBox

End Class
End Namespace
