Namespace 公路计算程序
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LiChengToZuoBiao
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TxtQidianLiCheng = New System.Windows.Forms.TextBox()
        Me.TxtXianLuZongDianLICHeng = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtJiSuanLiCheng = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtJuZhong = New System.Windows.Forms.TextBox()
        Me.PalXieJiao = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtToolXieJIaoMiao = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtToolXieJiaoFen = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtToolXieJiaoDu = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtQiXianFangWei = New System.Windows.Forms.TextBox()
        Me.LblDianWeiZhi = New System.Windows.Forms.Label()
        Me.TxtToolH = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CekFangYang = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtToolXP = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtToolYP = New System.Windows.Forms.TextBox()
        Me.PanStation = New System.Windows.Forms.Panel()
        Me.TxtDistance = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtStationName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtDianDu = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtmJiaoRuConPoint = New System.Windows.Forms.Button()
        Me.ChkReadStation = New System.Windows.Forms.CheckBox()
        Me.CbmStationPoint = New System.Windows.Forms.ComboBox()
        Me.TxtStationX = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtStationY = New System.Windows.Forms.TextBox()
        Me.BtmLichengToZuoBiao = New System.Windows.Forms.Button()
        Me.BtnZuoBiaoToLicheng = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ContextMenuOpenCom = New System.Windows.Forms.ContextMenu()
        Me.MenuOpCom = New System.Windows.Forms.MenuItem()
        Me.MenuDuanKaiquanZhanYi = New System.Windows.Forms.MenuItem()
        Me.MenuCeLiang = New System.Windows.Forms.MenuItem()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.PalXieJiao.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanStation.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtQidianLiCheng
        '
        Me.TxtQidianLiCheng.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtQidianLiCheng.Enabled = False
        Me.TxtQidianLiCheng.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtQidianLiCheng.Location = New System.Drawing.Point(38, 1)
        Me.TxtQidianLiCheng.Name = "TxtQidianLiCheng"
        Me.TxtQidianLiCheng.Size = New System.Drawing.Size(83, 25)
        Me.TxtQidianLiCheng.TabIndex = 2
        '
        'TxtXianLuZongDianLICHeng
        '
        Me.TxtXianLuZongDianLICHeng.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXianLuZongDianLICHeng.Enabled = False
        Me.TxtXianLuZongDianLICHeng.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtXianLuZongDianLICHeng.Location = New System.Drawing.Point(156, 1)
        Me.TxtXianLuZongDianLICHeng.Name = "TxtXianLuZongDianLICHeng"
        Me.TxtXianLuZongDianLICHeng.Size = New System.Drawing.Size(81, 25)
        Me.TxtXianLuZongDianLICHeng.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label4.Location = New System.Drawing.Point(1, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 18)
        Me.Label4.Text = "桩号"
        '
        'TxtJiSuanLiCheng
        '
        Me.TxtJiSuanLiCheng.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtJiSuanLiCheng.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtJiSuanLiCheng.Location = New System.Drawing.Point(38, 24)
        Me.TxtJiSuanLiCheng.Name = "TxtJiSuanLiCheng"
        Me.TxtJiSuanLiCheng.Size = New System.Drawing.Size(83, 25)
        Me.TxtJiSuanLiCheng.TabIndex = 7
        Me.TxtJiSuanLiCheng.TabStop = False
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label5.Location = New System.Drawing.Point(124, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 22)
        Me.Label5.Text = "距中"
        '
        'TxtJuZhong
        '
        Me.TxtJuZhong.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtJuZhong.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtJuZhong.Location = New System.Drawing.Point(156, 24)
        Me.TxtJuZhong.Name = "TxtJuZhong"
        Me.TxtJuZhong.Size = New System.Drawing.Size(81, 25)
        Me.TxtJuZhong.TabIndex = 9
        Me.TxtJuZhong.TabStop = False
        '
        'PalXieJiao
        '
        Me.PalXieJiao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PalXieJiao.Controls.Add(Me.Label19)
        Me.PalXieJiao.Controls.Add(Me.Label24)
        Me.PalXieJiao.Controls.Add(Me.TxtToolXieJIaoMiao)
        Me.PalXieJiao.Controls.Add(Me.Label27)
        Me.PalXieJiao.Controls.Add(Me.TxtToolXieJiaoFen)
        Me.PalXieJiao.Controls.Add(Me.Label28)
        Me.PalXieJiao.Controls.Add(Me.TxtToolXieJiaoDu)
        Me.PalXieJiao.Location = New System.Drawing.Point(1, 46)
        Me.PalXieJiao.Name = "PalXieJiao"
        Me.PalXieJiao.Size = New System.Drawing.Size(239, 29)
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.Label19.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label19.Location = New System.Drawing.Point(216, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(10, 19)
        Me.Label19.Text = """"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.Label24.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label24.Location = New System.Drawing.Point(155, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(10, 19)
        Me.Label24.Text = "'"
        '
        'TxtToolXieJIaoMiao
        '
        Me.TxtToolXieJIaoMiao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolXieJIaoMiao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolXieJIaoMiao.Location = New System.Drawing.Point(166, 4)
        Me.TxtToolXieJIaoMiao.Name = "TxtToolXieJIaoMiao"
        Me.TxtToolXieJIaoMiao.Size = New System.Drawing.Size(44, 25)
        Me.TxtToolXieJIaoMiao.TabIndex = 53
        Me.TxtToolXieJIaoMiao.Text = "00.00"
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label27.Location = New System.Drawing.Point(111, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(10, 19)
        Me.Label27.Text = "o"
        '
        'TxtToolXieJiaoFen
        '
        Me.TxtToolXieJiaoFen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolXieJiaoFen.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolXieJiaoFen.Location = New System.Drawing.Point(123, 4)
        Me.TxtToolXieJiaoFen.Name = "TxtToolXieJiaoFen"
        Me.TxtToolXieJiaoFen.Size = New System.Drawing.Size(28, 25)
        Me.TxtToolXieJiaoFen.TabIndex = 52
        Me.TxtToolXieJiaoFen.Text = "00"
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label28.Location = New System.Drawing.Point(1, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 18)
        Me.Label28.Text = "斜交角度"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtToolXieJiaoDu
        '
        Me.TxtToolXieJiaoDu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolXieJiaoDu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolXieJiaoDu.HideSelection = False
        Me.TxtToolXieJiaoDu.Location = New System.Drawing.Point(68, 4)
        Me.TxtToolXieJiaoDu.Name = "TxtToolXieJiaoDu"
        Me.TxtToolXieJiaoDu.Size = New System.Drawing.Size(37, 25)
        Me.TxtToolXieJiaoDu.TabIndex = 51
        Me.TxtToolXieJiaoDu.Text = "90"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.TxtQiXianFangWei)
        Me.Panel1.Controls.Add(Me.LblDianWeiZhi)
        Me.Panel1.Controls.Add(Me.TxtToolH)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.CekFangYang)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtToolXP)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.TxtToolYP)
        Me.Panel1.Location = New System.Drawing.Point(0, 77)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(239, 67)
        '
        'TxtQiXianFangWei
        '
        Me.TxtQiXianFangWei.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtQiXianFangWei.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtQiXianFangWei.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtQiXianFangWei.Location = New System.Drawing.Point(32, 0)
        Me.TxtQiXianFangWei.Name = "TxtQiXianFangWei"
        Me.TxtQiXianFangWei.Size = New System.Drawing.Size(81, 23)
        Me.TxtQiXianFangWei.TabIndex = 71
        '
        'LblDianWeiZhi
        '
        Me.LblDianWeiZhi.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.LblDianWeiZhi.Location = New System.Drawing.Point(125, 45)
        Me.LblDianWeiZhi.Name = "LblDianWeiZhi"
        Me.LblDianWeiZhi.Size = New System.Drawing.Size(110, 19)
        Me.LblDianWeiZhi.Text = "位置"
        '
        'TxtToolH
        '
        Me.TxtToolH.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolH.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtToolH.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolH.Location = New System.Drawing.Point(14, 45)
        Me.TxtToolH.Name = "TxtToolH"
        Me.TxtToolH.Size = New System.Drawing.Size(98, 23)
        Me.TxtToolH.TabIndex = 66
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label1.Location = New System.Drawing.Point(3, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 19)
        Me.Label1.Text = "H"
        '
        'CekFangYang
        '
        Me.CekFangYang.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.CekFangYang.Location = New System.Drawing.Point(138, 4)
        Me.CekFangYang.Name = "CekFangYang"
        Me.CekFangYang.Size = New System.Drawing.Size(97, 16)
        Me.CekFangYang.TabIndex = 17
        Me.CekFangYang.Text = "同时放样"
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label6.Location = New System.Drawing.Point(1, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 16)
        Me.Label6.Text = "切线"
        '
        'TxtToolXP
        '
        Me.TxtToolXP.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolXP.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtToolXP.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolXP.Location = New System.Drawing.Point(15, 22)
        Me.TxtToolXP.Name = "TxtToolXP"
        Me.TxtToolXP.Size = New System.Drawing.Size(98, 23)
        Me.TxtToolXP.TabIndex = 61
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label25.Location = New System.Drawing.Point(117, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(13, 19)
        Me.Label25.Text = "Y"
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label26.Location = New System.Drawing.Point(3, 24)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(25, 19)
        Me.Label26.Text = "X"
        '
        'TxtToolYP
        '
        Me.TxtToolYP.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolYP.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtToolYP.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolYP.Location = New System.Drawing.Point(130, 22)
        Me.TxtToolYP.Name = "TxtToolYP"
        Me.TxtToolYP.Size = New System.Drawing.Size(106, 23)
        Me.TxtToolYP.TabIndex = 60
        '
        'PanStation
        '
        Me.PanStation.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanStation.Controls.Add(Me.TxtDistance)
        Me.PanStation.Controls.Add(Me.Label3)
        Me.PanStation.Controls.Add(Me.TxtStationName)
        Me.PanStation.Controls.Add(Me.Label2)
        Me.PanStation.Controls.Add(Me.Label13)
        Me.PanStation.Controls.Add(Me.TxtDianDu)
        Me.PanStation.Controls.Add(Me.Label7)
        Me.PanStation.Controls.Add(Me.BtmJiaoRuConPoint)
        Me.PanStation.Controls.Add(Me.ChkReadStation)
        Me.PanStation.Controls.Add(Me.CbmStationPoint)
        Me.PanStation.Controls.Add(Me.TxtStationX)
        Me.PanStation.Controls.Add(Me.Label8)
        Me.PanStation.Controls.Add(Me.Label9)
        Me.PanStation.Controls.Add(Me.TxtStationY)
        Me.PanStation.Location = New System.Drawing.Point(1, 172)
        Me.PanStation.Name = "PanStation"
        Me.PanStation.Size = New System.Drawing.Size(239, 95)
        '
        'TxtDistance
        '
        Me.TxtDistance.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtDistance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtDistance.Enabled = False
        Me.TxtDistance.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtDistance.Location = New System.Drawing.Point(173, 71)
        Me.TxtDistance.Name = "TxtDistance"
        Me.TxtDistance.Size = New System.Drawing.Size(63, 25)
        Me.TxtDistance.TabIndex = 97
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label3.Location = New System.Drawing.Point(188, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 19)
        Me.Label3.Text = "控制点"
        '
        'TxtStationName
        '
        Me.TxtStationName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtStationName.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtStationName.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtStationName.Location = New System.Drawing.Point(45, 0)
        Me.TxtStationName.Name = "TxtStationName"
        Me.TxtStationName.Size = New System.Drawing.Size(67, 23)
        Me.TxtStationName.TabIndex = 91
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label2.Location = New System.Drawing.Point(2, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 17)
        Me.Label2.Text = "测站"
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label13.Location = New System.Drawing.Point(0, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 15)
        Me.Label13.Text = "方位角"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtDianDu
        '
        Me.TxtDianDu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtDianDu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtDianDu.Enabled = False
        Me.TxtDianDu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtDianDu.Location = New System.Drawing.Point(47, 71)
        Me.TxtDianDu.Name = "TxtDianDu"
        Me.TxtDianDu.Size = New System.Drawing.Size(95, 25)
        Me.TxtDianDu.TabIndex = 83
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label7.Location = New System.Drawing.Point(140, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 15)
        Me.Label7.Text = "平距"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BtmJiaoRuConPoint
        '
        Me.BtmJiaoRuConPoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmJiaoRuConPoint.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.BtmJiaoRuConPoint.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmJiaoRuConPoint.Location = New System.Drawing.Point(116, 24)
        Me.BtmJiaoRuConPoint.Name = "BtmJiaoRuConPoint"
        Me.BtmJiaoRuConPoint.Size = New System.Drawing.Size(66, 19)
        Me.BtmJiaoRuConPoint.TabIndex = 75
        Me.BtmJiaoRuConPoint.Text = "加  入"
        '
        'ChkReadStation
        '
        Me.ChkReadStation.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.ChkReadStation.Location = New System.Drawing.Point(188, 25)
        Me.ChkReadStation.Name = "ChkReadStation"
        Me.ChkReadStation.Size = New System.Drawing.Size(55, 16)
        Me.ChkReadStation.TabIndex = 74
        Me.ChkReadStation.Text = "读入"
        '
        'CbmStationPoint
        '
        Me.CbmStationPoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CbmStationPoint.ForeColor = System.Drawing.Color.Fuchsia
        Me.CbmStationPoint.Location = New System.Drawing.Point(116, 0)
        Me.CbmStationPoint.Name = "CbmStationPoint"
        Me.CbmStationPoint.Size = New System.Drawing.Size(66, 26)
        Me.CbmStationPoint.TabIndex = 73
        '
        'TxtStationX
        '
        Me.TxtStationX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtStationX.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtStationX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtStationX.Location = New System.Drawing.Point(14, 22)
        Me.TxtStationX.Name = "TxtStationX"
        Me.TxtStationX.Size = New System.Drawing.Size(98, 23)
        Me.TxtStationX.TabIndex = 61
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label8.Location = New System.Drawing.Point(1, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 19)
        Me.Label8.Text = "Y"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label9.Location = New System.Drawing.Point(2, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 19)
        Me.Label9.Text = "X"
        '
        'TxtStationY
        '
        Me.TxtStationY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtStationY.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtStationY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtStationY.Location = New System.Drawing.Point(14, 46)
        Me.TxtStationY.Name = "TxtStationY"
        Me.TxtStationY.Size = New System.Drawing.Size(98, 23)
        Me.TxtStationY.TabIndex = 60
        '
        'BtmLichengToZuoBiao
        '
        Me.BtmLichengToZuoBiao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmLichengToZuoBiao.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.BtmLichengToZuoBiao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmLichengToZuoBiao.Location = New System.Drawing.Point(18, 145)
        Me.BtmLichengToZuoBiao.Name = "BtmLichengToZuoBiao"
        Me.BtmLichengToZuoBiao.Size = New System.Drawing.Size(88, 25)
        Me.BtmLichengToZuoBiao.TabIndex = 19
        Me.BtmLichengToZuoBiao.Text = "桩号算坐标"
        '
        'BtnZuoBiaoToLicheng
        '
        Me.BtnZuoBiaoToLicheng.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnZuoBiaoToLicheng.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.BtnZuoBiaoToLicheng.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnZuoBiaoToLicheng.Location = New System.Drawing.Point(143, 145)
        Me.BtnZuoBiaoToLicheng.Name = "BtnZuoBiaoToLicheng"
        Me.BtnZuoBiaoToLicheng.Size = New System.Drawing.Size(84, 25)
        Me.BtnZuoBiaoToLicheng.TabIndex = 20
        Me.BtnZuoBiaoToLicheng.Text = "坐标算桩号"
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label15.Location = New System.Drawing.Point(6, 3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(26, 19)
        Me.Label15.Text = "起"
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label16.Location = New System.Drawing.Point(129, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(26, 18)
        Me.Label16.Text = "终"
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
        'LiChengToZuoBiao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ContextMenu = Me.ContextMenuOpenCom
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.BtnZuoBiaoToLicheng)
        Me.Controls.Add(Me.BtmLichengToZuoBiao)
        Me.Controls.Add(Me.PanStation)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PalXieJiao)
        Me.Controls.Add(Me.TxtJuZhong)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtJiSuanLiCheng)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtXianLuZongDianLICHeng)
        Me.Controls.Add(Me.TxtQidianLiCheng)
        Me.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "LiChengToZuoBiao"
        Me.Text = "garmeria"
        Me.PalXieJiao.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.PanStation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TxtQidianLiCheng As System.Windows.Forms.TextBox
    Friend WithEvents TxtXianLuZongDianLICHeng As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtJiSuanLiCheng As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtJuZhong As System.Windows.Forms.TextBox
    Friend WithEvents PalXieJiao As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtToolXieJIaoMiao As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtToolXieJiaoFen As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtToolXieJiaoDu As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtToolXP As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtToolYP As System.Windows.Forms.TextBox
    Friend WithEvents CekFangYang As System.Windows.Forms.CheckBox
    Friend WithEvents PanStation As System.Windows.Forms.Panel
    Friend WithEvents TxtStationX As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtStationY As System.Windows.Forms.TextBox
    Friend WithEvents BtmLichengToZuoBiao As System.Windows.Forms.Button
    Friend WithEvents BtnZuoBiaoToLicheng As System.Windows.Forms.Button
    Friend WithEvents TxtToolH As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CbmStationPoint As System.Windows.Forms.ComboBox
    Friend WithEvents ChkReadStation As System.Windows.Forms.CheckBox
    Friend WithEvents BtmJiaoRuConPoint As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtDianDu As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtStationName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblDianWeiZhi As System.Windows.Forms.Label
    Friend WithEvents TxtDistance As System.Windows.Forms.TextBox
    Friend WithEvents TxtQiXianFangWei As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuOpenCom As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuOpCom As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDuanKaiquanZhanYi As System.Windows.Forms.MenuItem
    Friend WithEvents MenuCeLiang As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
End Class
End Namespace
