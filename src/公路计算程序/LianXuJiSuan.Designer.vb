Namespace 公路计算程序
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LianXuJiSuan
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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LianXuJiSuan))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtJiSuanZongDianLICHeng = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtZhongDianZhongHao = New System.Windows.Forms.TextBox
        Me.TextQiDianZhuangHao = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.POBJingDu = New System.Windows.Forms.ProgressBar
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.BtnStartCal = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.BtnAllBack = New System.Windows.Forms.Button
        Me.BtnDanXuanBack = New System.Windows.Forms.Button
        Me.BtnAllTo = New System.Windows.Forms.Button
        Me.BtnDanXuanTo = New System.Windows.Forms.Button
        Me.LstBack = New System.Windows.Forms.ListBox
        Me.LstTO = New System.Windows.Forms.ListBox
        Me.BtnWriteToFile = New System.Windows.Forms.Button
        Me.TxtToolXH = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtToolXP = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtToolYP = New System.Windows.Forms.TextBox
        Me.CmbDian = New System.Windows.Forms.ComboBox
        Me.TxtJiSuanQiZhuangHao = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtPianJu = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtJianJu = New System.Windows.Forms.TextBox
        Me.BtnNextZhuangHao = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'TxtJiSuanZongDianLICHeng
        '
        Me.TxtJiSuanZongDianLICHeng.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtJiSuanZongDianLICHeng.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.TxtJiSuanZongDianLICHeng, "TxtJiSuanZongDianLICHeng")
        Me.TxtJiSuanZongDianLICHeng.Name = "TxtJiSuanZongDianLICHeng"
        Me.TxtJiSuanZongDianLICHeng.TabStop = False
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'TxtZhongDianZhongHao
        '
        Me.TxtZhongDianZhongHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.TxtZhongDianZhongHao, "TxtZhongDianZhongHao")
        Me.TxtZhongDianZhongHao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhongDianZhongHao.Name = "TxtZhongDianZhongHao"
        '
        'TextQiDianZhuangHao
        '
        Me.TextQiDianZhuangHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.TextQiDianZhuangHao, "TextQiDianZhuangHao")
        Me.TextQiDianZhuangHao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextQiDianZhuangHao.Name = "TextQiDianZhuangHao"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.BtnNextZhuangHao)
        Me.Panel1.Controls.Add(Me.POBJingDu)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.BtnStartCal)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.BtnAllBack)
        Me.Panel1.Controls.Add(Me.BtnDanXuanBack)
        Me.Panel1.Controls.Add(Me.BtnAllTo)
        Me.Panel1.Controls.Add(Me.BtnDanXuanTo)
        Me.Panel1.Controls.Add(Me.LstBack)
        Me.Panel1.Controls.Add(Me.LstTO)
        Me.Panel1.Controls.Add(Me.BtnWriteToFile)
        Me.Panel1.Controls.Add(Me.TxtToolXH)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TxtToolXP)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.TxtToolYP)
        Me.Panel1.Controls.Add(Me.CmbDian)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'POBJingDu
        '
        resources.ApplyResources(Me.POBJingDu, "POBJingDu")
        Me.POBJingDu.Name = "POBJingDu"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'BtnStartCal
        '
        Me.BtnStartCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnStartCal.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.BtnStartCal, "BtnStartCal")
        Me.BtnStartCal.Name = "BtnStartCal"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'BtnAllBack
        '
        Me.BtnAllBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnAllBack.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.BtnAllBack, "BtnAllBack")
        Me.BtnAllBack.Name = "BtnAllBack"
        '
        'BtnDanXuanBack
        '
        Me.BtnDanXuanBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnDanXuanBack.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.BtnDanXuanBack, "BtnDanXuanBack")
        Me.BtnDanXuanBack.Name = "BtnDanXuanBack"
        '
        'BtnAllTo
        '
        Me.BtnAllTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnAllTo.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.BtnAllTo, "BtnAllTo")
        Me.BtnAllTo.Name = "BtnAllTo"
        '
        'BtnDanXuanTo
        '
        Me.BtnDanXuanTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnDanXuanTo.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.BtnDanXuanTo, "BtnDanXuanTo")
        Me.BtnDanXuanTo.Name = "BtnDanXuanTo"
        '
        'LstBack
        '
        Me.LstBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LstBack.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.LstBack, "LstBack")
        Me.LstBack.Name = "LstBack"
        '
        'LstTO
        '
        Me.LstTO.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LstTO.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.LstTO.Items.Add(resources.GetString("LstTO.Items"))
        Me.LstTO.Items.Add(resources.GetString("LstTO.Items1"))
        Me.LstTO.Items.Add(resources.GetString("LstTO.Items2"))
        Me.LstTO.Items.Add(resources.GetString("LstTO.Items3"))
        Me.LstTO.Items.Add(resources.GetString("LstTO.Items4"))
        Me.LstTO.Items.Add(resources.GetString("LstTO.Items5"))
        Me.LstTO.Items.Add(resources.GetString("LstTO.Items6"))
        Me.LstTO.Items.Add(resources.GetString("LstTO.Items7"))
        resources.ApplyResources(Me.LstTO, "LstTO")
        Me.LstTO.Name = "LstTO"
        '
        'BtnWriteToFile
        '
        Me.BtnWriteToFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnWriteToFile.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.BtnWriteToFile, "BtnWriteToFile")
        Me.BtnWriteToFile.Name = "BtnWriteToFile"
        '
        'TxtToolXH
        '
        Me.TxtToolXH.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.TxtToolXH, "TxtToolXH")
        Me.TxtToolXH.ForeColor = System.Drawing.Color.Fuchsia
        Me.TxtToolXH.Name = "TxtToolXH"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'TxtToolXP
        '
        Me.TxtToolXP.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.TxtToolXP, "TxtToolXP")
        Me.TxtToolXP.ForeColor = System.Drawing.Color.Fuchsia
        Me.TxtToolXP.Name = "TxtToolXP"
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'TxtToolYP
        '
        Me.TxtToolYP.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.TxtToolYP, "TxtToolYP")
        Me.TxtToolYP.ForeColor = System.Drawing.Color.Fuchsia
        Me.TxtToolYP.Name = "TxtToolYP"
        '
        'CmbDian
        '
        Me.CmbDian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbDian.ForeColor = System.Drawing.Color.Fuchsia
        resources.ApplyResources(Me.CmbDian, "CmbDian")
        Me.CmbDian.Name = "CmbDian"
        '
        'TxtJiSuanQiZhuangHao
        '
        Me.TxtJiSuanQiZhuangHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtJiSuanQiZhuangHao.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.TxtJiSuanQiZhuangHao, "TxtJiSuanQiZhuangHao")
        Me.TxtJiSuanQiZhuangHao.Name = "TxtJiSuanQiZhuangHao"
        Me.TxtJiSuanQiZhuangHao.TabStop = False
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'TxtPianJu
        '
        Me.TxtPianJu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtPianJu.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.TxtPianJu, "TxtPianJu")
        Me.TxtPianJu.Name = "TxtPianJu"
        Me.TxtPianJu.TabStop = False
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'TxtJianJu
        '
        Me.TxtJianJu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtJianJu.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.TxtJianJu, "TxtJianJu")
        Me.TxtJianJu.Name = "TxtJianJu"
        Me.TxtJianJu.TabStop = False
        '
        'BtnNextZhuangHao
        '
        Me.BtnNextZhuangHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnNextZhuangHao.ForeColor = System.Drawing.Color.MediumSlateBlue
        resources.ApplyResources(Me.BtnNextZhuangHao, "BtnNextZhuangHao")
        Me.BtnNextZhuangHao.Name = "BtnNextZhuangHao"
        '
        'LianXuJiSuan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.TxtJianJu)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtPianJu)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtJiSuanQiZhuangHao)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtZhongDianZhongHao)
        Me.Controls.Add(Me.TextQiDianZhuangHao)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TxtJiSuanZongDianLICHeng)
        Me.Controls.Add(Me.Label15)
        Me.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.MinimizeBox = False
        Me.Name = "LianXuJiSuan"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtJiSuanZongDianLICHeng As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtZhongDianZhongHao As System.Windows.Forms.TextBox
    Friend WithEvents TextQiDianZhuangHao As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CmbDian As System.Windows.Forms.ComboBox
    Friend WithEvents BtnStartCal As System.Windows.Forms.Button
    Friend WithEvents TxtToolXH As System.Windows.Forms.TextBox
    Friend WithEvents TxtToolXP As System.Windows.Forms.TextBox
    Friend WithEvents TxtToolYP As System.Windows.Forms.TextBox
    Friend WithEvents BtnWriteToFile As System.Windows.Forms.Button
    Friend WithEvents LstBack As System.Windows.Forms.ListBox
    Friend WithEvents LstTO As System.Windows.Forms.ListBox
    Friend WithEvents BtnDanXuanTo As System.Windows.Forms.Button
    Friend WithEvents BtnAllTo As System.Windows.Forms.Button
    Friend WithEvents BtnAllBack As System.Windows.Forms.Button
    Friend WithEvents BtnDanXuanBack As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtJiSuanQiZhuangHao As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtPianJu As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtJianJu As System.Windows.Forms.TextBox
    Friend WithEvents POBJingDu As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnNextZhuangHao As System.Windows.Forms.Button
End Class
End Namespace
