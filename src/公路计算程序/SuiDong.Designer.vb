Namespace 公路计算程序
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SuiDong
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
        Me.BtnLast = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtSiCeX = New System.Windows.Forms.TextBox()
        Me.TxtSiCeY = New System.Windows.Forms.TextBox()
        Me.TxtSiCeH = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtQiDianFangWei = New System.Windows.Forms.TextBox()
        Me.TxtXianyuanX = New System.Windows.Forms.TextBox()
        Me.TxtXianyuanY = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtXianyuanQiR = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtXianYuanZhongR = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtXianyuanLs = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TBXDongToXian = New System.Windows.Forms.TextBox()
        Me.ChkSuDuanMian = New System.Windows.Forms.CheckBox()
        Me.TXBKuiSouCiDu = New System.Windows.Forms.TextBox()
        Me.BtnWriteResults = New System.Windows.Forms.Button()
        Me.BtnStartCal = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblDongToXian = New System.Windows.Forms.Label()
        Me.RdnJiaoRuXianLu = New System.Windows.Forms.RadioButton()
        Me.RdnDanDu = New System.Windows.Forms.RadioButton()
        Me.BtnNext = New System.Windows.Forms.Button()
        Me.BtnDelLast = New System.Windows.Forms.Button()
        Me.CmbJieDian = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CkbBaoFu = New System.Windows.Forms.CheckBox()
        Me.PalInput = New System.Windows.Forms.Panel()
        Me.BtnRead = New System.Windows.Forms.Button()
        Me.BtnWrite = New System.Windows.Forms.Button()
        Me.TxtChaoWa = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ContextMenuOpenCom = New System.Windows.Forms.ContextMenu()
        Me.MenuOpCom = New System.Windows.Forms.MenuItem()
        Me.MenuDuanKaiquanZhanYi = New System.Windows.Forms.MenuItem()
        Me.MenuCeLiang = New System.Windows.Forms.MenuItem()
        Me.TxtShang = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtYou = New System.Windows.Forms.TextBox()
        Me.PalCal = New System.Windows.Forms.Panel()
        Me.TxtSeJiGao = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtJuDiBan = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtPianJu = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtZhuangHao = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtZuo = New System.Windows.Forms.TextBox()
        Me.TxtXia = New System.Windows.Forms.TextBox()
        Me.BtnCeLianAndCal = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.PalInput.SuspendLayout()
        Me.PalCal.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnLast
        '
        Me.BtnLast.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnLast.Location = New System.Drawing.Point(12, 100)
        Me.BtnLast.Name = "BtnLast"
        Me.BtnLast.Size = New System.Drawing.Size(64, 21)
        Me.BtnLast.TabIndex = 0
        Me.BtnLast.Text = "上一个"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.Text = "X"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label2.Location = New System.Drawing.Point(118, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 13)
        Me.Label2.Text = "Y"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label3.Location = New System.Drawing.Point(2, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 18)
        Me.Label3.Text = "H"
        '
        'TxtSiCeX
        '
        Me.TxtSiCeX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSiCeX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSiCeX.Location = New System.Drawing.Point(17, 1)
        Me.TxtSiCeX.Name = "TxtSiCeX"
        Me.TxtSiCeX.Size = New System.Drawing.Size(98, 25)
        Me.TxtSiCeX.TabIndex = 7
        Me.TxtSiCeX.TabStop = False
        '
        'TxtSiCeY
        '
        Me.TxtSiCeY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSiCeY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSiCeY.Location = New System.Drawing.Point(139, 1)
        Me.TxtSiCeY.Name = "TxtSiCeY"
        Me.TxtSiCeY.Size = New System.Drawing.Size(98, 25)
        Me.TxtSiCeY.TabIndex = 8
        Me.TxtSiCeY.TabStop = False
        '
        'TxtSiCeH
        '
        Me.TxtSiCeH.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSiCeH.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSiCeH.Location = New System.Drawing.Point(18, 25)
        Me.TxtSiCeH.Name = "TxtSiCeH"
        Me.TxtSiCeH.Size = New System.Drawing.Size(70, 25)
        Me.TxtSiCeH.TabIndex = 9
        Me.TxtSiCeH.TabStop = False
        '
        'Label30
        '
        Me.Label30.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label30.Location = New System.Drawing.Point(0, 80)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(35, 17)
        Me.Label30.Text = "方位"
        '
        'TxtQiDianFangWei
        '
        Me.TxtQiDianFangWei.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtQiDianFangWei.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtQiDianFangWei.Location = New System.Drawing.Point(35, 77)
        Me.TxtQiDianFangWei.Name = "TxtQiDianFangWei"
        Me.TxtQiDianFangWei.Size = New System.Drawing.Size(80, 25)
        Me.TxtQiDianFangWei.TabIndex = 103
        Me.TxtQiDianFangWei.TabStop = False
        '
        'TxtXianyuanX
        '
        Me.TxtXianyuanX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXianyuanX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtXianyuanX.Location = New System.Drawing.Point(35, 29)
        Me.TxtXianyuanX.Name = "TxtXianyuanX"
        Me.TxtXianyuanX.Size = New System.Drawing.Size(80, 25)
        Me.TxtXianyuanX.TabIndex = 98
        Me.TxtXianyuanX.TabStop = False
        '
        'TxtXianyuanY
        '
        Me.TxtXianyuanY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXianyuanY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtXianyuanY.Location = New System.Drawing.Point(35, 53)
        Me.TxtXianyuanY.Name = "TxtXianyuanY"
        Me.TxtXianyuanY.Size = New System.Drawing.Size(80, 25)
        Me.TxtXianyuanY.TabIndex = 99
        Me.TxtXianyuanY.TabStop = False
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label22.Location = New System.Drawing.Point(0, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 17)
        Me.Label22.Text = "起点X"
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label23.Location = New System.Drawing.Point(0, 57)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 17)
        Me.Label23.Text = "起点Y"
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label24.Location = New System.Drawing.Point(121, 34)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 17)
        Me.Label24.Text = "起半径"
        '
        'TxtXianyuanQiR
        '
        Me.TxtXianyuanQiR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXianyuanQiR.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtXianyuanQiR.Location = New System.Drawing.Point(165, 28)
        Me.TxtXianyuanQiR.Name = "TxtXianyuanQiR"
        Me.TxtXianyuanQiR.Size = New System.Drawing.Size(71, 25)
        Me.TxtXianyuanQiR.TabIndex = 100
        Me.TxtXianyuanQiR.TabStop = False
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label25.Location = New System.Drawing.Point(121, 58)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(50, 17)
        Me.Label25.Text = "终半径"
        '
        'TxtXianYuanZhongR
        '
        Me.TxtXianYuanZhongR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXianYuanZhongR.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtXianYuanZhongR.Location = New System.Drawing.Point(165, 52)
        Me.TxtXianYuanZhongR.Name = "TxtXianYuanZhongR"
        Me.TxtXianYuanZhongR.Size = New System.Drawing.Size(71, 25)
        Me.TxtXianYuanZhongR.TabIndex = 101
        Me.TxtXianYuanZhongR.TabStop = False
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label27.Location = New System.Drawing.Point(121, 80)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 17)
        Me.Label27.Text = "线元长"
        '
        'TxtXianyuanLs
        '
        Me.TxtXianyuanLs.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXianyuanLs.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtXianyuanLs.Location = New System.Drawing.Point(165, 77)
        Me.TxtXianyuanLs.Name = "TxtXianyuanLs"
        Me.TxtXianyuanLs.Size = New System.Drawing.Size(71, 25)
        Me.TxtXianyuanLs.TabIndex = 102
        Me.TxtXianyuanLs.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.TBXDongToXian)
        Me.Panel2.Controls.Add(Me.ChkSuDuanMian)
        Me.Panel2.Controls.Add(Me.TXBKuiSouCiDu)
        Me.Panel2.Controls.Add(Me.BtnWriteResults)
        Me.Panel2.Controls.Add(Me.BtnStartCal)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.LblDongToXian)
        Me.Panel2.Controls.Add(Me.RdnJiaoRuXianLu)
        Me.Panel2.Controls.Add(Me.RdnDanDu)
        Me.Panel2.Location = New System.Drawing.Point(162, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(78, 173)
        '
        'TBXDongToXian
        '
        Me.TBXDongToXian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TBXDongToXian.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TBXDongToXian.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TBXDongToXian.Location = New System.Drawing.Point(43, 93)
        Me.TBXDongToXian.Name = "TBXDongToXian"
        Me.TBXDongToXian.Size = New System.Drawing.Size(35, 23)
        Me.TBXDongToXian.TabIndex = 3
        Me.TBXDongToXian.Text = "   0"
        '
        'ChkSuDuanMian
        '
        Me.ChkSuDuanMian.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.ChkSuDuanMian.Location = New System.Drawing.Point(0, 0)
        Me.ChkSuDuanMian.Name = "ChkSuDuanMian"
        Me.ChkSuDuanMian.Size = New System.Drawing.Size(83, 22)
        Me.ChkSuDuanMian.TabIndex = 9
        Me.ChkSuDuanMian.Text = "转到计算"
        '
        'TXBKuiSouCiDu
        '
        Me.TXBKuiSouCiDu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TXBKuiSouCiDu.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TXBKuiSouCiDu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TXBKuiSouCiDu.Location = New System.Drawing.Point(43, 68)
        Me.TXBKuiSouCiDu.Name = "TXBKuiSouCiDu"
        Me.TXBKuiSouCiDu.Size = New System.Drawing.Size(35, 23)
        Me.TXBKuiSouCiDu.TabIndex = 6
        Me.TXBKuiSouCiDu.Text = "   0"
        '
        'BtnWriteResults
        '
        Me.BtnWriteResults.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnWriteResults.Location = New System.Drawing.Point(0, 144)
        Me.BtnWriteResults.Name = "BtnWriteResults"
        Me.BtnWriteResults.Size = New System.Drawing.Size(76, 21)
        Me.BtnWriteResults.TabIndex = 128
        Me.BtnWriteResults.Text = "存    点"
        '
        'BtnStartCal
        '
        Me.BtnStartCal.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnStartCal.Location = New System.Drawing.Point(0, 117)
        Me.BtnStartCal.Name = "BtnStartCal"
        Me.BtnStartCal.Size = New System.Drawing.Size(76, 21)
        Me.BtnStartCal.TabIndex = 118
        Me.BtnStartCal.Text = "计    算"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label7.Location = New System.Drawing.Point(0, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 15)
        Me.Label7.Text = "扩缩"
        '
        'LblDongToXian
        '
        Me.LblDongToXian.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.LblDongToXian.Location = New System.Drawing.Point(0, 96)
        Me.LblDongToXian.Name = "LblDongToXian"
        Me.LblDongToXian.Size = New System.Drawing.Size(51, 18)
        Me.LblDongToXian.Text = "洞距线"
        '
        'RdnJiaoRuXianLu
        '
        Me.RdnJiaoRuXianLu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnJiaoRuXianLu.Location = New System.Drawing.Point(0, 46)
        Me.RdnJiaoRuXianLu.Name = "RdnJiaoRuXianLu"
        Me.RdnJiaoRuXianLu.Size = New System.Drawing.Size(74, 16)
        Me.RdnJiaoRuXianLu.TabIndex = 1
        Me.RdnJiaoRuXianLu.TabStop = False
        Me.RdnJiaoRuXianLu.Text = "加入线路"
        '
        'RdnDanDu
        '
        Me.RdnDanDu.Checked = True
        Me.RdnDanDu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnDanDu.Location = New System.Drawing.Point(0, 22)
        Me.RdnDanDu.Name = "RdnDanDu"
        Me.RdnDanDu.Size = New System.Drawing.Size(76, 18)
        Me.RdnDanDu.TabIndex = 0
        Me.RdnDanDu.Text = "单独断面"
        '
        'BtnNext
        '
        Me.BtnNext.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnNext.Location = New System.Drawing.Point(90, 100)
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.Size = New System.Drawing.Size(64, 21)
        Me.BtnNext.TabIndex = 110
        Me.BtnNext.Text = "下一个"
        '
        'BtnDelLast
        '
        Me.BtnDelLast.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnDelLast.Location = New System.Drawing.Point(165, 100)
        Me.BtnDelLast.Name = "BtnDelLast"
        Me.BtnDelLast.Size = New System.Drawing.Size(64, 21)
        Me.BtnDelLast.TabIndex = 111
        Me.BtnDelLast.Text = "删一个"
        '
        'CmbJieDian
        '
        Me.CmbJieDian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbJieDian.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.CmbJieDian.Location = New System.Drawing.Point(24, 5)
        Me.CmbJieDian.Name = "CmbJieDian"
        Me.CmbJieDian.Size = New System.Drawing.Size(52, 26)
        Me.CmbJieDian.TabIndex = 112
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label4.Location = New System.Drawing.Point(2, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 15)
        Me.Label4.Text = "第"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label5.Location = New System.Drawing.Point(80, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 17)
        Me.Label5.Text = "节点"
        '
        'CkbBaoFu
        '
        Me.CkbBaoFu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.CkbBaoFu.Location = New System.Drawing.Point(121, 8)
        Me.CkbBaoFu.Name = "CkbBaoFu"
        Me.CkbBaoFu.Size = New System.Drawing.Size(58, 18)
        Me.CkbBaoFu.TabIndex = 117
        Me.CkbBaoFu.Text = "保护"
        '
        'PalInput
        '
        Me.PalInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PalInput.Controls.Add(Me.TxtXianyuanY)
        Me.PalInput.Controls.Add(Me.TxtXianyuanX)
        Me.PalInput.Controls.Add(Me.Label22)
        Me.PalInput.Controls.Add(Me.BtnRead)
        Me.PalInput.Controls.Add(Me.BtnWrite)
        Me.PalInput.Controls.Add(Me.TxtXianYuanZhongR)
        Me.PalInput.Controls.Add(Me.TxtXianyuanLs)
        Me.PalInput.Controls.Add(Me.Label5)
        Me.PalInput.Controls.Add(Me.CkbBaoFu)
        Me.PalInput.Controls.Add(Me.BtnLast)
        Me.PalInput.Controls.Add(Me.Label4)
        Me.PalInput.Controls.Add(Me.Label27)
        Me.PalInput.Controls.Add(Me.CmbJieDian)
        Me.PalInput.Controls.Add(Me.BtnDelLast)
        Me.PalInput.Controls.Add(Me.Label25)
        Me.PalInput.Controls.Add(Me.BtnNext)
        Me.PalInput.Controls.Add(Me.TxtXianyuanQiR)
        Me.PalInput.Controls.Add(Me.Label24)
        Me.PalInput.Controls.Add(Me.Label30)
        Me.PalInput.Controls.Add(Me.Label23)
        Me.PalInput.Controls.Add(Me.TxtQiDianFangWei)
        Me.PalInput.Location = New System.Drawing.Point(0, 171)
        Me.PalInput.Name = "PalInput"
        Me.PalInput.Size = New System.Drawing.Size(240, 123)
        '
        'BtnRead
        '
        Me.BtnRead.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnRead.Location = New System.Drawing.Point(210, 3)
        Me.BtnRead.Name = "BtnRead"
        Me.BtnRead.Size = New System.Drawing.Size(27, 23)
        Me.BtnRead.TabIndex = 128
        Me.BtnRead.Text = "读"
        '
        'BtnWrite
        '
        Me.BtnWrite.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnWrite.Location = New System.Drawing.Point(178, 3)
        Me.BtnWrite.Name = "BtnWrite"
        Me.BtnWrite.Size = New System.Drawing.Size(27, 23)
        Me.BtnWrite.TabIndex = 127
        Me.BtnWrite.Text = "写"
        '
        'TxtChaoWa
        '
        Me.TxtChaoWa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtChaoWa.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtChaoWa.Location = New System.Drawing.Point(106, 49)
        Me.TxtChaoWa.Name = "TxtChaoWa"
        Me.TxtChaoWa.Size = New System.Drawing.Size(60, 25)
        Me.TxtChaoWa.TabIndex = 110
        Me.TxtChaoWa.TabStop = False
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label6.Location = New System.Drawing.Point(88, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 29)
        Me.Label6.Text = "结果"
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
        'TxtShang
        '
        Me.TxtShang.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtShang.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtShang.Location = New System.Drawing.Point(106, 25)
        Me.TxtShang.Name = "TxtShang"
        Me.TxtShang.Size = New System.Drawing.Size(60, 25)
        Me.TxtShang.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label8.Location = New System.Drawing.Point(90, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 18)
        Me.Label8.Text = "上"
        '
        'TxtYou
        '
        Me.TxtYou.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtYou.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtYou.Location = New System.Drawing.Point(184, 49)
        Me.TxtYou.Name = "TxtYou"
        Me.TxtYou.Size = New System.Drawing.Size(53, 25)
        Me.TxtYou.TabIndex = 13
        '
        'PalCal
        '
        Me.PalCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PalCal.Controls.Add(Me.TxtSiCeX)
        Me.PalCal.Controls.Add(Me.TxtSiCeY)
        Me.PalCal.Controls.Add(Me.TxtSeJiGao)
        Me.PalCal.Controls.Add(Me.Label15)
        Me.PalCal.Controls.Add(Me.TxtJuDiBan)
        Me.PalCal.Controls.Add(Me.Label14)
        Me.PalCal.Controls.Add(Me.TxtPianJu)
        Me.PalCal.Controls.Add(Me.Label13)
        Me.PalCal.Controls.Add(Me.TxtZhuangHao)
        Me.PalCal.Controls.Add(Me.Label10)
        Me.PalCal.Controls.Add(Me.TxtZuo)
        Me.PalCal.Controls.Add(Me.TxtXia)
        Me.PalCal.Controls.Add(Me.BtnCeLianAndCal)
        Me.PalCal.Controls.Add(Me.TxtShang)
        Me.PalCal.Controls.Add(Me.TxtSiCeH)
        Me.PalCal.Controls.Add(Me.Label8)
        Me.PalCal.Controls.Add(Me.Label6)
        Me.PalCal.Controls.Add(Me.TxtYou)
        Me.PalCal.Controls.Add(Me.TxtChaoWa)
        Me.PalCal.Controls.Add(Me.Label9)
        Me.PalCal.Controls.Add(Me.Label3)
        Me.PalCal.Controls.Add(Me.Label11)
        Me.PalCal.Controls.Add(Me.Label12)
        Me.PalCal.Controls.Add(Me.Label2)
        Me.PalCal.Controls.Add(Me.Label1)
        Me.PalCal.Location = New System.Drawing.Point(0, 171)
        Me.PalCal.Name = "PalCal"
        Me.PalCal.Size = New System.Drawing.Size(240, 123)
        Me.PalCal.Visible = False
        '
        'TxtSeJiGao
        '
        Me.TxtSeJiGao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSeJiGao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtSeJiGao.Location = New System.Drawing.Point(118, 99)
        Me.TxtSeJiGao.Name = "TxtSeJiGao"
        Me.TxtSeJiGao.Size = New System.Drawing.Size(61, 25)
        Me.TxtSeJiGao.TabIndex = 146
        Me.TxtSeJiGao.TabStop = False
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label15.Location = New System.Drawing.Point(88, 101)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 15)
        Me.Label15.Text = "设高"
        '
        'TxtJuDiBan
        '
        Me.TxtJuDiBan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtJuDiBan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtJuDiBan.Location = New System.Drawing.Point(35, 99)
        Me.TxtJuDiBan.Name = "TxtJuDiBan"
        Me.TxtJuDiBan.Size = New System.Drawing.Size(53, 25)
        Me.TxtJuDiBan.TabIndex = 143
        Me.TxtJuDiBan.TabStop = False
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label14.Location = New System.Drawing.Point(1, 101)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 15)
        Me.Label14.Text = "距底"
        '
        'TxtPianJu
        '
        Me.TxtPianJu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtPianJu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtPianJu.Location = New System.Drawing.Point(158, 74)
        Me.TxtPianJu.Name = "TxtPianJu"
        Me.TxtPianJu.Size = New System.Drawing.Size(79, 25)
        Me.TxtPianJu.TabIndex = 140
        Me.TxtPianJu.TabStop = False
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label13.Location = New System.Drawing.Point(121, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 16)
        Me.Label13.Text = "偏距"
        '
        'TxtZhuangHao
        '
        Me.TxtZhuangHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuangHao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuangHao.Location = New System.Drawing.Point(35, 74)
        Me.TxtZhuangHao.Name = "TxtZhuangHao"
        Me.TxtZhuangHao.Size = New System.Drawing.Size(81, 25)
        Me.TxtZhuangHao.TabIndex = 137
        Me.TxtZhuangHao.TabStop = False
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label10.Location = New System.Drawing.Point(1, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 19)
        Me.Label10.Text = "桩号"
        '
        'TxtZuo
        '
        Me.TxtZuo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZuo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZuo.Location = New System.Drawing.Point(35, 49)
        Me.TxtZuo.Name = "TxtZuo"
        Me.TxtZuo.Size = New System.Drawing.Size(53, 25)
        Me.TxtZuo.TabIndex = 4
        '
        'TxtXia
        '
        Me.TxtXia.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXia.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtXia.Location = New System.Drawing.Point(184, 25)
        Me.TxtXia.Name = "TxtXia"
        Me.TxtXia.Size = New System.Drawing.Size(53, 25)
        Me.TxtXia.TabIndex = 10
        '
        'BtnCeLianAndCal
        '
        Me.BtnCeLianAndCal.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnCeLianAndCal.Location = New System.Drawing.Point(184, 99)
        Me.BtnCeLianAndCal.Name = "BtnCeLianAndCal"
        Me.BtnCeLianAndCal.Size = New System.Drawing.Size(53, 21)
        Me.BtnCeLianAndCal.TabIndex = 135
        Me.BtnCeLianAndCal.Text = "测  算"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label9.Location = New System.Drawing.Point(17, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 18)
        Me.Label9.Text = "左"
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label11.Location = New System.Drawing.Point(167, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 18)
        Me.Label11.Text = "右"
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label12.Location = New System.Drawing.Point(167, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(14, 18)
        Me.Label12.Text = "下"
        '
        'SuiDong
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ContextMenu = Me.ContextMenuOpenCom
        Me.Controls.Add(Me.PalCal)
        Me.Controls.Add(Me.PalInput)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "SuiDong"
        Me.Text = "garmeria"
        Me.Panel2.ResumeLayout(False)
        Me.PalInput.ResumeLayout(False)
        Me.PalCal.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnLast As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtSiCeX As System.Windows.Forms.TextBox
    Friend WithEvents TxtSiCeY As System.Windows.Forms.TextBox
    Friend WithEvents TxtSiCeH As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtQiDianFangWei As System.Windows.Forms.TextBox
    Friend WithEvents TxtXianyuanX As System.Windows.Forms.TextBox
    Friend WithEvents TxtXianyuanY As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtXianyuanQiR As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtXianYuanZhongR As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtXianyuanLs As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RdnJiaoRuXianLu As System.Windows.Forms.RadioButton
    Friend WithEvents RdnDanDu As System.Windows.Forms.RadioButton
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents BtnDelLast As System.Windows.Forms.Button
    Friend WithEvents CmbJieDian As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CkbBaoFu As System.Windows.Forms.CheckBox
    Friend WithEvents BtnStartCal As System.Windows.Forms.Button
    Friend WithEvents PalInput As System.Windows.Forms.Panel
    Friend WithEvents TxtChaoWa As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnRead As System.Windows.Forms.Button
    Friend WithEvents BtnWrite As System.Windows.Forms.Button
    Friend WithEvents BtnWriteResults As System.Windows.Forms.Button
    Friend WithEvents LblDongToXian As System.Windows.Forms.Label
    Friend WithEvents TBXDongToXian As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuOpenCom As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuOpCom As System.Windows.Forms.MenuItem
    Friend WithEvents TXBKuiSouCiDu As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MenuDuanKaiquanZhanYi As System.Windows.Forms.MenuItem
    Friend WithEvents MenuCeLiang As System.Windows.Forms.MenuItem
    Friend WithEvents TxtShang As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtYou As System.Windows.Forms.TextBox
    Friend WithEvents PalCal As System.Windows.Forms.Panel
    Friend WithEvents BtnCeLianAndCal As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtZuo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtXia As System.Windows.Forms.TextBox
    Friend WithEvents ChkSuDuanMian As System.Windows.Forms.CheckBox
    Friend WithEvents TxtPianJu As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtZhuangHao As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtSeJiGao As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtJuDiBan As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label

End Class
End Namespace
