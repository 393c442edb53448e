Namespace 公路计算程序
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.FistCode = New System.Windows.Forms.Label
        Me.PalCode = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.FourCode = New System.Windows.Forms.Label
        Me.ThreeCode = New System.Windows.Forms.Label
        Me.SecondCode = New System.Windows.Forms.Label
        Me.Pal = New System.Windows.Forms.Panel
        Me.SafeCode4 = New System.Windows.Forms.TextBox
        Me.SafeCode3 = New System.Windows.Forms.TextBox
        Me.SafeCode2 = New System.Windows.Forms.TextBox
        Me.SafeCode1 = New System.Windows.Forms.TextBox
        Me.Btn1 = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.LBIYinHuang = New System.Windows.Forms.Label
        Me.LBIkaiHuMing = New System.Windows.Forms.Label
        Me.LBIKaiHuZangHao = New System.Windows.Forms.Label
        Me.PalCode.SuspendLayout()
        Me.Pal.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(239, 21)
        Me.Label2.Text = "版本：1.0.5"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label3.Location = New System.Drawing.Point(0, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(238, 21)
        Me.Label3.Text = "程序作者：示例工程公司　王明"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label4.Location = New System.Drawing.Point(2, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(238, 22)
        Me.Label4.Text = "QQ：12345678（示例用户）"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label5.Location = New System.Drawing.Point(1, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(238, 22)
        Me.Label5.Text = "版权归作者所有，并保留一切权利"
        '
        'FistCode
        '
        Me.FistCode.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.FistCode.Location = New System.Drawing.Point(13, 17)
        Me.FistCode.Name = "FistCode"
        Me.FistCode.Size = New System.Drawing.Size(36, 18)
        '
        'PalCode
        '
        Me.PalCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PalCode.Controls.Add(Me.Label8)
        Me.PalCode.Controls.Add(Me.FourCode)
        Me.PalCode.Controls.Add(Me.ThreeCode)
        Me.PalCode.Controls.Add(Me.SecondCode)
        Me.PalCode.Controls.Add(Me.FistCode)
        Me.PalCode.Location = New System.Drawing.Point(23, 175)
        Me.PalCode.Name = "PalCode"
        Me.PalCode.Size = New System.Drawing.Size(200, 42)
        Me.PalCode.Visible = False
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label8.Location = New System.Drawing.Point(13, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 15)
        Me.Label8.Text = "注册码"
        '
        'FourCode
        '
        Me.FourCode.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.FourCode.Location = New System.Drawing.Point(157, 17)
        Me.FourCode.Name = "FourCode"
        Me.FourCode.Size = New System.Drawing.Size(39, 18)
        '
        'ThreeCode
        '
        Me.ThreeCode.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.ThreeCode.Location = New System.Drawing.Point(106, 17)
        Me.ThreeCode.Name = "ThreeCode"
        Me.ThreeCode.Size = New System.Drawing.Size(39, 18)
        '
        'SecondCode
        '
        Me.SecondCode.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.SecondCode.Location = New System.Drawing.Point(58, 17)
        Me.SecondCode.Name = "SecondCode"
        Me.SecondCode.Size = New System.Drawing.Size(36, 18)
        '
        'Pal
        '
        Me.Pal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Pal.Controls.Add(Me.SafeCode4)
        Me.Pal.Controls.Add(Me.SafeCode3)
        Me.Pal.Controls.Add(Me.SafeCode2)
        Me.Pal.Controls.Add(Me.SafeCode1)
        Me.Pal.Location = New System.Drawing.Point(9, 143)
        Me.Pal.Name = "Pal"
        Me.Pal.Size = New System.Drawing.Size(214, 26)
        Me.Pal.Visible = False
        '
        'SafeCode4
        '
        Me.SafeCode4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SafeCode4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SafeCode4.Location = New System.Drawing.Point(168, 3)
        Me.SafeCode4.Name = "SafeCode4"
        Me.SafeCode4.Size = New System.Drawing.Size(42, 21)
        Me.SafeCode4.TabIndex = 3
        '
        'SafeCode3
        '
        Me.SafeCode3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SafeCode3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SafeCode3.Location = New System.Drawing.Point(117, 3)
        Me.SafeCode3.Name = "SafeCode3"
        Me.SafeCode3.Size = New System.Drawing.Size(42, 21)
        Me.SafeCode3.TabIndex = 2
        '
        'SafeCode2
        '
        Me.SafeCode2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SafeCode2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SafeCode2.Location = New System.Drawing.Point(59, 3)
        Me.SafeCode2.Name = "SafeCode2"
        Me.SafeCode2.Size = New System.Drawing.Size(42, 21)
        Me.SafeCode2.TabIndex = 1
        '
        'SafeCode1
        '
        Me.SafeCode1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SafeCode1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SafeCode1.Location = New System.Drawing.Point(3, 3)
        Me.SafeCode1.Name = "SafeCode1"
        Me.SafeCode1.Size = New System.Drawing.Size(42, 21)
        Me.SafeCode1.TabIndex = 0
        '
        'Btn1
        '
        Me.Btn1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Btn1.Location = New System.Drawing.Point(91, 223)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(50, 25)
        Me.Btn1.TabIndex = 8
        Me.Btn1.Text = "注  册"
        Me.Btn1.Visible = False
        '
        'MainMenu1
        '
        '
        'LBIYinHuang
        '
        Me.LBIYinHuang.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.LBIYinHuang.Location = New System.Drawing.Point(5, 76)
        Me.LBIYinHuang.Name = "LBIYinHuang"
        Me.LBIYinHuang.Size = New System.Drawing.Size(232, 29)
        Me.LBIYinHuang.Text = "开户行：示例银行某某支行"
        Me.LBIYinHuang.Visible = False
        '
        'LBIkaiHuMing
        '
        Me.LBIkaiHuMing.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.LBIkaiHuMing.Location = New System.Drawing.Point(3, 105)
        Me.LBIkaiHuMing.Name = "LBIkaiHuMing"
        Me.LBIkaiHuMing.Size = New System.Drawing.Size(214, 17)
        Me.LBIkaiHuMing.Text = "开户名：张红"
        Me.LBIkaiHuMing.Visible = False
        '
        'LBIKaiHuZangHao
        '
        Me.LBIKaiHuZangHao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.LBIKaiHuZangHao.Location = New System.Drawing.Point(5, 122)
        Me.LBIKaiHuZangHao.Name = "LBIKaiHuZangHao"
        Me.LBIKaiHuZangHao.Size = New System.Drawing.Size(214, 21)
        Me.LBIKaiHuZangHao.Text = "账号：6200000000000000000"
        Me.LBIKaiHuZangHao.Visible = False
        '
        'FrmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.LBIKaiHuZangHao)
        Me.Controls.Add(Me.LBIkaiHuMing)
        Me.Controls.Add(Me.LBIYinHuang)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.Pal)
        Me.Controls.Add(Me.PalCode)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "FrmAbout"
        Me.Text = "garmeria"
        Me.PalCode.ResumeLayout(False)
        Me.Pal.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FistCode As System.Windows.Forms.Label
    Friend WithEvents PalCode As System.Windows.Forms.Panel
    Friend WithEvents FourCode As System.Windows.Forms.Label
    Friend WithEvents ThreeCode As System.Windows.Forms.Label
    Friend WithEvents SecondCode As System.Windows.Forms.Label
    Friend WithEvents Pal As System.Windows.Forms.Panel
    Friend WithEvents SafeCode4 As System.Windows.Forms.TextBox
    Friend WithEvents SafeCode3 As System.Windows.Forms.TextBox
    Friend WithEvents SafeCode2 As System.Windows.Forms.TextBox
    Friend WithEvents SafeCode1 As System.Windows.Forms.TextBox
    Friend WithEvents Btn1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents LBIYinHuang As System.Windows.Forms.Label
    Friend WithEvents LBIkaiHuMing As System.Windows.Forms.Label
    Friend WithEvents LBIKaiHuZangHao As System.Windows.Forms.Label
End Class
End Namespace
