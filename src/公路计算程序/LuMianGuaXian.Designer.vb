Namespace 公路计算程序
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LuMianGuaXian
    Inherits System.Windows.Forms.Form

#Region "Windows 窗体设计器生成的代码"

    '窗体重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtPianJu = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtZhuangHao = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtChaoWa = New System.Windows.Forms.TextBox()
        Me.BtnStartCal = New System.Windows.Forms.Button()
        Me.TxtSiCeH = New System.Windows.Forms.TextBox()
        Me.TxtSiCeY = New System.Windows.Forms.TextBox()
        Me.TxtSiCeX = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadnLevelStation = New System.Windows.Forms.RadioButton()
        Me.RadnTotalStation = New System.Windows.Forms.RadioButton()
        Me.TBXZhongYangKuan = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtJieGouChengHou = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBXBenchMarkH = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBXShiXianGao = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtHousidusu = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtQianSiduSu = New System.Windows.Forms.TextBox()
        Me.BtnCeLiangJiSuan = New System.Windows.Forms.Button()
        Me.BtnSavePoint = New System.Windows.Forms.Button()
        Me.ContextMenuOpenCom = New System.Windows.Forms.ContextMenu()
        Me.MenuOpCom = New System.Windows.Forms.MenuItem()
        Me.MenuDuanKaiquanZhanYi = New System.Windows.Forms.MenuItem()
        Me.MenuCeLiang = New System.Windows.Forms.MenuItem()
        Me.TxtSeJiGao = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CBXBuyaoCeLiang = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label5.Location = New System.Drawing.Point(0, 171)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 21)
        Me.Label5.Text = "偏距"
        '
        'TxtPianJu
        '
        Me.TxtPianJu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtPianJu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtPianJu.Location = New System.Drawing.Point(32, 168)
        Me.TxtPianJu.Name = "TxtPianJu"
        Me.TxtPianJu.Size = New System.Drawing.Size(78, 25)
        Me.TxtPianJu.TabIndex = 169
        Me.TxtPianJu.TabStop = False
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label4.Location = New System.Drawing.Point(0, 147)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 18)
        Me.Label4.Text = "桩号"
        '
        'TxtZhuangHao
        '
        Me.TxtZhuangHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuangHao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuangHao.Location = New System.Drawing.Point(32, 144)
        Me.TxtZhuangHao.Name = "TxtZhuangHao"
        Me.TxtZhuangHao.Size = New System.Drawing.Size(78, 25)
        Me.TxtZhuangHao.TabIndex = 168
        Me.TxtZhuangHao.TabStop = False
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label6.Location = New System.Drawing.Point(141, 194)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 18)
        Me.Label6.Text = "上"
        '
        'TxtChaoWa
        '
        Me.TxtChaoWa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtChaoWa.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtChaoWa.Location = New System.Drawing.Point(167, 191)
        Me.TxtChaoWa.Name = "TxtChaoWa"
        Me.TxtChaoWa.Size = New System.Drawing.Size(70, 25)
        Me.TxtChaoWa.TabIndex = 166
        Me.TxtChaoWa.TabStop = False
        '
        'BtnStartCal
        '
        Me.BtnStartCal.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnStartCal.Location = New System.Drawing.Point(176, 218)
        Me.BtnStartCal.Name = "BtnStartCal"
        Me.BtnStartCal.Size = New System.Drawing.Size(61, 22)
        Me.BtnStartCal.TabIndex = 167
        Me.BtnStartCal.Text = "计   算"
        '
        'TxtSiCeH
        '
        Me.TxtSiCeH.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSiCeH.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSiCeH.Location = New System.Drawing.Point(17, 117)
        Me.TxtSiCeH.Name = "TxtSiCeH"
        Me.TxtSiCeH.Size = New System.Drawing.Size(93, 25)
        Me.TxtSiCeH.TabIndex = 165
        Me.TxtSiCeH.TabStop = False
        '
        'TxtSiCeY
        '
        Me.TxtSiCeY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSiCeY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSiCeY.Location = New System.Drawing.Point(17, 92)
        Me.TxtSiCeY.Name = "TxtSiCeY"
        Me.TxtSiCeY.Size = New System.Drawing.Size(93, 25)
        Me.TxtSiCeY.TabIndex = 164
        Me.TxtSiCeY.TabStop = False
        '
        'TxtSiCeX
        '
        Me.TxtSiCeX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSiCeX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSiCeX.Location = New System.Drawing.Point(17, 67)
        Me.TxtSiCeX.Name = "TxtSiCeX"
        Me.TxtSiCeX.Size = New System.Drawing.Size(93, 25)
        Me.TxtSiCeX.TabIndex = 163
        Me.TxtSiCeX.TabStop = False
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label3.Location = New System.Drawing.Point(0, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 21)
        Me.Label3.Text = "H"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label2.Location = New System.Drawing.Point(0, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 21)
        Me.Label2.Text = "Y"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label1.Location = New System.Drawing.Point(0, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 21)
        Me.Label1.Text = "X"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.RadnLevelStation)
        Me.Panel1.Controls.Add(Me.RadnTotalStation)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 32)
        '
        'RadnLevelStation
        '
        Me.RadnLevelStation.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RadnLevelStation.Location = New System.Drawing.Point(138, 4)
        Me.RadnLevelStation.Name = "RadnLevelStation"
        Me.RadnLevelStation.Size = New System.Drawing.Size(72, 20)
        Me.RadnLevelStation.TabIndex = 1
        Me.RadnLevelStation.TabStop = False
        Me.RadnLevelStation.Text = "水准仪"
        '
        'RadnTotalStation
        '
        Me.RadnTotalStation.Checked = True
        Me.RadnTotalStation.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RadnTotalStation.Location = New System.Drawing.Point(14, 3)
        Me.RadnTotalStation.Name = "RadnTotalStation"
        Me.RadnTotalStation.Size = New System.Drawing.Size(90, 21)
        Me.RadnTotalStation.TabIndex = 0
        Me.RadnTotalStation.Text = "全站仪"
        '
        'TBXZhongYangKuan
        '
        Me.TBXZhongYangKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TBXZhongYangKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TBXZhongYangKuan.Location = New System.Drawing.Point(60, 40)
        Me.TBXZhongYangKuan.Name = "TBXZhongYangKuan"
        Me.TBXZhongYangKuan.Size = New System.Drawing.Size(50, 25)
        Me.TBXZhongYangKuan.TabIndex = 179
        Me.TBXZhongYangKuan.TabStop = False
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label7.Location = New System.Drawing.Point(3, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 18)
        Me.Label7.Text = "中央带宽"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label8.Location = New System.Drawing.Point(119, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 17)
        Me.Label8.Text = "结构层厚"
        '
        'TxtJieGouChengHou
        '
        Me.TxtJieGouChengHou.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtJieGouChengHou.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtJieGouChengHou.Location = New System.Drawing.Point(176, 41)
        Me.TxtJieGouChengHou.Name = "TxtJieGouChengHou"
        Me.TxtJieGouChengHou.Size = New System.Drawing.Size(61, 25)
        Me.TxtJieGouChengHou.TabIndex = 183
        Me.TxtJieGouChengHou.TabStop = False
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label9.Location = New System.Drawing.Point(112, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 18)
        Me.Label9.Text = "后视高程"
        '
        'TBXBenchMarkH
        '
        Me.TBXBenchMarkH.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TBXBenchMarkH.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TBXBenchMarkH.Location = New System.Drawing.Point(176, 67)
        Me.TBXBenchMarkH.Name = "TBXBenchMarkH"
        Me.TBXBenchMarkH.Size = New System.Drawing.Size(61, 25)
        Me.TBXBenchMarkH.TabIndex = 185
        Me.TBXBenchMarkH.TabStop = False
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label10.Location = New System.Drawing.Point(112, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 19)
        Me.Label10.Text = "视线高程"
        '
        'TBXShiXianGao
        '
        Me.TBXShiXianGao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TBXShiXianGao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TBXShiXianGao.Location = New System.Drawing.Point(176, 117)
        Me.TBXShiXianGao.Name = "TBXShiXianGao"
        Me.TBXShiXianGao.Size = New System.Drawing.Size(61, 25)
        Me.TBXShiXianGao.TabIndex = 188
        Me.TBXShiXianGao.TabStop = False
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label11.Location = New System.Drawing.Point(112, 95)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 19)
        Me.Label11.Text = "后视读数"
        '
        'TxtHousidusu
        '
        Me.TxtHousidusu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtHousidusu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtHousidusu.Location = New System.Drawing.Point(176, 92)
        Me.TxtHousidusu.Name = "TxtHousidusu"
        Me.TxtHousidusu.Size = New System.Drawing.Size(61, 25)
        Me.TxtHousidusu.TabIndex = 191
        Me.TxtHousidusu.TabStop = False
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label12.Location = New System.Drawing.Point(112, 147)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 19)
        Me.Label12.Text = "前视读数"
        '
        'TxtQianSiduSu
        '
        Me.TxtQianSiduSu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtQianSiduSu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtQianSiduSu.Location = New System.Drawing.Point(176, 144)
        Me.TxtQianSiduSu.Name = "TxtQianSiduSu"
        Me.TxtQianSiduSu.Size = New System.Drawing.Size(61, 25)
        Me.TxtQianSiduSu.TabIndex = 194
        Me.TxtQianSiduSu.TabStop = False
        '
        'BtnCeLiangJiSuan
        '
        Me.BtnCeLiangJiSuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnCeLiangJiSuan.Location = New System.Drawing.Point(17, 218)
        Me.BtnCeLiangJiSuan.Name = "BtnCeLiangJiSuan"
        Me.BtnCeLiangJiSuan.Size = New System.Drawing.Size(76, 22)
        Me.BtnCeLiangJiSuan.TabIndex = 196
        Me.BtnCeLiangJiSuan.Text = "测量并计算"
        '
        'BtnSavePoint
        '
        Me.BtnSavePoint.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnSavePoint.Location = New System.Drawing.Point(104, 218)
        Me.BtnSavePoint.Name = "BtnSavePoint"
        Me.BtnSavePoint.Size = New System.Drawing.Size(62, 22)
        Me.BtnSavePoint.TabIndex = 197
        Me.BtnSavePoint.Text = "存点"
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
        'TxtSeJiGao
        '
        Me.TxtSeJiGao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSeJiGao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSeJiGao.Location = New System.Drawing.Point(57, 191)
        Me.TxtSeJiGao.Name = "TxtSeJiGao"
        Me.TxtSeJiGao.Size = New System.Drawing.Size(78, 25)
        Me.TxtSeJiGao.TabIndex = 212
        Me.TxtSeJiGao.TabStop = False
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label13.Location = New System.Drawing.Point(0, 194)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 18)
        Me.Label13.Text = "设计高"
        '
        'CBXBuyaoCeLiang
        '
        Me.CBXBuyaoCeLiang.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.CBXBuyaoCeLiang.Location = New System.Drawing.Point(120, 170)
        Me.CBXBuyaoCeLiang.Name = "CBXBuyaoCeLiang"
        Me.CBXBuyaoCeLiang.Size = New System.Drawing.Size(83, 18)
        Me.CBXBuyaoCeLiang.TabIndex = 227
        Me.CBXBuyaoCeLiang.Text = "无需测量"
        '
        'LuMianGuaXian
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ContextMenu = Me.ContextMenuOpenCom
        Me.Controls.Add(Me.CBXBuyaoCeLiang)
        Me.Controls.Add(Me.TxtChaoWa)
        Me.Controls.Add(Me.TxtSeJiGao)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.BtnSavePoint)
        Me.Controls.Add(Me.BtnCeLiangJiSuan)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtQianSiduSu)
        Me.Controls.Add(Me.TxtPianJu)
        Me.Controls.Add(Me.TxtZhuangHao)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtHousidusu)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TBXShiXianGao)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TBXBenchMarkH)
        Me.Controls.Add(Me.TBXZhongYangKuan)
        Me.Controls.Add(Me.TxtJieGouChengHou)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.BtnStartCal)
        Me.Controls.Add(Me.TxtSiCeH)
        Me.Controls.Add(Me.TxtSiCeY)
        Me.Controls.Add(Me.TxtSiCeX)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "LuMianGuaXian"
        Me.Text = "garmeria"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtPianJu As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtZhuangHao As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtChaoWa As System.Windows.Forms.TextBox
    Friend WithEvents BtnStartCal As System.Windows.Forms.Button
    Friend WithEvents TxtSiCeH As System.Windows.Forms.TextBox
    Friend WithEvents TxtSiCeY As System.Windows.Forms.TextBox
    Friend WithEvents TxtSiCeX As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadnLevelStation As System.Windows.Forms.RadioButton
    Friend WithEvents RadnTotalStation As System.Windows.Forms.RadioButton
    Friend WithEvents TBXZhongYangKuan As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtJieGouChengHou As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TBXBenchMarkH As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TBXShiXianGao As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtHousidusu As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtQianSiduSu As System.Windows.Forms.TextBox
    Friend WithEvents BtnCeLiangJiSuan As System.Windows.Forms.Button
    Friend WithEvents BtnSavePoint As System.Windows.Forms.Button
    Friend WithEvents ContextMenuOpenCom As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuOpCom As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDuanKaiquanZhanYi As System.Windows.Forms.MenuItem
    Friend WithEvents MenuCeLiang As System.Windows.Forms.MenuItem
    Friend WithEvents TxtSeJiGao As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CBXBuyaoCeLiang As System.Windows.Forms.CheckBox
End Class
End Namespace
