Namespace 公路计算程序
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DuanMianCeLiang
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
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtPianJu = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtZhuangHao = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtResult = New System.Windows.Forms.TextBox
        Me.BtnStartCal = New System.Windows.Forms.Button
        Me.TxtSiCeH = New System.Windows.Forms.TextBox
        Me.TxtSiCeY = New System.Windows.Forms.TextBox
        Me.TxtSiCeX = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtSuoCeZhuanHao = New System.Windows.Forms.TextBox
        Me.BtnWriteResults = New System.Windows.Forms.Button
        Me.TxtSiCeZhuangHao = New System.Windows.Forms.TextBox
        Me.CmbZuoDuanMiaoGeShi = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.CkbBianPo = New System.Windows.Forms.CheckBox
        Me.TxtBianPo = New System.Windows.Forms.TextBox
        Me.TxtDaoBianJu = New System.Windows.Forms.TextBox
        Me.ContextMenuOpenCom = New System.Windows.Forms.ContextMenu
        Me.MenuOpCom = New System.Windows.Forms.MenuItem
        Me.MenuDuanKaiquanZhanYi = New System.Windows.Forms.MenuItem
        Me.MenuCeLiang = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label5.Location = New System.Drawing.Point(118, 274)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 19)
        Me.Label5.Text = "偏距"
        '
        'TxtPianJu
        '
        Me.TxtPianJu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtPianJu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtPianJu.Location = New System.Drawing.Point(159, 271)
        Me.TxtPianJu.Name = "TxtPianJu"
        Me.TxtPianJu.Size = New System.Drawing.Size(78, 25)
        Me.TxtPianJu.TabIndex = 161
        Me.TxtPianJu.TabStop = False
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label4.Location = New System.Drawing.Point(118, 252)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 18)
        Me.Label4.Text = "桩号"
        '
        'TxtZhuangHao
        '
        Me.TxtZhuangHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuangHao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuangHao.Location = New System.Drawing.Point(159, 247)
        Me.TxtZhuangHao.Name = "TxtZhuangHao"
        Me.TxtZhuangHao.Size = New System.Drawing.Size(78, 25)
        Me.TxtZhuangHao.TabIndex = 160
        Me.TxtZhuangHao.TabStop = False
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label6.Location = New System.Drawing.Point(118, 228)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 18)
        Me.Label6.Text = "结果"
        '
        'TxtResult
        '
        Me.TxtResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtResult.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtResult.Location = New System.Drawing.Point(159, 224)
        Me.TxtResult.Name = "TxtResult"
        Me.TxtResult.Size = New System.Drawing.Size(78, 25)
        Me.TxtResult.TabIndex = 158
        Me.TxtResult.TabStop = False
        '
        'BtnStartCal
        '
        Me.BtnStartCal.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnStartCal.Location = New System.Drawing.Point(175, 178)
        Me.BtnStartCal.Name = "BtnStartCal"
        Me.BtnStartCal.Size = New System.Drawing.Size(62, 45)
        Me.BtnStartCal.TabIndex = 159
        Me.BtnStartCal.Text = "计   算"
        '
        'TxtSiCeH
        '
        Me.TxtSiCeH.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSiCeH.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSiCeH.Location = New System.Drawing.Point(19, 271)
        Me.TxtSiCeH.Name = "TxtSiCeH"
        Me.TxtSiCeH.Size = New System.Drawing.Size(93, 25)
        Me.TxtSiCeH.TabIndex = 157
        Me.TxtSiCeH.TabStop = False
        '
        'TxtSiCeY
        '
        Me.TxtSiCeY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSiCeY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSiCeY.Location = New System.Drawing.Point(19, 247)
        Me.TxtSiCeY.Name = "TxtSiCeY"
        Me.TxtSiCeY.Size = New System.Drawing.Size(93, 25)
        Me.TxtSiCeY.TabIndex = 156
        Me.TxtSiCeY.TabStop = False
        '
        'TxtSiCeX
        '
        Me.TxtSiCeX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSiCeX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSiCeX.Location = New System.Drawing.Point(19, 224)
        Me.TxtSiCeX.Name = "TxtSiCeX"
        Me.TxtSiCeX.Size = New System.Drawing.Size(93, 25)
        Me.TxtSiCeX.TabIndex = 155
        Me.TxtSiCeX.TabStop = False
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label3.Location = New System.Drawing.Point(2, 272)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 21)
        Me.Label3.Text = "H"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label2.Location = New System.Drawing.Point(2, 249)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 21)
        Me.Label2.Text = "Y"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label1.Location = New System.Drawing.Point(2, 228)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 21)
        Me.Label1.Text = "X"
        '
        'TxtSuoCeZhuanHao
        '
        Me.TxtSuoCeZhuanHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSuoCeZhuanHao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSuoCeZhuanHao.Location = New System.Drawing.Point(116, 155)
        Me.TxtSuoCeZhuanHao.Name = "TxtSuoCeZhuanHao"
        Me.TxtSuoCeZhuanHao.Size = New System.Drawing.Size(58, 25)
        Me.TxtSuoCeZhuanHao.TabIndex = 167
        '
        'BtnWriteResults
        '
        Me.BtnWriteResults.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnWriteResults.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnWriteResults.Location = New System.Drawing.Point(141, 201)
        Me.BtnWriteResults.Name = "BtnWriteResults"
        Me.BtnWriteResults.Size = New System.Drawing.Size(33, 22)
        Me.BtnWriteResults.TabIndex = 168
        Me.BtnWriteResults.Text = "存点"
        '
        'TxtSiCeZhuangHao
        '
        Me.TxtSiCeZhuangHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSiCeZhuangHao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxtSiCeZhuangHao.Enabled = False
        Me.TxtSiCeZhuangHao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSiCeZhuangHao.Location = New System.Drawing.Point(59, 155)
        Me.TxtSiCeZhuangHao.Name = "TxtSiCeZhuangHao"
        Me.TxtSiCeZhuangHao.ReadOnly = True
        Me.TxtSiCeZhuangHao.Size = New System.Drawing.Size(51, 25)
        Me.TxtSiCeZhuangHao.TabIndex = 170
        Me.TxtSiCeZhuangHao.Text = "测桩号"
        '
        'CmbZuoDuanMiaoGeShi
        '
        Me.CmbZuoDuanMiaoGeShi.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbZuoDuanMiaoGeShi.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.CmbZuoDuanMiaoGeShi.Items.Add("平距绝对、高差绝对")
        Me.CmbZuoDuanMiaoGeShi.Items.Add("平距绝对、高差相对")
        Me.CmbZuoDuanMiaoGeShi.Items.Add("平距相对、高差绝对")
        Me.CmbZuoDuanMiaoGeShi.Items.Add("平距相对、高差相对")
        Me.CmbZuoDuanMiaoGeShi.Location = New System.Drawing.Point(33, 201)
        Me.CmbZuoDuanMiaoGeShi.Name = "CmbZuoDuanMiaoGeShi"
        Me.CmbZuoDuanMiaoGeShi.Size = New System.Drawing.Size(102, 26)
        Me.CmbZuoDuanMiaoGeShi.TabIndex = 171
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label8.Location = New System.Drawing.Point(1, 207)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 14)
        Me.Label8.Text = "格式"
        '
        'CkbBianPo
        '
        Me.CkbBianPo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.CkbBianPo.Location = New System.Drawing.Point(0, 182)
        Me.CkbBianPo.Name = "CkbBianPo"
        Me.CkbBianPo.Size = New System.Drawing.Size(61, 15)
        Me.CkbBianPo.TabIndex = 179
        Me.CkbBianPo.Text = "边坡"
        '
        'TxtBianPo
        '
        Me.TxtBianPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtBianPo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxtBianPo.Enabled = False
        Me.TxtBianPo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtBianPo.Location = New System.Drawing.Point(60, 178)
        Me.TxtBianPo.Name = "TxtBianPo"
        Me.TxtBianPo.ReadOnly = True
        Me.TxtBianPo.Size = New System.Drawing.Size(50, 25)
        Me.TxtBianPo.TabIndex = 180
        Me.TxtBianPo.Text = "到边坡"
        '
        'TxtDaoBianJu
        '
        Me.TxtDaoBianJu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtDaoBianJu.Enabled = False
        Me.TxtDaoBianJu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtDaoBianJu.Location = New System.Drawing.Point(116, 178)
        Me.TxtDaoBianJu.Name = "TxtDaoBianJu"
        Me.TxtDaoBianJu.ReadOnly = True
        Me.TxtDaoBianJu.Size = New System.Drawing.Size(58, 25)
        Me.TxtDaoBianJu.TabIndex = 181
        '
        'ContextMenuOpenCom
        '
        Me.ContextMenuOpenCom.MenuItems.Add(Me.MenuOpCom)
        Me.ContextMenuOpenCom.MenuItems.Add(Me.MenuDuanKaiquanZhanYi)
        Me.ContextMenuOpenCom.MenuItems.Add(Me.MenuCeLiang)
        '
        'MenuOpCom
        '
        Me.MenuOpCom.Text = "联接全站仪"
        '
        'MenuDuanKaiquanZhanYi
        '
        Me.MenuDuanKaiquanZhanYi.Text = "断开联接"
        '
        'MenuCeLiang
        '
        Me.MenuCeLiang.Text = "测量"
        '
        'DuanMianCeLiang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ContextMenu = Me.ContextMenuOpenCom
        Me.Controls.Add(Me.TxtDaoBianJu)
        Me.Controls.Add(Me.TxtBianPo)
        Me.Controls.Add(Me.CkbBianPo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CmbZuoDuanMiaoGeShi)
        Me.Controls.Add(Me.TxtSiCeZhuangHao)
        Me.Controls.Add(Me.BtnWriteResults)
        Me.Controls.Add(Me.TxtSuoCeZhuanHao)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtPianJu)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtZhuangHao)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtResult)
        Me.Controls.Add(Me.BtnStartCal)
        Me.Controls.Add(Me.TxtSiCeH)
        Me.Controls.Add(Me.TxtSiCeY)
        Me.Controls.Add(Me.TxtSiCeX)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "DuanMianCeLiang"
        Me.Text = "garmeria"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtPianJu As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtZhuangHao As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtResult As System.Windows.Forms.TextBox
    Friend WithEvents BtnStartCal As System.Windows.Forms.Button
    Friend WithEvents TxtSiCeH As System.Windows.Forms.TextBox
    Friend WithEvents TxtSiCeY As System.Windows.Forms.TextBox
    Friend WithEvents TxtSiCeX As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtSuoCeZhuanHao As System.Windows.Forms.TextBox
    Friend WithEvents BtnWriteResults As System.Windows.Forms.Button
    Friend WithEvents TxtSiCeZhuangHao As System.Windows.Forms.TextBox
    Friend WithEvents CmbZuoDuanMiaoGeShi As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CkbBianPo As System.Windows.Forms.CheckBox
    Friend WithEvents TxtBianPo As System.Windows.Forms.TextBox
    Friend WithEvents TxtDaoBianJu As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuOpenCom As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuOpCom As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDuanKaiquanZhanYi As System.Windows.Forms.MenuItem
    Friend WithEvents MenuCeLiang As System.Windows.Forms.MenuItem

End Class
End Namespace
