Namespace 公路计算程序
Partial Class FrmGongLuInput
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MnuExit = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MnuSeJiBianPo = New System.Windows.Forms.MenuItem()
        Me.MnuChaoGao = New System.Windows.Forms.MenuItem()
        Me.MnuSuJiaoDian = New System.Windows.Forms.MenuItem()
        Me.MnuXianYuan = New System.Windows.Forms.MenuItem()
        Me.MnuPingJiaoDian = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuNewWay = New System.Windows.Forms.MenuItem()
        Me.MnuOpenOldLine = New System.Windows.Forms.MenuItem()
        Me.MenuSaveCurrentData = New System.Windows.Forms.MenuItem()
        Me.MenuSaveAs = New System.Windows.Forms.MenuItem()
        Me.MnuTool = New System.Windows.Forms.MenuItem()
        Me.MnuSuiDong = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MnuBianPo = New System.Windows.Forms.MenuItem()
        Me.MnuPiLianJiSuan = New System.Windows.Forms.MenuItem()
        Me.MnuZuoBiaoToLicheng = New System.Windows.Forms.MenuItem()
        Me.MnuLiChengToZuoBiao = New System.Windows.Forms.MenuItem()
        Me.MnuLuMianGuaXian = New System.Windows.Forms.MenuItem()
        Me.MnuZuoBiaoZF = New System.Windows.Forms.MenuItem()
        Me.MnuHelp = New System.Windows.Forms.MenuItem()
        Me.MnuAbout1 = New System.Windows.Forms.MenuItem()
        Me.TxtQidianX = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtQidianY = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtLs1 = New System.Windows.Forms.TextBox()
        Me.TxtLs2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtR = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.textLicheng = New System.Windows.Forms.TextBox()
        Me.CmbXuHao = New System.Windows.Forms.ComboBox()
        Me.BtnNext = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextJiaoDianMing = New System.Windows.Forms.TextBox()
        Me.PnlPingJiaoDian = New System.Windows.Forms.Panel()
        Me.BtnDelLastPing = New System.Windows.Forms.Button()
        Me.BtnLast = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TxtPingQuanChaoGao = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtPinQuanJiaKuan = New System.Windows.Forms.TextBox()
        Me.TabCnlXianLuCanSu = New System.Windows.Forms.TabControl()
        Me.pageXianLuCanSu = New System.Windows.Forms.TabPage()
        Me.PalLuCanShu = New System.Windows.Forms.Panel()
        Me.PnlCaoGao = New System.Windows.Forms.Panel()
        Me.RdnGaoCiChaoGao = New System.Windows.Forms.RadioButton()
        Me.RdnXianXingChaoGao = New System.Windows.Forms.RadioButton()
        Me.PnlJiaKuan = New System.Windows.Forms.Panel()
        Me.RdnGaoCiJiaKuan = New System.Windows.Forms.RadioButton()
        Me.RdnXianXingJiaoKuan = New System.Windows.Forms.RadioButton()
        Me.PnlBianPo = New System.Windows.Forms.Panel()
        Me.RdnSouDongBianPo = New System.Windows.Forms.RadioButton()
        Me.RdnZiDongBianPo = New System.Windows.Forms.RadioButton()
        Me.PalJiShuanFangDa = New System.Windows.Forms.Panel()
        Me.RdnXianYuanFa = New System.Windows.Forms.RadioButton()
        Me.RdnJiaoDianFa = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.RdbLuXianWaTian = New System.Windows.Forms.RadioButton()
        Me.RdbPingMian = New System.Windows.Forms.RadioButton()
        Me.RdbPinMianZhongXin = New System.Windows.Forms.RadioButton()
        Me.Rdb3D = New System.Windows.Forms.RadioButton()
        Me.PnlLuMianCanSu = New System.Windows.Forms.Panel()
        Me.RdnNeiBianZhuan = New System.Windows.Forms.RadioButton()
        Me.RdnZongXingZhuan = New System.Windows.Forms.RadioButton()
        Me.TxtLuJianPo = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LBILuJianKuan = New System.Windows.Forms.Label()
        Me.YaoSuLuJianKuan = New System.Windows.Forms.TextBox()
        Me.TxtLuMianKuan = New System.Windows.Forms.TextBox()
        Me.LBILuMianPo = New System.Windows.Forms.Label()
        Me.LbiLuMianKuan = New System.Windows.Forms.Label()
        Me.YaoSuLuMianKuan = New System.Windows.Forms.TextBox()
        Me.pagePingJiaoDian = New System.Windows.Forms.TabPage()
        Me.PageXianYuan = New System.Windows.Forms.TabPage()
        Me.PnlXianYuan = New System.Windows.Forms.Panel()
        Me.BtnDelLastXianYuan = New System.Windows.Forms.Button()
        Me.BtnXianYuanLast = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtQiDianFangWei = New System.Windows.Forms.TextBox()
        Me.BtnXianYuanNext = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtXianyuanX = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtXianyuanY = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtXianyuanQiR = New System.Windows.Forms.TextBox()
        Me.CmbXianYuanXuHao = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtXianYuanZhongR = New System.Windows.Forms.TextBox()
        Me.TxtXianYuanQiDianZhuangHao = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtXianyuanLs = New System.Windows.Forms.TextBox()
        Me.PageSuJiaoDian = New System.Windows.Forms.TabPage()
        Me.PlnSuJiaoDian = New System.Windows.Forms.Panel()
        Me.BtnDelLastSuJiaoDian = New System.Windows.Forms.Button()
        Me.CkbDuanLian = New System.Windows.Forms.CheckBox()
        Me.PnlDuanLian = New System.Windows.Forms.Panel()
        Me.BtnDelLastDuanLian = New System.Windows.Forms.Button()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtDuanLianLaoZhuangHao = New System.Windows.Forms.TextBox()
        Me.TxtDuanLianQuZhuangHao = New System.Windows.Forms.TextBox()
        Me.BtnDuanLianLast = New System.Windows.Forms.Button()
        Me.BtnDuanLianNext = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CmbDuanLian = New System.Windows.Forms.ComboBox()
        Me.cmbSujiaoDianXuHao = New System.Windows.Forms.ComboBox()
        Me.BtnSuQuXianLast = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BtnSuQuXianNext = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtSuQiDianLiCheng = New System.Windows.Forms.TextBox()
        Me.TxtSuQuXiaR = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtSuQiDianGaoCheng = New System.Windows.Forms.TextBox()
        Me.PageChaoGao = New System.Windows.Forms.TabPage()
        Me.PnlChaoGaoYuanSu = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.BtnDelLastYouChaoGao = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.BtmChaoGaoYouLast = New System.Windows.Forms.Button()
        Me.BtmChaoGaoYouNext = New System.Windows.Forms.Button()
        Me.TxtChaoGaoYouPoDu = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtChaoGaoYouLuKuan = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TxtChaoGaoYouLiCheng = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.CmbChaoGaoYou = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnDelLastZuoChaoGao = New System.Windows.Forms.Button()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.BtmChaoGaoZuoLast = New System.Windows.Forms.Button()
        Me.BtmChaoGaoZuoNext = New System.Windows.Forms.Button()
        Me.TxtChaoGaoZuoPoDu = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtChaoGaoZuoLuKuan = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtChaoGaoZuoLiCheng = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.CmbChaoGaoZuo = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.PageBianPo = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.BtnYouLastPoint = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.CmbYouDuanMiaoGeShi = New System.Windows.Forms.ComboBox()
        Me.CmbYouBianPo = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.CbmYouBianPoDuanMian = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.BtmYouPoDuanMianNext = New System.Windows.Forms.Button()
        Me.BtmYouPoDuanMianLast = New System.Windows.Forms.Button()
        Me.TxtYouPoDuanMianPingJu = New System.Windows.Forms.TextBox()
        Me.TxtYouPoDuanMianGaoCha = New System.Windows.Forms.TextBox()
        Me.BtmYouBianPoNext = New System.Windows.Forms.Button()
        Me.BtmYouBianPoLast = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtYouBianPoLicheng = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.BtnZuoLastPoint = New System.Windows.Forms.Button()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.CmbZuoDuanMiaoGeShi = New System.Windows.Forms.ComboBox()
        Me.CmbZuoBianPo = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.BtmZuoPoDuanMianNext = New System.Windows.Forms.Button()
        Me.BtmZuoPoDuanMianLast = New System.Windows.Forms.Button()
        Me.BtmZuoBianPoNext = New System.Windows.Forms.Button()
        Me.BtmZuoBianPoLast = New System.Windows.Forms.Button()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TxtZuoPoDuanMianPingJu = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TxtZuoPoDuanMianGaoCha = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.CbmZuoBianPoDuanMian = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TxtZuoBianPoLicheng = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PnlPingJiaoDian.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabCnlXianLuCanSu.SuspendLayout()
        Me.pageXianLuCanSu.SuspendLayout()
        Me.PalLuCanShu.SuspendLayout()
        Me.PnlCaoGao.SuspendLayout()
        Me.PnlJiaKuan.SuspendLayout()
        Me.PnlBianPo.SuspendLayout()
        Me.PalJiShuanFangDa.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.PnlLuMianCanSu.SuspendLayout()
        Me.pagePingJiaoDian.SuspendLayout()
        Me.PageXianYuan.SuspendLayout()
        Me.PnlXianYuan.SuspendLayout()
        Me.PageSuJiaoDian.SuspendLayout()
        Me.PlnSuJiaoDian.SuspendLayout()
        Me.PnlDuanLian.SuspendLayout()
        Me.PageChaoGao.SuspendLayout()
        Me.PnlChaoGaoYuanSu.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PageBianPo.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MnuTool)
        Me.mainMenu1.MenuItems.Add(Me.MnuHelp)
        '
        'MenuItem1
        '
        Me.MenuItem1.MenuItems.Add(Me.MnuExit)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem4)
        Me.MenuItem1.MenuItems.Add(Me.MnuSeJiBianPo)
        Me.MenuItem1.MenuItems.Add(Me.MnuChaoGao)
        Me.MenuItem1.MenuItems.Add(Me.MnuSuJiaoDian)
        Me.MenuItem1.MenuItems.Add(Me.MnuXianYuan)
        Me.MenuItem1.MenuItems.Add(Me.MnuPingJiaoDian)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem2)
        Me.MenuItem1.MenuItems.Add(Me.MenuNewWay)
        Me.MenuItem1.MenuItems.Add(Me.MnuOpenOldLine)
        Me.MenuItem1.MenuItems.Add(Me.MenuSaveCurrentData)
        Me.MenuItem1.MenuItems.Add(Me.MenuSaveAs)
        Me.MenuItem1.Text = "文件"
        '
        'MnuExit
        '
        Me.MnuExit.Text = "退出(&E)"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "-"
        '
        'MnuSeJiBianPo
        '
        Me.MnuSeJiBianPo.Text = "读入设计边坡(&B)"
        '
        'MnuChaoGao
        '
        Me.MnuChaoGao.Text = "读入超高数据(&G)"
        '
        'MnuSuJiaoDian
        '
        Me.MnuSuJiaoDian.Text = "读竖交点数据(&S)"
        '
        'MnuXianYuan
        '
        Me.MnuXianYuan.Text = "读线元数据 （&X）"
        '
        'MnuPingJiaoDian
        '
        Me.MnuPingJiaoDian.Text = "读平交点数据(&P)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "-"
        '
        'MenuNewWay
        '
        Me.MenuNewWay.Checked = True
        Me.MenuNewWay.Text = "新建线路       (&N)"
        '
        'MnuOpenOldLine
        '
        Me.MnuOpenOldLine.Text = "打开原有线路(&O)"
        '
        'MenuSaveCurrentData
        '
        Me.MenuSaveCurrentData.Text = "保存当前线路(&C)"
        '
        'MenuSaveAs
        '
        Me.MenuSaveAs.Text = "另存当前线路(&A)"
        '
        'MnuTool
        '
        Me.MnuTool.MenuItems.Add(Me.MnuSuiDong)
        Me.MnuTool.MenuItems.Add(Me.MenuItem3)
        Me.MnuTool.MenuItems.Add(Me.MnuBianPo)
        Me.MnuTool.MenuItems.Add(Me.MnuPiLianJiSuan)
        Me.MnuTool.MenuItems.Add(Me.MnuZuoBiaoToLicheng)
        Me.MnuTool.MenuItems.Add(Me.MnuLiChengToZuoBiao)
        Me.MnuTool.MenuItems.Add(Me.MnuLuMianGuaXian)
        Me.MnuTool.MenuItems.Add(Me.MnuZuoBiaoZF)
        Me.MnuTool.Text = "工具"
        '
        'MnuSuiDong
        '
        Me.MnuSuiDong.Text = "隧洞超欠控制 (&S)"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "线路断面测量 (&D)"
        '
        'MnuBianPo
        '
        Me.MnuBianPo.Text = "挖填边坡控制 (&B)"
        '
        'MnuPiLianJiSuan
        '
        Me.MnuPiLianJiSuan.Text = "批量计算坐标 (&P)"
        '
        'MnuZuoBiaoToLicheng
        '
        Me.MnuZuoBiaoToLicheng.Text = "坐标反算桩号 (&F)"
        '
        'MnuLiChengToZuoBiao
        '
        Me.MnuLiChengToZuoBiao.Text = "桩号计算坐标 (&Z)"
        '
        'MnuLuMianGuaXian
        '
        Me.MnuLuMianGuaXian.Text = "路面挂线测量(&G)"
        '
        'MnuZuoBiaoZF
        '
        Me.MnuZuoBiaoZF.Checked = True
        Me.MnuZuoBiaoZF.Text = "常用计算        (&A)"
        '
        'MnuHelp
        '
        Me.MnuHelp.MenuItems.Add(Me.MnuAbout1)
        Me.MnuHelp.Text = "帮助"
        '
        'MnuAbout1
        '
        Me.MnuAbout1.Text = "关于"
        '
        'TxtQidianX
        '
        Me.TxtQidianX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtQidianX.Location = New System.Drawing.Point(52, 80)
        Me.TxtQidianX.Name = "TxtQidianX"
        Me.TxtQidianX.Size = New System.Drawing.Size(100, 21)
        Me.TxtQidianX.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label1.Location = New System.Drawing.Point(89, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 18)
        Me.Label1.Text = "个交点要素"
        '
        'TxtQidianY
        '
        Me.TxtQidianY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtQidianY.Location = New System.Drawing.Point(52, 109)
        Me.TxtQidianY.Name = "TxtQidianY"
        Me.TxtQidianY.Size = New System.Drawing.Size(100, 21)
        Me.TxtQidianY.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label2.Location = New System.Drawing.Point(3, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 18)
        Me.Label2.Text = "X="
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label3.Location = New System.Drawing.Point(3, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 18)
        Me.Label3.Text = "Y="
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label4.Location = New System.Drawing.Point(3, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 18)
        Me.Label4.Text = "Ls1="
        '
        'TxtLs1
        '
        Me.TxtLs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtLs1.Location = New System.Drawing.Point(52, 137)
        Me.TxtLs1.Name = "TxtLs1"
        Me.TxtLs1.Size = New System.Drawing.Size(100, 21)
        Me.TxtLs1.TabIndex = 3
        '
        'TxtLs2
        '
        Me.TxtLs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtLs2.Location = New System.Drawing.Point(52, 165)
        Me.TxtLs2.Name = "TxtLs2"
        Me.TxtLs2.Size = New System.Drawing.Size(100, 21)
        Me.TxtLs2.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label5.Location = New System.Drawing.Point(3, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 18)
        Me.Label5.Text = "Ls2="
        '
        'TxtR
        '
        Me.TxtR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtR.Location = New System.Drawing.Point(52, 193)
        Me.TxtR.Name = "TxtR"
        Me.TxtR.Size = New System.Drawing.Size(100, 21)
        Me.TxtR.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label6.Location = New System.Drawing.Point(3, 197)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 18)
        Me.Label6.Text = "R="
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label7.Location = New System.Drawing.Point(3, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 18)
        Me.Label7.Text = "第"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label9.Location = New System.Drawing.Point(3, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 18)
        Me.Label9.Text = "桩号"
        '
        'textLicheng
        '
        Me.textLicheng.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.textLicheng.Location = New System.Drawing.Point(52, 55)
        Me.textLicheng.Name = "textLicheng"
        Me.textLicheng.Size = New System.Drawing.Size(100, 21)
        Me.textLicheng.TabIndex = 20
        '
        'CmbXuHao
        '
        Me.CmbXuHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbXuHao.DisplayMember = "1"
        Me.CmbXuHao.ForeColor = System.Drawing.Color.Fuchsia
        Me.CmbXuHao.Location = New System.Drawing.Point(31, 4)
        Me.CmbXuHao.Name = "CmbXuHao"
        Me.CmbXuHao.Size = New System.Drawing.Size(52, 22)
        Me.CmbXuHao.TabIndex = 22
        Me.CmbXuHao.TabStop = False
        '
        'BtnNext
        '
        Me.BtnNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnNext.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnNext.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnNext.Location = New System.Drawing.Point(98, 219)
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.Size = New System.Drawing.Size(50, 21)
        Me.BtnNext.TabIndex = 6
        Me.BtnNext.Text = "下一个"
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label11.Location = New System.Drawing.Point(3, 33)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 18)
        Me.Label11.Text = "交点名"
        '
        'TextJiaoDianMing
        '
        Me.TextJiaoDianMing.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextJiaoDianMing.Location = New System.Drawing.Point(52, 29)
        Me.TextJiaoDianMing.Name = "TextJiaoDianMing"
        Me.TextJiaoDianMing.Size = New System.Drawing.Size(100, 21)
        Me.TextJiaoDianMing.TabIndex = 55
        '
        'PnlPingJiaoDian
        '
        Me.PnlPingJiaoDian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlPingJiaoDian.Controls.Add(Me.BtnDelLastPing)
        Me.PnlPingJiaoDian.Controls.Add(Me.BtnLast)
        Me.PnlPingJiaoDian.Controls.Add(Me.Panel2)
        Me.PnlPingJiaoDian.Controls.Add(Me.Label7)
        Me.PnlPingJiaoDian.Controls.Add(Me.TextJiaoDianMing)
        Me.PnlPingJiaoDian.Controls.Add(Me.TxtQidianX)
        Me.PnlPingJiaoDian.Controls.Add(Me.BtnNext)
        Me.PnlPingJiaoDian.Controls.Add(Me.Label11)
        Me.PnlPingJiaoDian.Controls.Add(Me.Label1)
        Me.PnlPingJiaoDian.Controls.Add(Me.TxtQidianY)
        Me.PnlPingJiaoDian.Controls.Add(Me.Label2)
        Me.PnlPingJiaoDian.Controls.Add(Me.Label3)
        Me.PnlPingJiaoDian.Controls.Add(Me.Label4)
        Me.PnlPingJiaoDian.Controls.Add(Me.TxtLs1)
        Me.PnlPingJiaoDian.Controls.Add(Me.CmbXuHao)
        Me.PnlPingJiaoDian.Controls.Add(Me.Label5)
        Me.PnlPingJiaoDian.Controls.Add(Me.Label9)
        Me.PnlPingJiaoDian.Controls.Add(Me.TxtLs2)
        Me.PnlPingJiaoDian.Controls.Add(Me.textLicheng)
        Me.PnlPingJiaoDian.Controls.Add(Me.Label6)
        Me.PnlPingJiaoDian.Controls.Add(Me.TxtR)
        Me.PnlPingJiaoDian.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlPingJiaoDian.Location = New System.Drawing.Point(0, 0)
        Me.PnlPingJiaoDian.Name = "PnlPingJiaoDian"
        Me.PnlPingJiaoDian.Size = New System.Drawing.Size(232, 242)
        '
        'BtnDelLastPing
        '
        Me.BtnDelLastPing.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnDelLastPing.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnDelLastPing.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDelLastPing.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnDelLastPing.Location = New System.Drawing.Point(154, 218)
        Me.BtnDelLastPing.Name = "BtnDelLastPing"
        Me.BtnDelLastPing.Size = New System.Drawing.Size(50, 22)
        Me.BtnDelLastPing.TabIndex = 77
        Me.BtnDelLastPing.Text = "删一个"
        '
        'BtnLast
        '
        Me.BtnLast.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnLast.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnLast.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnLast.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnLast.Location = New System.Drawing.Point(42, 218)
        Me.BtnLast.Name = "BtnLast"
        Me.BtnLast.Size = New System.Drawing.Size(50, 22)
        Me.BtnLast.TabIndex = 66
        Me.BtnLast.Text = "上一个"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.TxtPingQuanChaoGao)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.TxtPinQuanJiaKuan)
        Me.Panel2.Location = New System.Drawing.Point(163, 28)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(70, 90)
        '
        'TxtPingQuanChaoGao
        '
        Me.TxtPingQuanChaoGao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtPingQuanChaoGao.Location = New System.Drawing.Point(3, 63)
        Me.TxtPingQuanChaoGao.Name = "TxtPingQuanChaoGao"
        Me.TxtPingQuanChaoGao.Size = New System.Drawing.Size(62, 21)
        Me.TxtPingQuanChaoGao.TabIndex = 71
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label18.Location = New System.Drawing.Point(0, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 18)
        Me.Label18.Text = "超高横坡"
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label17.Location = New System.Drawing.Point(8, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 18)
        Me.Label17.Text = "全加宽"
        '
        'TxtPinQuanJiaKuan
        '
        Me.TxtPinQuanJiaKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtPinQuanJiaKuan.Location = New System.Drawing.Point(3, 22)
        Me.TxtPinQuanJiaKuan.Name = "TxtPinQuanJiaKuan"
        Me.TxtPinQuanJiaKuan.Size = New System.Drawing.Size(62, 21)
        Me.TxtPinQuanJiaKuan.TabIndex = 68
        '
        'TabCnlXianLuCanSu
        '
        Me.TabCnlXianLuCanSu.Controls.Add(Me.pageXianLuCanSu)
        Me.TabCnlXianLuCanSu.Controls.Add(Me.pagePingJiaoDian)
        Me.TabCnlXianLuCanSu.Controls.Add(Me.PageXianYuan)
        Me.TabCnlXianLuCanSu.Controls.Add(Me.PageSuJiaoDian)
        Me.TabCnlXianLuCanSu.Controls.Add(Me.PageChaoGao)
        Me.TabCnlXianLuCanSu.Controls.Add(Me.PageBianPo)
        Me.TabCnlXianLuCanSu.Location = New System.Drawing.Point(0, 0)
        Me.TabCnlXianLuCanSu.Name = "TabCnlXianLuCanSu"
        Me.TabCnlXianLuCanSu.SelectedIndex = 0
        Me.TabCnlXianLuCanSu.Size = New System.Drawing.Size(240, 268)
        Me.TabCnlXianLuCanSu.TabIndex = 68
        '
        'pageXianLuCanSu
        '
        Me.pageXianLuCanSu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pageXianLuCanSu.Controls.Add(Me.PalLuCanShu)
        Me.pageXianLuCanSu.Location = New System.Drawing.Point(0, 0)
        Me.pageXianLuCanSu.Name = "pageXianLuCanSu"
        Me.pageXianLuCanSu.Size = New System.Drawing.Size(240, 245)
        Me.pageXianLuCanSu.Text = "路参数"
        '
        'PalLuCanShu
        '
        Me.PalLuCanShu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PalLuCanShu.Controls.Add(Me.PnlCaoGao)
        Me.PalLuCanShu.Controls.Add(Me.PnlJiaKuan)
        Me.PalLuCanShu.Controls.Add(Me.PnlBianPo)
        Me.PalLuCanShu.Controls.Add(Me.PalJiShuanFangDa)
        Me.PalLuCanShu.Controls.Add(Me.Panel6)
        Me.PalLuCanShu.Controls.Add(Me.PnlLuMianCanSu)
        Me.PalLuCanShu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PalLuCanShu.Location = New System.Drawing.Point(0, 0)
        Me.PalLuCanShu.Name = "PalLuCanShu"
        Me.PalLuCanShu.Size = New System.Drawing.Size(240, 245)
        '
        'PnlCaoGao
        '
        Me.PnlCaoGao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlCaoGao.Controls.Add(Me.RdnGaoCiChaoGao)
        Me.PnlCaoGao.Controls.Add(Me.RdnXianXingChaoGao)
        Me.PnlCaoGao.Location = New System.Drawing.Point(0, 144)
        Me.PnlCaoGao.Name = "PnlCaoGao"
        Me.PnlCaoGao.Size = New System.Drawing.Size(240, 25)
        '
        'RdnGaoCiChaoGao
        '
        Me.RdnGaoCiChaoGao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnGaoCiChaoGao.Location = New System.Drawing.Point(121, 3)
        Me.RdnGaoCiChaoGao.Name = "RdnGaoCiChaoGao"
        Me.RdnGaoCiChaoGao.Size = New System.Drawing.Size(108, 19)
        Me.RdnGaoCiChaoGao.TabIndex = 1
        Me.RdnGaoCiChaoGao.TabStop = False
        Me.RdnGaoCiChaoGao.Text = "抛物线超高"
        '
        'RdnXianXingChaoGao
        '
        Me.RdnXianXingChaoGao.Checked = True
        Me.RdnXianXingChaoGao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnXianXingChaoGao.Location = New System.Drawing.Point(26, 3)
        Me.RdnXianXingChaoGao.Name = "RdnXianXingChaoGao"
        Me.RdnXianXingChaoGao.Size = New System.Drawing.Size(96, 19)
        Me.RdnXianXingChaoGao.TabIndex = 0
        Me.RdnXianXingChaoGao.TabStop = False
        Me.RdnXianXingChaoGao.Text = "线性超高"
        '
        'PnlJiaKuan
        '
        Me.PnlJiaKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlJiaKuan.Controls.Add(Me.RdnGaoCiJiaKuan)
        Me.PnlJiaKuan.Controls.Add(Me.RdnXianXingJiaoKuan)
        Me.PnlJiaKuan.Location = New System.Drawing.Point(0, 115)
        Me.PnlJiaKuan.Name = "PnlJiaKuan"
        Me.PnlJiaKuan.Size = New System.Drawing.Size(242, 26)
        '
        'RdnGaoCiJiaKuan
        '
        Me.RdnGaoCiJiaKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnGaoCiJiaKuan.Location = New System.Drawing.Point(121, 3)
        Me.RdnGaoCiJiaKuan.Name = "RdnGaoCiJiaKuan"
        Me.RdnGaoCiJiaKuan.Size = New System.Drawing.Size(90, 20)
        Me.RdnGaoCiJiaKuan.TabIndex = 30
        Me.RdnGaoCiJiaKuan.TabStop = False
        Me.RdnGaoCiJiaKuan.Text = "高次加宽"
        '
        'RdnXianXingJiaoKuan
        '
        Me.RdnXianXingJiaoKuan.Checked = True
        Me.RdnXianXingJiaoKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnXianXingJiaoKuan.Location = New System.Drawing.Point(26, 2)
        Me.RdnXianXingJiaoKuan.Name = "RdnXianXingJiaoKuan"
        Me.RdnXianXingJiaoKuan.Size = New System.Drawing.Size(89, 21)
        Me.RdnXianXingJiaoKuan.TabIndex = 30
        Me.RdnXianXingJiaoKuan.Text = "线性加宽"
        '
        'PnlBianPo
        '
        Me.PnlBianPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlBianPo.Controls.Add(Me.RdnSouDongBianPo)
        Me.PnlBianPo.Controls.Add(Me.RdnZiDongBianPo)
        Me.PnlBianPo.Location = New System.Drawing.Point(0, 69)
        Me.PnlBianPo.Name = "PnlBianPo"
        Me.PnlBianPo.Size = New System.Drawing.Size(240, 44)
        Me.PnlBianPo.Visible = False
        '
        'RdnSouDongBianPo
        '
        Me.RdnSouDongBianPo.Checked = True
        Me.RdnSouDongBianPo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnSouDongBianPo.Location = New System.Drawing.Point(26, 22)
        Me.RdnSouDongBianPo.Name = "RdnSouDongBianPo"
        Me.RdnSouDongBianPo.Size = New System.Drawing.Size(199, 18)
        Me.RdnSouDongBianPo.TabIndex = 1
        Me.RdnSouDongBianPo.Text = "手动输入线路上变坡断面要素"
        '
        'RdnZiDongBianPo
        '
        Me.RdnZiDongBianPo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnZiDongBianPo.Location = New System.Drawing.Point(26, 0)
        Me.RdnZiDongBianPo.Name = "RdnZiDongBianPo"
        Me.RdnZiDongBianPo.Size = New System.Drawing.Size(199, 19)
        Me.RdnZiDongBianPo.TabIndex = 0
        Me.RdnZiDongBianPo.TabStop = False
        Me.RdnZiDongBianPo.Text = "由交点自动计算变坡断面要素"
        '
        'PalJiShuanFangDa
        '
        Me.PalJiShuanFangDa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PalJiShuanFangDa.Controls.Add(Me.RdnXianYuanFa)
        Me.PalJiShuanFangDa.Controls.Add(Me.RdnJiaoDianFa)
        Me.PalJiShuanFangDa.Location = New System.Drawing.Point(0, 0)
        Me.PalJiShuanFangDa.Name = "PalJiShuanFangDa"
        Me.PalJiShuanFangDa.Size = New System.Drawing.Size(240, 23)
        '
        'RdnXianYuanFa
        '
        Me.RdnXianYuanFa.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnXianYuanFa.Location = New System.Drawing.Point(109, 0)
        Me.RdnXianYuanFa.Name = "RdnXianYuanFa"
        Me.RdnXianYuanFa.Size = New System.Drawing.Size(75, 22)
        Me.RdnXianYuanFa.TabIndex = 1
        Me.RdnXianYuanFa.TabStop = False
        Me.RdnXianYuanFa.Text = "线元法"
        '
        'RdnJiaoDianFa
        '
        Me.RdnJiaoDianFa.Checked = True
        Me.RdnJiaoDianFa.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnJiaoDianFa.Location = New System.Drawing.Point(38, 0)
        Me.RdnJiaoDianFa.Name = "RdnJiaoDianFa"
        Me.RdnJiaoDianFa.Size = New System.Drawing.Size(77, 22)
        Me.RdnJiaoDianFa.TabIndex = 0
        Me.RdnJiaoDianFa.Text = "交点法"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel6.Controls.Add(Me.RdbLuXianWaTian)
        Me.Panel6.Controls.Add(Me.RdbPingMian)
        Me.Panel6.Controls.Add(Me.RdbPinMianZhongXin)
        Me.Panel6.Controls.Add(Me.Rdb3D)
        Me.Panel6.Location = New System.Drawing.Point(0, 25)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(240, 39)
        '
        'RdbLuXianWaTian
        '
        Me.RdbLuXianWaTian.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdbLuXianWaTian.Location = New System.Drawing.Point(129, 22)
        Me.RdbLuXianWaTian.Name = "RdbLuXianWaTian"
        Me.RdbLuXianWaTian.Size = New System.Drawing.Size(113, 16)
        Me.RdbLuXianWaTian.TabIndex = 3
        Me.RdbLuXianWaTian.TabStop = False
        Me.RdbLuXianWaTian.Text = "挖填边线控制"
        '
        'RdbPingMian
        '
        Me.RdbPingMian.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdbPingMian.Location = New System.Drawing.Point(5, 3)
        Me.RdbPingMian.Name = "RdbPingMian"
        Me.RdbPingMian.Size = New System.Drawing.Size(85, 16)
        Me.RdbPingMian.TabIndex = 2
        Me.RdbPingMian.TabStop = False
        Me.RdbPingMian.Text = "平面坐标"
        '
        'RdbPinMianZhongXin
        '
        Me.RdbPinMianZhongXin.Checked = True
        Me.RdbPinMianZhongXin.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdbPinMianZhongXin.Location = New System.Drawing.Point(5, 22)
        Me.RdbPinMianZhongXin.Name = "RdbPinMianZhongXin"
        Me.RdbPinMianZhongXin.Size = New System.Drawing.Size(123, 16)
        Me.RdbPinMianZhongXin.TabIndex = 1
        Me.RdbPinMianZhongXin.Text = "平面+中心高程"
        '
        'Rdb3D
        '
        Me.Rdb3D.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Rdb3D.Location = New System.Drawing.Point(129, 3)
        Me.Rdb3D.Name = "Rdb3D"
        Me.Rdb3D.Size = New System.Drawing.Size(103, 16)
        Me.Rdb3D.TabIndex = 0
        Me.Rdb3D.TabStop = False
        Me.Rdb3D.Text = "路面三维坐标"
        '
        'PnlLuMianCanSu
        '
        Me.PnlLuMianCanSu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlLuMianCanSu.Controls.Add(Me.RdnNeiBianZhuan)
        Me.PnlLuMianCanSu.Controls.Add(Me.RdnZongXingZhuan)
        Me.PnlLuMianCanSu.Controls.Add(Me.TxtLuJianPo)
        Me.PnlLuMianCanSu.Controls.Add(Me.Label28)
        Me.PnlLuMianCanSu.Controls.Add(Me.LBILuJianKuan)
        Me.PnlLuMianCanSu.Controls.Add(Me.YaoSuLuJianKuan)
        Me.PnlLuMianCanSu.Controls.Add(Me.TxtLuMianKuan)
        Me.PnlLuMianCanSu.Controls.Add(Me.LBILuMianPo)
        Me.PnlLuMianCanSu.Controls.Add(Me.LbiLuMianKuan)
        Me.PnlLuMianCanSu.Controls.Add(Me.YaoSuLuMianKuan)
        Me.PnlLuMianCanSu.Location = New System.Drawing.Point(0, 172)
        Me.PnlLuMianCanSu.Name = "PnlLuMianCanSu"
        Me.PnlLuMianCanSu.Size = New System.Drawing.Size(240, 68)
        Me.PnlLuMianCanSu.Visible = False
        '
        'RdnNeiBianZhuan
        '
        Me.RdnNeiBianZhuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnNeiBianZhuan.Location = New System.Drawing.Point(122, 50)
        Me.RdnNeiBianZhuan.Name = "RdnNeiBianZhuan"
        Me.RdnNeiBianZhuan.Size = New System.Drawing.Size(103, 18)
        Me.RdnNeiBianZhuan.TabIndex = 25
        Me.RdnNeiBianZhuan.TabStop = False
        Me.RdnNeiBianZhuan.Text = "绕内边旋转"
        '
        'RdnZongXingZhuan
        '
        Me.RdnZongXingZhuan.Checked = True
        Me.RdnZongXingZhuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnZongXingZhuan.Location = New System.Drawing.Point(25, 50)
        Me.RdnZongXingZhuan.Name = "RdnZongXingZhuan"
        Me.RdnZongXingZhuan.Size = New System.Drawing.Size(103, 18)
        Me.RdnZongXingZhuan.TabIndex = 24
        Me.RdnZongXingZhuan.Text = "绕中心旋转"
        '
        'TxtLuJianPo
        '
        Me.TxtLuJianPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtLuJianPo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtLuJianPo.Location = New System.Drawing.Point(166, 26)
        Me.TxtLuJianPo.Name = "TxtLuJianPo"
        Me.TxtLuJianPo.Size = New System.Drawing.Size(45, 21)
        Me.TxtLuJianPo.TabIndex = 11
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label28.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label28.Location = New System.Drawing.Point(113, 30)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(50, 19)
        Me.Label28.Text = "路肩坡"
        '
        'LBILuJianKuan
        '
        Me.LBILuJianKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LBILuJianKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.LBILuJianKuan.Location = New System.Drawing.Point(8, 30)
        Me.LBILuJianKuan.Name = "LBILuJianKuan"
        Me.LBILuJianKuan.Size = New System.Drawing.Size(50, 19)
        Me.LBILuJianKuan.Text = "路肩宽"
        '
        'YaoSuLuJianKuan
        '
        Me.YaoSuLuJianKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.YaoSuLuJianKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.YaoSuLuJianKuan.Location = New System.Drawing.Point(59, 26)
        Me.YaoSuLuJianKuan.Name = "YaoSuLuJianKuan"
        Me.YaoSuLuJianKuan.Size = New System.Drawing.Size(45, 21)
        Me.YaoSuLuJianKuan.TabIndex = 10
        '
        'TxtLuMianKuan
        '
        Me.TxtLuMianKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtLuMianKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtLuMianKuan.Location = New System.Drawing.Point(166, 3)
        Me.TxtLuMianKuan.Name = "TxtLuMianKuan"
        Me.TxtLuMianKuan.Size = New System.Drawing.Size(45, 21)
        Me.TxtLuMianKuan.TabIndex = 4
        '
        'LBILuMianPo
        '
        Me.LBILuMianPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LBILuMianPo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.LBILuMianPo.Location = New System.Drawing.Point(113, 8)
        Me.LBILuMianPo.Name = "LBILuMianPo"
        Me.LBILuMianPo.Size = New System.Drawing.Size(50, 19)
        Me.LBILuMianPo.Text = "路拱坡"
        '
        'LbiLuMianKuan
        '
        Me.LbiLuMianKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LbiLuMianKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.LbiLuMianKuan.Location = New System.Drawing.Point(8, 8)
        Me.LbiLuMianKuan.Name = "LbiLuMianKuan"
        Me.LbiLuMianKuan.Size = New System.Drawing.Size(50, 19)
        Me.LbiLuMianKuan.Text = "路面宽"
        '
        'YaoSuLuMianKuan
        '
        Me.YaoSuLuMianKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.YaoSuLuMianKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.YaoSuLuMianKuan.Location = New System.Drawing.Point(59, 3)
        Me.YaoSuLuMianKuan.Name = "YaoSuLuMianKuan"
        Me.YaoSuLuMianKuan.Size = New System.Drawing.Size(45, 21)
        Me.YaoSuLuMianKuan.TabIndex = 0
        '
        'pagePingJiaoDian
        '
        Me.pagePingJiaoDian.Controls.Add(Me.PnlPingJiaoDian)
        Me.pagePingJiaoDian.Location = New System.Drawing.Point(0, 0)
        Me.pagePingJiaoDian.Name = "pagePingJiaoDian"
        Me.pagePingJiaoDian.Size = New System.Drawing.Size(232, 242)
        Me.pagePingJiaoDian.Text = "平交点"
        '
        'PageXianYuan
        '
        Me.PageXianYuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PageXianYuan.Controls.Add(Me.PnlXianYuan)
        Me.PageXianYuan.Location = New System.Drawing.Point(0, 0)
        Me.PageXianYuan.Name = "PageXianYuan"
        Me.PageXianYuan.Size = New System.Drawing.Size(240, 245)
        Me.PageXianYuan.Text = "线元"
        '
        'PnlXianYuan
        '
        Me.PnlXianYuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlXianYuan.Controls.Add(Me.BtnDelLastXianYuan)
        Me.PnlXianYuan.Controls.Add(Me.BtnXianYuanLast)
        Me.PnlXianYuan.Controls.Add(Me.Label30)
        Me.PnlXianYuan.Controls.Add(Me.TxtQiDianFangWei)
        Me.PnlXianYuan.Controls.Add(Me.BtnXianYuanNext)
        Me.PnlXianYuan.Controls.Add(Me.Label19)
        Me.PnlXianYuan.Controls.Add(Me.TxtXianyuanX)
        Me.PnlXianYuan.Controls.Add(Me.Label21)
        Me.PnlXianYuan.Controls.Add(Me.TxtXianyuanY)
        Me.PnlXianYuan.Controls.Add(Me.Label22)
        Me.PnlXianYuan.Controls.Add(Me.Label23)
        Me.PnlXianYuan.Controls.Add(Me.Label24)
        Me.PnlXianYuan.Controls.Add(Me.TxtXianyuanQiR)
        Me.PnlXianYuan.Controls.Add(Me.CmbXianYuanXuHao)
        Me.PnlXianYuan.Controls.Add(Me.Label25)
        Me.PnlXianYuan.Controls.Add(Me.Label26)
        Me.PnlXianYuan.Controls.Add(Me.TxtXianYuanZhongR)
        Me.PnlXianYuan.Controls.Add(Me.TxtXianYuanQiDianZhuangHao)
        Me.PnlXianYuan.Controls.Add(Me.Label27)
        Me.PnlXianYuan.Controls.Add(Me.TxtXianyuanLs)
        Me.PnlXianYuan.Enabled = False
        Me.PnlXianYuan.Location = New System.Drawing.Point(1, 1)
        Me.PnlXianYuan.Name = "PnlXianYuan"
        Me.PnlXianYuan.Size = New System.Drawing.Size(238, 241)
        '
        'BtnDelLastXianYuan
        '
        Me.BtnDelLastXianYuan.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnDelLastXianYuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnDelLastXianYuan.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDelLastXianYuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnDelLastXianYuan.Location = New System.Drawing.Point(31, 216)
        Me.BtnDelLastXianYuan.Name = "BtnDelLastXianYuan"
        Me.BtnDelLastXianYuan.Size = New System.Drawing.Size(56, 22)
        Me.BtnDelLastXianYuan.TabIndex = 110
        Me.BtnDelLastXianYuan.Text = "删一个"
        '
        'BtnXianYuanLast
        '
        Me.BtnXianYuanLast.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnXianYuanLast.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnXianYuanLast.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnXianYuanLast.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnXianYuanLast.Location = New System.Drawing.Point(93, 216)
        Me.BtnXianYuanLast.Name = "BtnXianYuanLast"
        Me.BtnXianYuanLast.Size = New System.Drawing.Size(56, 22)
        Me.BtnXianYuanLast.TabIndex = 100
        Me.BtnXianYuanLast.Text = "上一个"
        '
        'Label30
        '
        Me.Label30.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label30.Location = New System.Drawing.Point(21, 112)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(66, 18)
        Me.Label30.Text = "起点方位"
        '
        'TxtQiDianFangWei
        '
        Me.TxtQiDianFangWei.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtQiDianFangWei.Location = New System.Drawing.Point(93, 108)
        Me.TxtQiDianFangWei.Name = "TxtQiDianFangWei"
        Me.TxtQiDianFangWei.Size = New System.Drawing.Size(100, 21)
        Me.TxtQiDianFangWei.TabIndex = 91
        '
        'BtnXianYuanNext
        '
        Me.BtnXianYuanNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnXianYuanNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnXianYuanNext.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnXianYuanNext.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnXianYuanNext.Location = New System.Drawing.Point(155, 216)
        Me.BtnXianYuanNext.Name = "BtnXianYuanNext"
        Me.BtnXianYuanNext.Size = New System.Drawing.Size(56, 22)
        Me.BtnXianYuanNext.TabIndex = 81
        Me.BtnXianYuanNext.Text = "下一个"
        '
        'Label19
        '
        Me.Label19.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label19.Location = New System.Drawing.Point(23, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(22, 18)
        Me.Label19.Text = "第"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtXianyuanX
        '
        Me.TxtXianyuanX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXianyuanX.Location = New System.Drawing.Point(93, 51)
        Me.TxtXianyuanX.Name = "TxtXianyuanX"
        Me.TxtXianyuanX.Size = New System.Drawing.Size(100, 21)
        Me.TxtXianyuanX.TabIndex = 65
        '
        'Label21
        '
        Me.Label21.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label21.Location = New System.Drawing.Point(109, 3)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(84, 18)
        Me.Label21.Text = "个线元要素"
        '
        'TxtXianyuanY
        '
        Me.TxtXianyuanY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXianyuanY.Location = New System.Drawing.Point(93, 80)
        Me.TxtXianyuanY.Name = "TxtXianyuanY"
        Me.TxtXianyuanY.Size = New System.Drawing.Size(100, 21)
        Me.TxtXianyuanY.TabIndex = 66
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label22.Location = New System.Drawing.Point(23, 55)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 18)
        Me.Label22.Text = "起点X="
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label23.Location = New System.Drawing.Point(23, 84)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 18)
        Me.Label23.Text = "起点Y="
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label24.Location = New System.Drawing.Point(21, 136)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(66, 18)
        Me.Label24.Text = "起点半径"
        '
        'TxtXianyuanQiR
        '
        Me.TxtXianyuanQiR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXianyuanQiR.Location = New System.Drawing.Point(93, 132)
        Me.TxtXianyuanQiR.Name = "TxtXianyuanQiR"
        Me.TxtXianyuanQiR.Size = New System.Drawing.Size(100, 21)
        Me.TxtXianyuanQiR.TabIndex = 67
        '
        'CmbXianYuanXuHao
        '
        Me.CmbXianYuanXuHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbXianYuanXuHao.DisplayMember = "1"
        Me.CmbXianYuanXuHao.ForeColor = System.Drawing.Color.Fuchsia
        Me.CmbXianYuanXuHao.Location = New System.Drawing.Point(51, 0)
        Me.CmbXianYuanXuHao.Name = "CmbXianYuanXuHao"
        Me.CmbXianYuanXuHao.Size = New System.Drawing.Size(52, 22)
        Me.CmbXianYuanXuHao.TabIndex = 71
        Me.CmbXianYuanXuHao.TabStop = False
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label25.Location = New System.Drawing.Point(21, 164)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 18)
        Me.Label25.Text = "终点半径"
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label26.Location = New System.Drawing.Point(21, 27)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(66, 18)
        Me.Label26.Text = "起点桩号"
        '
        'TxtXianYuanZhongR
        '
        Me.TxtXianYuanZhongR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXianYuanZhongR.Location = New System.Drawing.Point(93, 160)
        Me.TxtXianYuanZhongR.Name = "TxtXianYuanZhongR"
        Me.TxtXianYuanZhongR.Size = New System.Drawing.Size(100, 21)
        Me.TxtXianYuanZhongR.TabIndex = 68
        '
        'TxtXianYuanQiDianZhuangHao
        '
        Me.TxtXianYuanQiDianZhuangHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXianYuanQiDianZhuangHao.Location = New System.Drawing.Point(93, 23)
        Me.TxtXianYuanQiDianZhuangHao.Name = "TxtXianYuanQiDianZhuangHao"
        Me.TxtXianYuanQiDianZhuangHao.Size = New System.Drawing.Size(100, 21)
        Me.TxtXianYuanQiDianZhuangHao.TabIndex = 70
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label27.Location = New System.Drawing.Point(23, 193)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 18)
        Me.Label27.Text = "线元长"
        '
        'TxtXianyuanLs
        '
        Me.TxtXianyuanLs.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXianyuanLs.Location = New System.Drawing.Point(93, 189)
        Me.TxtXianyuanLs.Name = "TxtXianyuanLs"
        Me.TxtXianyuanLs.Size = New System.Drawing.Size(100, 21)
        Me.TxtXianyuanLs.TabIndex = 69
        '
        'PageSuJiaoDian
        '
        Me.PageSuJiaoDian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PageSuJiaoDian.Controls.Add(Me.PlnSuJiaoDian)
        Me.PageSuJiaoDian.Location = New System.Drawing.Point(0, 0)
        Me.PageSuJiaoDian.Name = "PageSuJiaoDian"
        Me.PageSuJiaoDian.Size = New System.Drawing.Size(240, 245)
        Me.PageSuJiaoDian.Text = "竖交点"
        '
        'PlnSuJiaoDian
        '
        Me.PlnSuJiaoDian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PlnSuJiaoDian.Controls.Add(Me.BtnDelLastSuJiaoDian)
        Me.PlnSuJiaoDian.Controls.Add(Me.CkbDuanLian)
        Me.PlnSuJiaoDian.Controls.Add(Me.PnlDuanLian)
        Me.PlnSuJiaoDian.Controls.Add(Me.cmbSujiaoDianXuHao)
        Me.PlnSuJiaoDian.Controls.Add(Me.BtnSuQuXianLast)
        Me.PlnSuJiaoDian.Controls.Add(Me.Label13)
        Me.PlnSuJiaoDian.Controls.Add(Me.BtnSuQuXianNext)
        Me.PlnSuJiaoDian.Controls.Add(Me.Label12)
        Me.PlnSuJiaoDian.Controls.Add(Me.Label16)
        Me.PlnSuJiaoDian.Controls.Add(Me.TxtSuQiDianLiCheng)
        Me.PlnSuJiaoDian.Controls.Add(Me.TxtSuQuXiaR)
        Me.PlnSuJiaoDian.Controls.Add(Me.Label14)
        Me.PlnSuJiaoDian.Controls.Add(Me.Label15)
        Me.PlnSuJiaoDian.Controls.Add(Me.TxtSuQiDianGaoCheng)
        Me.PlnSuJiaoDian.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlnSuJiaoDian.Location = New System.Drawing.Point(0, 0)
        Me.PlnSuJiaoDian.Name = "PlnSuJiaoDian"
        Me.PlnSuJiaoDian.Size = New System.Drawing.Size(240, 245)
        '
        'BtnDelLastSuJiaoDian
        '
        Me.BtnDelLastSuJiaoDian.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnDelLastSuJiaoDian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnDelLastSuJiaoDian.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDelLastSuJiaoDian.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnDelLastSuJiaoDian.Location = New System.Drawing.Point(74, 123)
        Me.BtnDelLastSuJiaoDian.Name = "BtnDelLastSuJiaoDian"
        Me.BtnDelLastSuJiaoDian.Size = New System.Drawing.Size(49, 21)
        Me.BtnDelLastSuJiaoDian.TabIndex = 97
        Me.BtnDelLastSuJiaoDian.Text = "删一个"
        '
        'CkbDuanLian
        '
        Me.CkbDuanLian.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.CkbDuanLian.Location = New System.Drawing.Point(0, 128)
        Me.CkbDuanLian.Name = "CkbDuanLian"
        Me.CkbDuanLian.Size = New System.Drawing.Size(73, 16)
        Me.CkbDuanLian.TabIndex = 90
        Me.CkbDuanLian.Text = "有断链"
        '
        'PnlDuanLian
        '
        Me.PnlDuanLian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlDuanLian.Controls.Add(Me.BtnDelLastDuanLian)
        Me.PnlDuanLian.Controls.Add(Me.Label62)
        Me.PnlDuanLian.Controls.Add(Me.Label29)
        Me.PnlDuanLian.Controls.Add(Me.TxtDuanLianLaoZhuangHao)
        Me.PnlDuanLian.Controls.Add(Me.TxtDuanLianQuZhuangHao)
        Me.PnlDuanLian.Controls.Add(Me.BtnDuanLianLast)
        Me.PnlDuanLian.Controls.Add(Me.BtnDuanLianNext)
        Me.PnlDuanLian.Controls.Add(Me.Label10)
        Me.PnlDuanLian.Controls.Add(Me.Label8)
        Me.PnlDuanLian.Controls.Add(Me.CmbDuanLian)
        Me.PnlDuanLian.Location = New System.Drawing.Point(7, 150)
        Me.PnlDuanLian.Name = "PnlDuanLian"
        Me.PnlDuanLian.Size = New System.Drawing.Size(226, 91)
        '
        'BtnDelLastDuanLian
        '
        Me.BtnDelLastDuanLian.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnDelLastDuanLian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnDelLastDuanLian.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDelLastDuanLian.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnDelLastDuanLian.Location = New System.Drawing.Point(148, 9)
        Me.BtnDelLastDuanLian.Name = "BtnDelLastDuanLian"
        Me.BtnDelLastDuanLian.Size = New System.Drawing.Size(50, 22)
        Me.BtnDelLastDuanLian.TabIndex = 73
        Me.BtnDelLastDuanLian.Text = "删一个"
        '
        'Label62
        '
        Me.Label62.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label62.Location = New System.Drawing.Point(3, 65)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(45, 18)
        Me.Label62.Text = "去桩号"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label29
        '
        Me.Label29.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label29.Location = New System.Drawing.Point(3, 38)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(45, 17)
        Me.Label29.Text = "来桩号"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtDuanLianLaoZhuangHao
        '
        Me.TxtDuanLianLaoZhuangHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtDuanLianLaoZhuangHao.Location = New System.Drawing.Point(54, 33)
        Me.TxtDuanLianLaoZhuangHao.Name = "TxtDuanLianLaoZhuangHao"
        Me.TxtDuanLianLaoZhuangHao.Size = New System.Drawing.Size(67, 21)
        Me.TxtDuanLianLaoZhuangHao.TabIndex = 69
        Me.TxtDuanLianLaoZhuangHao.TabStop = False
        '
        'TxtDuanLianQuZhuangHao
        '
        Me.TxtDuanLianQuZhuangHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtDuanLianQuZhuangHao.Location = New System.Drawing.Point(54, 61)
        Me.TxtDuanLianQuZhuangHao.Name = "TxtDuanLianQuZhuangHao"
        Me.TxtDuanLianQuZhuangHao.Size = New System.Drawing.Size(67, 21)
        Me.TxtDuanLianQuZhuangHao.TabIndex = 70
        Me.TxtDuanLianQuZhuangHao.TabStop = False
        '
        'BtnDuanLianLast
        '
        Me.BtnDuanLianLast.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnDuanLianLast.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnDuanLianLast.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDuanLianLast.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnDuanLianLast.Location = New System.Drawing.Point(148, 33)
        Me.BtnDuanLianLast.Name = "BtnDuanLianLast"
        Me.BtnDuanLianLast.Size = New System.Drawing.Size(50, 22)
        Me.BtnDuanLianLast.TabIndex = 68
        Me.BtnDuanLianLast.Text = "上一个"
        '
        'BtnDuanLianNext
        '
        Me.BtnDuanLianNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnDuanLianNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnDuanLianNext.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDuanLianNext.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnDuanLianNext.Location = New System.Drawing.Point(148, 61)
        Me.BtnDuanLianNext.Name = "BtnDuanLianNext"
        Me.BtnDuanLianNext.Size = New System.Drawing.Size(50, 22)
        Me.BtnDuanLianNext.TabIndex = 67
        Me.BtnDuanLianNext.Text = "下一个"
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label10.Location = New System.Drawing.Point(52, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 15)
        Me.Label10.Text = "断链要素"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label8.Location = New System.Drawing.Point(1, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 18)
        Me.Label8.Text = "第"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmbDuanLian
        '
        Me.CmbDuanLian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbDuanLian.ForeColor = System.Drawing.Color.Fuchsia
        Me.CmbDuanLian.Location = New System.Drawing.Point(20, 5)
        Me.CmbDuanLian.Name = "CmbDuanLian"
        Me.CmbDuanLian.Size = New System.Drawing.Size(29, 22)
        Me.CmbDuanLian.TabIndex = 0
        '
        'cmbSujiaoDianXuHao
        '
        Me.cmbSujiaoDianXuHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbSujiaoDianXuHao.DisplayMember = "1"
        Me.cmbSujiaoDianXuHao.ForeColor = System.Drawing.Color.Fuchsia
        Me.cmbSujiaoDianXuHao.Location = New System.Drawing.Point(40, 1)
        Me.cmbSujiaoDianXuHao.Name = "cmbSujiaoDianXuHao"
        Me.cmbSujiaoDianXuHao.Size = New System.Drawing.Size(52, 22)
        Me.cmbSujiaoDianXuHao.TabIndex = 25
        Me.cmbSujiaoDianXuHao.TabStop = False
        '
        'BtnSuQuXianLast
        '
        Me.BtnSuQuXianLast.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnSuQuXianLast.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnSuQuXianLast.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSuQuXianLast.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnSuQuXianLast.Location = New System.Drawing.Point(129, 123)
        Me.BtnSuQuXianLast.Name = "BtnSuQuXianLast"
        Me.BtnSuQuXianLast.Size = New System.Drawing.Size(49, 21)
        Me.BtnSuQuXianLast.TabIndex = 41
        Me.BtnSuQuXianLast.Text = "上一个"
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label13.Location = New System.Drawing.Point(98, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(102, 18)
        Me.Label13.Text = "个竖交点要素"
        '
        'BtnSuQuXianNext
        '
        Me.BtnSuQuXianNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnSuQuXianNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnSuQuXianNext.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSuQuXianNext.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnSuQuXianNext.Location = New System.Drawing.Point(184, 123)
        Me.BtnSuQuXianNext.Name = "BtnSuQuXianNext"
        Me.BtnSuQuXianNext.Size = New System.Drawing.Size(49, 21)
        Me.BtnSuQuXianNext.TabIndex = 35
        Me.BtnSuQuXianNext.Text = "下一个"
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label12.Location = New System.Drawing.Point(12, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 18)
        Me.Label12.Text = "第"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label16.Location = New System.Drawing.Point(12, 98)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 18)
        Me.Label16.Text = "竖曲线半径"
        '
        'TxtSuQiDianLiCheng
        '
        Me.TxtSuQiDianLiCheng.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSuQiDianLiCheng.Location = New System.Drawing.Point(122, 38)
        Me.TxtSuQiDianLiCheng.Name = "TxtSuQiDianLiCheng"
        Me.TxtSuQiDianLiCheng.Size = New System.Drawing.Size(100, 21)
        Me.TxtSuQiDianLiCheng.TabIndex = 27
        '
        'TxtSuQuXiaR
        '
        Me.TxtSuQuXiaR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSuQuXiaR.Location = New System.Drawing.Point(122, 94)
        Me.TxtSuQuXiaR.Name = "TxtSuQuXiaR"
        Me.TxtSuQuXiaR.Size = New System.Drawing.Size(100, 21)
        Me.TxtSuQuXiaR.TabIndex = 33
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label14.Location = New System.Drawing.Point(20, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 18)
        Me.Label14.Text = "起点桩号"
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label15.Location = New System.Drawing.Point(20, 70)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 18)
        Me.Label15.Text = "起点高程"
        '
        'TxtSuQiDianGaoCheng
        '
        Me.TxtSuQiDianGaoCheng.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSuQiDianGaoCheng.Location = New System.Drawing.Point(122, 66)
        Me.TxtSuQiDianGaoCheng.Name = "TxtSuQiDianGaoCheng"
        Me.TxtSuQiDianGaoCheng.Size = New System.Drawing.Size(100, 21)
        Me.TxtSuQiDianGaoCheng.TabIndex = 30
        '
        'PageChaoGao
        '
        Me.PageChaoGao.AutoScroll = True
        Me.PageChaoGao.Controls.Add(Me.PnlChaoGaoYuanSu)
        Me.PageChaoGao.Location = New System.Drawing.Point(0, 0)
        Me.PageChaoGao.Name = "PageChaoGao"
        Me.PageChaoGao.Size = New System.Drawing.Size(240, 245)
        Me.PageChaoGao.Text = "超高"
        '
        'PnlChaoGaoYuanSu
        '
        Me.PnlChaoGaoYuanSu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlChaoGaoYuanSu.Controls.Add(Me.Panel3)
        Me.PnlChaoGaoYuanSu.Controls.Add(Me.Panel1)
        Me.PnlChaoGaoYuanSu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlChaoGaoYuanSu.Location = New System.Drawing.Point(0, 0)
        Me.PnlChaoGaoYuanSu.Name = "PnlChaoGaoYuanSu"
        Me.PnlChaoGaoYuanSu.Size = New System.Drawing.Size(240, 245)
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.BtnDelLastYouChaoGao)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Controls.Add(Me.BtmChaoGaoYouLast)
        Me.Panel3.Controls.Add(Me.BtmChaoGaoYouNext)
        Me.Panel3.Controls.Add(Me.TxtChaoGaoYouPoDu)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.TxtChaoGaoYouLuKuan)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.TxtChaoGaoYouLiCheng)
        Me.Panel3.Controls.Add(Me.Label40)
        Me.Panel3.Controls.Add(Me.CmbChaoGaoYou)
        Me.Panel3.Controls.Add(Me.Label41)
        Me.Panel3.Controls.Add(Me.Label42)
        Me.Panel3.Location = New System.Drawing.Point(120, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(120, 219)
        '
        'BtnDelLastYouChaoGao
        '
        Me.BtnDelLastYouChaoGao.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnDelLastYouChaoGao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnDelLastYouChaoGao.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDelLastYouChaoGao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnDelLastYouChaoGao.Location = New System.Drawing.Point(9, 178)
        Me.BtnDelLastYouChaoGao.Name = "BtnDelLastYouChaoGao"
        Me.BtnDelLastYouChaoGao.Size = New System.Drawing.Size(49, 21)
        Me.BtnDelLastYouChaoGao.TabIndex = 50
        Me.BtnDelLastYouChaoGao.Text = "删一个"
        '
        'Label20
        '
        Me.Label20.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label20.Location = New System.Drawing.Point(94, 130)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 19)
        Me.Label20.Text = "%"
        '
        'Label37
        '
        Me.Label37.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label37.Location = New System.Drawing.Point(35, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(57, 19)
        Me.Label37.Text = "右路幅"
        '
        'BtmChaoGaoYouLast
        '
        Me.BtmChaoGaoYouLast.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtmChaoGaoYouLast.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmChaoGaoYouLast.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtmChaoGaoYouLast.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmChaoGaoYouLast.Location = New System.Drawing.Point(9, 154)
        Me.BtmChaoGaoYouLast.Name = "BtmChaoGaoYouLast"
        Me.BtmChaoGaoYouLast.Size = New System.Drawing.Size(49, 21)
        Me.BtmChaoGaoYouLast.TabIndex = 43
        Me.BtmChaoGaoYouLast.Text = "上一个"
        '
        'BtmChaoGaoYouNext
        '
        Me.BtmChaoGaoYouNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtmChaoGaoYouNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmChaoGaoYouNext.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtmChaoGaoYouNext.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmChaoGaoYouNext.Location = New System.Drawing.Point(65, 154)
        Me.BtmChaoGaoYouNext.Name = "BtmChaoGaoYouNext"
        Me.BtmChaoGaoYouNext.Size = New System.Drawing.Size(51, 45)
        Me.BtmChaoGaoYouNext.TabIndex = 42
        Me.BtmChaoGaoYouNext.Text = "下一个"
        '
        'TxtChaoGaoYouPoDu
        '
        Me.TxtChaoGaoYouPoDu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtChaoGaoYouPoDu.Location = New System.Drawing.Point(47, 127)
        Me.TxtChaoGaoYouPoDu.Name = "TxtChaoGaoYouPoDu"
        Me.TxtChaoGaoYouPoDu.Size = New System.Drawing.Size(45, 21)
        Me.TxtChaoGaoYouPoDu.TabIndex = 38
        '
        'Label38
        '
        Me.Label38.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label38.Location = New System.Drawing.Point(8, 131)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(37, 18)
        Me.Label38.Text = "坡度"
        '
        'TxtChaoGaoYouLuKuan
        '
        Me.TxtChaoGaoYouLuKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtChaoGaoYouLuKuan.Location = New System.Drawing.Point(47, 99)
        Me.TxtChaoGaoYouLuKuan.Name = "TxtChaoGaoYouLuKuan"
        Me.TxtChaoGaoYouLuKuan.Size = New System.Drawing.Size(69, 21)
        Me.TxtChaoGaoYouLuKuan.TabIndex = 35
        '
        'Label39
        '
        Me.Label39.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label39.Location = New System.Drawing.Point(8, 103)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(37, 18)
        Me.Label39.Text = "右宽"
        '
        'TxtChaoGaoYouLiCheng
        '
        Me.TxtChaoGaoYouLiCheng.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtChaoGaoYouLiCheng.Location = New System.Drawing.Point(47, 71)
        Me.TxtChaoGaoYouLiCheng.Name = "TxtChaoGaoYouLiCheng"
        Me.TxtChaoGaoYouLiCheng.Size = New System.Drawing.Size(69, 21)
        Me.TxtChaoGaoYouLiCheng.TabIndex = 32
        '
        'Label40
        '
        Me.Label40.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label40.Location = New System.Drawing.Point(8, 75)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(37, 18)
        Me.Label40.Text = "桩号"
        '
        'CmbChaoGaoYou
        '
        Me.CmbChaoGaoYou.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbChaoGaoYou.DisplayMember = "1"
        Me.CmbChaoGaoYou.ForeColor = System.Drawing.Color.Fuchsia
        Me.CmbChaoGaoYou.Location = New System.Drawing.Point(21, 38)
        Me.CmbChaoGaoYou.Name = "CmbChaoGaoYou"
        Me.CmbChaoGaoYou.Size = New System.Drawing.Size(43, 22)
        Me.CmbChaoGaoYou.TabIndex = 28
        Me.CmbChaoGaoYou.TabStop = False
        '
        'Label41
        '
        Me.Label41.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label41.Location = New System.Drawing.Point(70, 41)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(50, 18)
        Me.Label41.Text = "个要素"
        '
        'Label42
        '
        Me.Label42.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label42.Location = New System.Drawing.Point(2, 41)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(18, 18)
        Me.Label42.Text = "第"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.BtnDelLastZuoChaoGao)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.BtmChaoGaoZuoLast)
        Me.Panel1.Controls.Add(Me.BtmChaoGaoZuoNext)
        Me.Panel1.Controls.Add(Me.TxtChaoGaoZuoPoDu)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.TxtChaoGaoZuoLuKuan)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.TxtChaoGaoZuoLiCheng)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.CmbChaoGaoZuo)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(120, 219)
        '
        'BtnDelLastZuoChaoGao
        '
        Me.BtnDelLastZuoChaoGao.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnDelLastZuoChaoGao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnDelLastZuoChaoGao.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDelLastZuoChaoGao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnDelLastZuoChaoGao.Location = New System.Drawing.Point(9, 178)
        Me.BtnDelLastZuoChaoGao.Name = "BtnDelLastZuoChaoGao"
        Me.BtnDelLastZuoChaoGao.Size = New System.Drawing.Size(49, 21)
        Me.BtnDelLastZuoChaoGao.TabIndex = 49
        Me.BtnDelLastZuoChaoGao.Text = "删一个"
        '
        'Label57
        '
        Me.Label57.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label57.Location = New System.Drawing.Point(97, 130)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(19, 19)
        Me.Label57.Text = "%"
        '
        'Label36
        '
        Me.Label36.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label36.Location = New System.Drawing.Point(37, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(57, 21)
        Me.Label36.Text = "左路幅"
        '
        'BtmChaoGaoZuoLast
        '
        Me.BtmChaoGaoZuoLast.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtmChaoGaoZuoLast.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmChaoGaoZuoLast.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtmChaoGaoZuoLast.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmChaoGaoZuoLast.Location = New System.Drawing.Point(9, 154)
        Me.BtmChaoGaoZuoLast.Name = "BtmChaoGaoZuoLast"
        Me.BtmChaoGaoZuoLast.Size = New System.Drawing.Size(49, 21)
        Me.BtmChaoGaoZuoLast.TabIndex = 43
        Me.BtmChaoGaoZuoLast.Text = "上一个"
        '
        'BtmChaoGaoZuoNext
        '
        Me.BtmChaoGaoZuoNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtmChaoGaoZuoNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmChaoGaoZuoNext.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtmChaoGaoZuoNext.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmChaoGaoZuoNext.Location = New System.Drawing.Point(65, 154)
        Me.BtmChaoGaoZuoNext.Name = "BtmChaoGaoZuoNext"
        Me.BtmChaoGaoZuoNext.Size = New System.Drawing.Size(51, 45)
        Me.BtmChaoGaoZuoNext.TabIndex = 42
        Me.BtmChaoGaoZuoNext.Text = "下一个"
        '
        'TxtChaoGaoZuoPoDu
        '
        Me.TxtChaoGaoZuoPoDu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtChaoGaoZuoPoDu.Location = New System.Drawing.Point(47, 127)
        Me.TxtChaoGaoZuoPoDu.Name = "TxtChaoGaoZuoPoDu"
        Me.TxtChaoGaoZuoPoDu.Size = New System.Drawing.Size(47, 21)
        Me.TxtChaoGaoZuoPoDu.TabIndex = 38
        '
        'Label35
        '
        Me.Label35.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label35.Location = New System.Drawing.Point(9, 131)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(37, 18)
        Me.Label35.Text = "坡度"
        '
        'TxtChaoGaoZuoLuKuan
        '
        Me.TxtChaoGaoZuoLuKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtChaoGaoZuoLuKuan.Location = New System.Drawing.Point(47, 99)
        Me.TxtChaoGaoZuoLuKuan.Name = "TxtChaoGaoZuoLuKuan"
        Me.TxtChaoGaoZuoLuKuan.Size = New System.Drawing.Size(69, 21)
        Me.TxtChaoGaoZuoLuKuan.TabIndex = 35
        '
        'Label34
        '
        Me.Label34.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label34.Location = New System.Drawing.Point(9, 103)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(37, 18)
        Me.Label34.Text = "左宽"
        '
        'TxtChaoGaoZuoLiCheng
        '
        Me.TxtChaoGaoZuoLiCheng.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtChaoGaoZuoLiCheng.Location = New System.Drawing.Point(47, 71)
        Me.TxtChaoGaoZuoLiCheng.Name = "TxtChaoGaoZuoLiCheng"
        Me.TxtChaoGaoZuoLiCheng.Size = New System.Drawing.Size(69, 21)
        Me.TxtChaoGaoZuoLiCheng.TabIndex = 32
        '
        'Label33
        '
        Me.Label33.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label33.Location = New System.Drawing.Point(9, 75)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(37, 18)
        Me.Label33.Text = "桩号"
        '
        'CmbChaoGaoZuo
        '
        Me.CmbChaoGaoZuo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbChaoGaoZuo.DisplayMember = "1"
        Me.CmbChaoGaoZuo.ForeColor = System.Drawing.Color.Fuchsia
        Me.CmbChaoGaoZuo.Location = New System.Drawing.Point(21, 38)
        Me.CmbChaoGaoZuo.Name = "CmbChaoGaoZuo"
        Me.CmbChaoGaoZuo.Size = New System.Drawing.Size(43, 22)
        Me.CmbChaoGaoZuo.TabIndex = 28
        Me.CmbChaoGaoZuo.TabStop = False
        '
        'Label31
        '
        Me.Label31.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label31.Location = New System.Drawing.Point(70, 41)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(50, 18)
        Me.Label31.Text = "个要素"
        '
        'Label32
        '
        Me.Label32.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label32.Location = New System.Drawing.Point(0, 41)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(18, 18)
        Me.Label32.Text = "第"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PageBianPo
        '
        Me.PageBianPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PageBianPo.Controls.Add(Me.Panel8)
        Me.PageBianPo.Controls.Add(Me.Panel7)
        Me.PageBianPo.Location = New System.Drawing.Point(0, 0)
        Me.PageBianPo.Name = "PageBianPo"
        Me.PageBianPo.Size = New System.Drawing.Size(240, 245)
        Me.PageBianPo.Text = "边坡"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel8.Controls.Add(Me.BtnYouLastPoint)
        Me.Panel8.Controls.Add(Me.Label47)
        Me.Panel8.Controls.Add(Me.CmbYouDuanMiaoGeShi)
        Me.Panel8.Controls.Add(Me.CmbYouBianPo)
        Me.Panel8.Controls.Add(Me.Label60)
        Me.Panel8.Controls.Add(Me.Label61)
        Me.Panel8.Controls.Add(Me.CbmYouBianPoDuanMian)
        Me.Panel8.Controls.Add(Me.Label50)
        Me.Panel8.Controls.Add(Me.Label51)
        Me.Panel8.Controls.Add(Me.Label52)
        Me.Panel8.Controls.Add(Me.Label54)
        Me.Panel8.Controls.Add(Me.BtmYouPoDuanMianNext)
        Me.Panel8.Controls.Add(Me.BtmYouPoDuanMianLast)
        Me.Panel8.Controls.Add(Me.TxtYouPoDuanMianPingJu)
        Me.Panel8.Controls.Add(Me.TxtYouPoDuanMianGaoCha)
        Me.Panel8.Controls.Add(Me.BtmYouBianPoNext)
        Me.Panel8.Controls.Add(Me.BtmYouBianPoLast)
        Me.Panel8.Controls.Add(Me.Label44)
        Me.Panel8.Controls.Add(Me.TxtYouBianPoLicheng)
        Me.Panel8.Controls.Add(Me.Label56)
        Me.Panel8.Location = New System.Drawing.Point(121, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(119, 244)
        '
        'BtnYouLastPoint
        '
        Me.BtnYouLastPoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnYouLastPoint.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnYouLastPoint.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnYouLastPoint.Location = New System.Drawing.Point(2, 223)
        Me.BtnYouLastPoint.Name = "BtnYouLastPoint"
        Me.BtnYouLastPoint.Size = New System.Drawing.Size(35, 20)
        Me.BtnYouLastPoint.TabIndex = 115
        Me.BtnYouLastPoint.Text = "删点"
        '
        'Label47
        '
        Me.Label47.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label47.Location = New System.Drawing.Point(4, 96)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(96, 18)
        Me.Label47.Text = "断面输入格式"
        '
        'CmbYouDuanMiaoGeShi
        '
        Me.CmbYouDuanMiaoGeShi.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbYouDuanMiaoGeShi.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.CmbYouDuanMiaoGeShi.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.CmbYouDuanMiaoGeShi.Items.Add("平距绝对、高差绝对")
        Me.CmbYouDuanMiaoGeShi.Items.Add("平距绝对、高差相对")
        Me.CmbYouDuanMiaoGeShi.Items.Add("平距相对、高差绝对")
        Me.CmbYouDuanMiaoGeShi.Items.Add("平距相对、高差相对")
        Me.CmbYouDuanMiaoGeShi.Location = New System.Drawing.Point(3, 117)
        Me.CmbYouDuanMiaoGeShi.Name = "CmbYouDuanMiaoGeShi"
        Me.CmbYouDuanMiaoGeShi.Size = New System.Drawing.Size(116, 20)
        Me.CmbYouDuanMiaoGeShi.TabIndex = 106
        '
        'CmbYouBianPo
        '
        Me.CmbYouBianPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbYouBianPo.DisplayMember = "1"
        Me.CmbYouBianPo.ForeColor = System.Drawing.Color.Fuchsia
        Me.CmbYouBianPo.Location = New System.Drawing.Point(24, 18)
        Me.CmbYouBianPo.Name = "CmbYouBianPo"
        Me.CmbYouBianPo.Size = New System.Drawing.Size(32, 22)
        Me.CmbYouBianPo.TabIndex = 102
        Me.CmbYouBianPo.TabStop = False
        '
        'Label60
        '
        Me.Label60.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label60.Location = New System.Drawing.Point(62, 24)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(57, 18)
        Me.Label60.Text = "个断面"
        '
        'Label61
        '
        Me.Label61.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label61.Location = New System.Drawing.Point(0, 24)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(22, 18)
        Me.Label61.Text = "第"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CbmYouBianPoDuanMian
        '
        Me.CbmYouBianPoDuanMian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CbmYouBianPoDuanMian.DisplayMember = "1"
        Me.CbmYouBianPoDuanMian.ForeColor = System.Drawing.Color.Fuchsia
        Me.CbmYouBianPoDuanMian.Location = New System.Drawing.Point(69, 140)
        Me.CbmYouBianPoDuanMian.Name = "CbmYouBianPoDuanMian"
        Me.CbmYouBianPoDuanMian.Size = New System.Drawing.Size(32, 22)
        Me.CbmYouBianPoDuanMian.TabIndex = 92
        Me.CbmYouBianPoDuanMian.TabStop = False
        '
        'Label50
        '
        Me.Label50.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label50.Location = New System.Drawing.Point(103, 143)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(21, 18)
        Me.Label50.Text = "点"
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label51.Location = New System.Drawing.Point(3, 146)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(66, 18)
        Me.Label51.Text = "断面上第"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label52
        '
        Me.Label52.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label52.Location = New System.Drawing.Point(3, 174)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(36, 18)
        Me.Label52.Text = "平距"
        '
        'Label54
        '
        Me.Label54.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label54.Location = New System.Drawing.Point(3, 198)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(36, 18)
        Me.Label54.Text = "高差"
        '
        'BtmYouPoDuanMianNext
        '
        Me.BtmYouPoDuanMianNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmYouPoDuanMianNext.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtmYouPoDuanMianNext.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmYouPoDuanMianNext.Location = New System.Drawing.Point(81, 222)
        Me.BtmYouPoDuanMianNext.Name = "BtmYouPoDuanMianNext"
        Me.BtmYouPoDuanMianNext.Size = New System.Drawing.Size(35, 20)
        Me.BtmYouPoDuanMianNext.TabIndex = 81
        Me.BtmYouPoDuanMianNext.Text = "后点"
        '
        'BtmYouPoDuanMianLast
        '
        Me.BtmYouPoDuanMianLast.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmYouPoDuanMianLast.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtmYouPoDuanMianLast.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmYouPoDuanMianLast.Location = New System.Drawing.Point(43, 223)
        Me.BtmYouPoDuanMianLast.Name = "BtmYouPoDuanMianLast"
        Me.BtmYouPoDuanMianLast.Size = New System.Drawing.Size(35, 20)
        Me.BtmYouPoDuanMianLast.TabIndex = 80
        Me.BtmYouPoDuanMianLast.Text = "前点"
        '
        'TxtYouPoDuanMianPingJu
        '
        Me.TxtYouPoDuanMianPingJu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtYouPoDuanMianPingJu.Location = New System.Drawing.Point(39, 170)
        Me.TxtYouPoDuanMianPingJu.Name = "TxtYouPoDuanMianPingJu"
        Me.TxtYouPoDuanMianPingJu.Size = New System.Drawing.Size(80, 21)
        Me.TxtYouPoDuanMianPingJu.TabIndex = 79
        '
        'TxtYouPoDuanMianGaoCha
        '
        Me.TxtYouPoDuanMianGaoCha.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtYouPoDuanMianGaoCha.Location = New System.Drawing.Point(39, 194)
        Me.TxtYouPoDuanMianGaoCha.Name = "TxtYouPoDuanMianGaoCha"
        Me.TxtYouPoDuanMianGaoCha.Size = New System.Drawing.Size(80, 21)
        Me.TxtYouPoDuanMianGaoCha.TabIndex = 78
        '
        'BtmYouBianPoNext
        '
        Me.BtmYouBianPoNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmYouBianPoNext.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtmYouBianPoNext.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmYouBianPoNext.Location = New System.Drawing.Point(66, 73)
        Me.BtmYouBianPoNext.Name = "BtmYouBianPoNext"
        Me.BtmYouBianPoNext.Size = New System.Drawing.Size(47, 17)
        Me.BtmYouBianPoNext.TabIndex = 64
        Me.BtmYouBianPoNext.Text = "下一个"
        '
        'BtmYouBianPoLast
        '
        Me.BtmYouBianPoLast.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmYouBianPoLast.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtmYouBianPoLast.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmYouBianPoLast.Location = New System.Drawing.Point(9, 73)
        Me.BtmYouBianPoLast.Name = "BtmYouBianPoLast"
        Me.BtmYouBianPoLast.Size = New System.Drawing.Size(47, 17)
        Me.BtmYouBianPoLast.TabIndex = 63
        Me.BtmYouBianPoLast.Text = "上一个"
        '
        'Label44
        '
        Me.Label44.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label44.Location = New System.Drawing.Point(9, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(112, 17)
        Me.Label44.Text = "右边坡设计断面"
        '
        'TxtYouBianPoLicheng
        '
        Me.TxtYouBianPoLicheng.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtYouBianPoLicheng.Location = New System.Drawing.Point(36, 45)
        Me.TxtYouBianPoLicheng.Name = "TxtYouBianPoLicheng"
        Me.TxtYouBianPoLicheng.Size = New System.Drawing.Size(80, 21)
        Me.TxtYouBianPoLicheng.TabIndex = 34
        '
        'Label56
        '
        Me.Label56.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label56.Location = New System.Drawing.Point(-1, 49)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(37, 18)
        Me.Label56.Text = "桩号"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel7.Controls.Add(Me.BtnZuoLastPoint)
        Me.Panel7.Controls.Add(Me.Label53)
        Me.Panel7.Controls.Add(Me.CmbZuoDuanMiaoGeShi)
        Me.Panel7.Controls.Add(Me.CmbZuoBianPo)
        Me.Panel7.Controls.Add(Me.Label58)
        Me.Panel7.Controls.Add(Me.Label59)
        Me.Panel7.Controls.Add(Me.BtmZuoPoDuanMianNext)
        Me.Panel7.Controls.Add(Me.BtmZuoPoDuanMianLast)
        Me.Panel7.Controls.Add(Me.BtmZuoBianPoNext)
        Me.Panel7.Controls.Add(Me.BtmZuoBianPoLast)
        Me.Panel7.Controls.Add(Me.Label55)
        Me.Panel7.Controls.Add(Me.TxtZuoPoDuanMianPingJu)
        Me.Panel7.Controls.Add(Me.Label49)
        Me.Panel7.Controls.Add(Me.TxtZuoPoDuanMianGaoCha)
        Me.Panel7.Controls.Add(Me.Label48)
        Me.Panel7.Controls.Add(Me.CbmZuoBianPoDuanMian)
        Me.Panel7.Controls.Add(Me.Label45)
        Me.Panel7.Controls.Add(Me.Label46)
        Me.Panel7.Controls.Add(Me.TxtZuoBianPoLicheng)
        Me.Panel7.Controls.Add(Me.Label43)
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(119, 244)
        '
        'BtnZuoLastPoint
        '
        Me.BtnZuoLastPoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnZuoLastPoint.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnZuoLastPoint.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnZuoLastPoint.Location = New System.Drawing.Point(3, 222)
        Me.BtnZuoLastPoint.Name = "BtnZuoLastPoint"
        Me.BtnZuoLastPoint.Size = New System.Drawing.Size(35, 20)
        Me.BtnZuoLastPoint.TabIndex = 96
        Me.BtnZuoLastPoint.Text = "删点"
        '
        'Label53
        '
        Me.Label53.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label53.Location = New System.Drawing.Point(3, 96)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(96, 18)
        Me.Label53.Text = "断面输入格式"
        '
        'CmbZuoDuanMiaoGeShi
        '
        Me.CmbZuoDuanMiaoGeShi.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbZuoDuanMiaoGeShi.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.CmbZuoDuanMiaoGeShi.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.CmbZuoDuanMiaoGeShi.Items.Add("平距绝对、高差绝对")
        Me.CmbZuoDuanMiaoGeShi.Items.Add("平距绝对、高差相对")
        Me.CmbZuoDuanMiaoGeShi.Items.Add("平距相对、高差绝对")
        Me.CmbZuoDuanMiaoGeShi.Items.Add("平距相对、高差相对")
        Me.CmbZuoDuanMiaoGeShi.Location = New System.Drawing.Point(0, 117)
        Me.CmbZuoDuanMiaoGeShi.Name = "CmbZuoDuanMiaoGeShi"
        Me.CmbZuoDuanMiaoGeShi.Size = New System.Drawing.Size(116, 20)
        Me.CmbZuoDuanMiaoGeShi.TabIndex = 87
        '
        'CmbZuoBianPo
        '
        Me.CmbZuoBianPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbZuoBianPo.DisplayMember = "1"
        Me.CmbZuoBianPo.ForeColor = System.Drawing.Color.Fuchsia
        Me.CmbZuoBianPo.Location = New System.Drawing.Point(23, 18)
        Me.CmbZuoBianPo.Name = "CmbZuoBianPo"
        Me.CmbZuoBianPo.Size = New System.Drawing.Size(32, 22)
        Me.CmbZuoBianPo.TabIndex = 83
        Me.CmbZuoBianPo.TabStop = False
        '
        'Label58
        '
        Me.Label58.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label58.Location = New System.Drawing.Point(61, 24)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(57, 18)
        Me.Label58.Text = "个断面"
        '
        'Label59
        '
        Me.Label59.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label59.Location = New System.Drawing.Point(0, 24)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(22, 18)
        Me.Label59.Text = "第"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BtmZuoPoDuanMianNext
        '
        Me.BtmZuoPoDuanMianNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmZuoPoDuanMianNext.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtmZuoPoDuanMianNext.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmZuoPoDuanMianNext.Location = New System.Drawing.Point(82, 222)
        Me.BtmZuoPoDuanMianNext.Name = "BtmZuoPoDuanMianNext"
        Me.BtmZuoPoDuanMianNext.Size = New System.Drawing.Size(33, 20)
        Me.BtmZuoPoDuanMianNext.TabIndex = 66
        Me.BtmZuoPoDuanMianNext.Text = "后点"
        '
        'BtmZuoPoDuanMianLast
        '
        Me.BtmZuoPoDuanMianLast.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmZuoPoDuanMianLast.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtmZuoPoDuanMianLast.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmZuoPoDuanMianLast.Location = New System.Drawing.Point(44, 222)
        Me.BtmZuoPoDuanMianLast.Name = "BtmZuoPoDuanMianLast"
        Me.BtmZuoPoDuanMianLast.Size = New System.Drawing.Size(35, 20)
        Me.BtmZuoPoDuanMianLast.TabIndex = 65
        Me.BtmZuoPoDuanMianLast.Text = "前点"
        '
        'BtmZuoBianPoNext
        '
        Me.BtmZuoBianPoNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmZuoBianPoNext.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtmZuoBianPoNext.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmZuoBianPoNext.Location = New System.Drawing.Point(65, 73)
        Me.BtmZuoBianPoNext.Name = "BtmZuoBianPoNext"
        Me.BtmZuoBianPoNext.Size = New System.Drawing.Size(47, 17)
        Me.BtmZuoBianPoNext.TabIndex = 64
        Me.BtmZuoBianPoNext.Text = "下一个"
        '
        'BtmZuoBianPoLast
        '
        Me.BtmZuoBianPoLast.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmZuoBianPoLast.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtmZuoBianPoLast.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmZuoBianPoLast.Location = New System.Drawing.Point(8, 73)
        Me.BtmZuoBianPoLast.Name = "BtmZuoBianPoLast"
        Me.BtmZuoBianPoLast.Size = New System.Drawing.Size(47, 17)
        Me.BtmZuoBianPoLast.TabIndex = 63
        Me.BtmZuoBianPoLast.Text = "上一个"
        '
        'Label55
        '
        Me.Label55.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label55.Location = New System.Drawing.Point(9, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(110, 17)
        Me.Label55.Text = "左边坡设计断面"
        '
        'TxtZuoPoDuanMianPingJu
        '
        Me.TxtZuoPoDuanMianPingJu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZuoPoDuanMianPingJu.Location = New System.Drawing.Point(38, 170)
        Me.TxtZuoPoDuanMianPingJu.Name = "TxtZuoPoDuanMianPingJu"
        Me.TxtZuoPoDuanMianPingJu.Size = New System.Drawing.Size(78, 21)
        Me.TxtZuoPoDuanMianPingJu.TabIndex = 51
        '
        'Label49
        '
        Me.Label49.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label49.Location = New System.Drawing.Point(0, 174)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(42, 18)
        Me.Label49.Text = "平距"
        '
        'TxtZuoPoDuanMianGaoCha
        '
        Me.TxtZuoPoDuanMianGaoCha.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZuoPoDuanMianGaoCha.Location = New System.Drawing.Point(38, 194)
        Me.TxtZuoPoDuanMianGaoCha.Name = "TxtZuoPoDuanMianGaoCha"
        Me.TxtZuoPoDuanMianGaoCha.Size = New System.Drawing.Size(78, 21)
        Me.TxtZuoPoDuanMianGaoCha.TabIndex = 48
        '
        'Label48
        '
        Me.Label48.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label48.Location = New System.Drawing.Point(0, 198)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(42, 18)
        Me.Label48.Text = "高差"
        '
        'CbmZuoBianPoDuanMian
        '
        Me.CbmZuoBianPoDuanMian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CbmZuoBianPoDuanMian.DisplayMember = "1"
        Me.CbmZuoBianPoDuanMian.ForeColor = System.Drawing.Color.Fuchsia
        Me.CbmZuoBianPoDuanMian.Location = New System.Drawing.Point(67, 140)
        Me.CbmZuoBianPoDuanMian.Name = "CbmZuoBianPoDuanMian"
        Me.CbmZuoBianPoDuanMian.Size = New System.Drawing.Size(32, 22)
        Me.CbmZuoBianPoDuanMian.TabIndex = 41
        Me.CbmZuoBianPoDuanMian.TabStop = False
        '
        'Label45
        '
        Me.Label45.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label45.Location = New System.Drawing.Point(99, 143)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(21, 21)
        Me.Label45.Text = "点"
        '
        'Label46
        '
        Me.Label46.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label46.Location = New System.Drawing.Point(0, 146)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(66, 18)
        Me.Label46.Text = "断面上第"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtZuoBianPoLicheng
        '
        Me.TxtZuoBianPoLicheng.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZuoBianPoLicheng.Location = New System.Drawing.Point(38, 45)
        Me.TxtZuoBianPoLicheng.Name = "TxtZuoBianPoLicheng"
        Me.TxtZuoBianPoLicheng.Size = New System.Drawing.Size(78, 21)
        Me.TxtZuoBianPoLicheng.TabIndex = 34
        '
        'Label43
        '
        Me.Label43.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label43.Location = New System.Drawing.Point(0, 49)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(42, 18)
        Me.Label43.Text = "桩号"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FrmGongLuInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.TabCnlXianLuCanSu)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "FrmGongLuInput"
        Me.Text = "garmeria"
        Me.PnlPingJiaoDian.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabCnlXianLuCanSu.ResumeLayout(False)
        Me.pageXianLuCanSu.ResumeLayout(False)
        Me.PalLuCanShu.ResumeLayout(False)
        Me.PnlCaoGao.ResumeLayout(False)
        Me.PnlJiaKuan.ResumeLayout(False)
        Me.PnlBianPo.ResumeLayout(False)
        Me.PalJiShuanFangDa.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.PnlLuMianCanSu.ResumeLayout(False)
        Me.pagePingJiaoDian.ResumeLayout(False)
        Me.PageXianYuan.ResumeLayout(False)
        Me.PnlXianYuan.ResumeLayout(False)
        Me.PageSuJiaoDian.ResumeLayout(False)
        Me.PlnSuJiaoDian.ResumeLayout(False)
        Me.PnlDuanLian.ResumeLayout(False)
        Me.PageChaoGao.ResumeLayout(False)
        Me.PnlChaoGaoYuanSu.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.PageBianPo.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
