Namespace 公路计算程序
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BianPoJiSuan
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
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtChaoWa = New System.Windows.Forms.TextBox
        Me.BtnStartCal = New System.Windows.Forms.Button
        Me.TxtSiCeH = New System.Windows.Forms.TextBox
        Me.TxtSiCeY = New System.Windows.Forms.TextBox
        Me.TxtSiCeX = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtZhuangHao = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtPianJu = New System.Windows.Forms.TextBox
        Me.TxtJuZhongGao = New System.Windows.Forms.TextBox
        Me.TxtJuFirstGao = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.ContextMenuOpenCom = New System.Windows.Forms.ContextMenu
        Me.MenuOpCom = New System.Windows.Forms.MenuItem
        Me.MenuDuanKaiquanZhanYi = New System.Windows.Forms.MenuItem
        Me.MenuCeLiang = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label6.Location = New System.Drawing.Point(153, 203)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 18)
        Me.Label6.Text = "结果"
        '
        'TxtChaoWa
        '
        Me.TxtChaoWa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtChaoWa.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtChaoWa.Location = New System.Drawing.Point(186, 200)
        Me.TxtChaoWa.Name = "TxtChaoWa"
        Me.TxtChaoWa.Size = New System.Drawing.Size(51, 25)
        Me.TxtChaoWa.TabIndex = 136
        Me.TxtChaoWa.TabStop = False
        '
        'BtnStartCal
        '
        Me.BtnStartCal.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnStartCal.Location = New System.Drawing.Point(118, 200)
        Me.BtnStartCal.Name = "BtnStartCal"
        Me.BtnStartCal.Size = New System.Drawing.Size(35, 22)
        Me.BtnStartCal.TabIndex = 137
        Me.BtnStartCal.Text = "计算"
        '
        'TxtSiCeH
        '
        Me.TxtSiCeH.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSiCeH.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSiCeH.Location = New System.Drawing.Point(19, 247)
        Me.TxtSiCeH.Name = "TxtSiCeH"
        Me.TxtSiCeH.Size = New System.Drawing.Size(93, 25)
        Me.TxtSiCeH.TabIndex = 135
        Me.TxtSiCeH.TabStop = False
        '
        'TxtSiCeY
        '
        Me.TxtSiCeY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSiCeY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSiCeY.Location = New System.Drawing.Point(19, 223)
        Me.TxtSiCeY.Name = "TxtSiCeY"
        Me.TxtSiCeY.Size = New System.Drawing.Size(93, 25)
        Me.TxtSiCeY.TabIndex = 134
        Me.TxtSiCeY.TabStop = False
        '
        'TxtSiCeX
        '
        Me.TxtSiCeX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSiCeX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSiCeX.Location = New System.Drawing.Point(19, 200)
        Me.TxtSiCeX.Name = "TxtSiCeX"
        Me.TxtSiCeX.Size = New System.Drawing.Size(93, 25)
        Me.TxtSiCeX.TabIndex = 133
        Me.TxtSiCeX.TabStop = False
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label3.Location = New System.Drawing.Point(2, 248)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 21)
        Me.Label3.Text = "H"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label2.Location = New System.Drawing.Point(2, 225)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 21)
        Me.Label2.Text = "Y"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label1.Location = New System.Drawing.Point(2, 204)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 21)
        Me.Label1.Text = "X"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label4.Location = New System.Drawing.Point(118, 228)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 18)
        Me.Label4.Text = "桩号"
        '
        'TxtZhuangHao
        '
        Me.TxtZhuangHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuangHao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuangHao.Location = New System.Drawing.Point(159, 223)
        Me.TxtZhuangHao.Name = "TxtZhuangHao"
        Me.TxtZhuangHao.Size = New System.Drawing.Size(78, 25)
        Me.TxtZhuangHao.TabIndex = 144
        Me.TxtZhuangHao.TabStop = False
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label5.Location = New System.Drawing.Point(118, 250)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 19)
        Me.Label5.Text = "偏距"
        '
        'TxtPianJu
        '
        Me.TxtPianJu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtPianJu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtPianJu.Location = New System.Drawing.Point(159, 247)
        Me.TxtPianJu.Name = "TxtPianJu"
        Me.TxtPianJu.Size = New System.Drawing.Size(78, 25)
        Me.TxtPianJu.TabIndex = 147
        Me.TxtPianJu.TabStop = False
        '
        'TxtJuZhongGao
        '
        Me.TxtJuZhongGao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtJuZhongGao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtJuZhongGao.Location = New System.Drawing.Point(169, 270)
        Me.TxtJuZhongGao.Name = "TxtJuZhongGao"
        Me.TxtJuZhongGao.Size = New System.Drawing.Size(68, 25)
        Me.TxtJuZhongGao.TabIndex = 153
        Me.TxtJuZhongGao.TabStop = False
        '
        'TxtJuFirstGao
        '
        Me.TxtJuFirstGao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtJuFirstGao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtJuFirstGao.Location = New System.Drawing.Point(55, 270)
        Me.TxtJuFirstGao.Name = "TxtJuFirstGao"
        Me.TxtJuFirstGao.Size = New System.Drawing.Size(57, 25)
        Me.TxtJuFirstGao.TabIndex = 154
        Me.TxtJuFirstGao.TabStop = False
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label7.Location = New System.Drawing.Point(118, 273)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 21)
        Me.Label7.Text = "距中高"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label8.Location = New System.Drawing.Point(0, 275)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 19)
        Me.Label8.Text = "下级高"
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
        'BianPoJiSuan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ContextMenu = Me.ContextMenuOpenCom
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtJuFirstGao)
        Me.Controls.Add(Me.TxtJuZhongGao)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtPianJu)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtZhuangHao)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtChaoWa)
        Me.Controls.Add(Me.BtnStartCal)
        Me.Controls.Add(Me.TxtSiCeH)
        Me.Controls.Add(Me.TxtSiCeY)
        Me.Controls.Add(Me.TxtSiCeX)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "BianPoJiSuan"
        Me.Text = "garmeria"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtChaoWa As System.Windows.Forms.TextBox
    Friend WithEvents BtnStartCal As System.Windows.Forms.Button
    Friend WithEvents TxtSiCeH As System.Windows.Forms.TextBox
    Friend WithEvents TxtSiCeY As System.Windows.Forms.TextBox
    Friend WithEvents TxtSiCeX As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtZhuangHao As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtPianJu As System.Windows.Forms.TextBox
    Friend WithEvents TxtJuZhongGao As System.Windows.Forms.TextBox
    Friend WithEvents TxtJuFirstGao As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuOpenCom As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuOpCom As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDuanKaiquanZhanYi As System.Windows.Forms.MenuItem
    Friend WithEvents MenuCeLiang As System.Windows.Forms.MenuItem
End Class
End Namespace
