Namespace 公路计算程序
Partial Class ZuoBiaoJiSuan
    Inherits System.Windows.Forms.Form

    'NOTE: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZuoBiaoJiSuan))
        Me.TbpDanXianYuan = New System.Windows.Forms.TabPage
        Me.ContextMenuOpenCom = New System.Windows.Forms.ContextMenu
        Me.MenuOpCom = New System.Windows.Forms.MenuItem
        Me.MenuDuanKaiquanZhanYi = New System.Windows.Forms.MenuItem
        Me.MenuCeLiang = New System.Windows.Forms.MenuItem
        Me.BtnToolXianYuanOK = New System.Windows.Forms.Button
        Me.PalXieJiao = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtToolXieJIaoMiao = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtToolXieJiaoFen = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtToolXieJiaoDu = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TxtToolXP = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtToolYP = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtToolLS = New System.Windows.Forms.TextBox
        Me.TxtToolRA = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtTooolRB = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.TxtToolJuADian = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtToolPianJu = New System.Windows.Forms.TextBox
        Me.TxtToolYA = New System.Windows.Forms.TextBox
        Me.TxtToolXA = New System.Windows.Forms.TextBox
        Me.PaneFangWei = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtToolFangWeiMiao = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtToolFangWeiFen = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtToolFangweiDu = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RdnFanSuan = New System.Windows.Forms.RadioButton
        Me.RdnZenSuan = New System.Windows.Forms.RadioButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.PicLine = New System.Windows.Forms.PictureBox
        Me.TbPZuoBiaoJiSuan = New System.Windows.Forms.TabPage
        Me.BtnClear = New System.Windows.Forms.Button
        Me.BtnZuoBianPol = New System.Windows.Forms.Button
        Me.BtnZuoBianRec = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtQianDianY = New System.Windows.Forms.TextBox
        Me.txtQianDianX = New System.Windows.Forms.TextBox
        Me.txtPingJu = New System.Windows.Forms.TextBox
        Me.TxtFanngMiao = New System.Windows.Forms.TextBox
        Me.TxtFanngfen = New System.Windows.Forms.TextBox
        Me.TxtFanngDu = New System.Windows.Forms.TextBox
        Me.TxtAY = New System.Windows.Forms.TextBox
        Me.TxtAX = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControTool = New System.Windows.Forms.TabControl
        Me.Tbpsugongdadi = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.ChkLock = New System.Windows.Forms.CheckBox
        Me.TxtResultY = New System.Windows.Forms.TextBox
        Me.TxtFirstEndY = New System.Windows.Forms.TextBox
        Me.BtmSiGongCal = New System.Windows.Forms.Button
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.TxtXuanZuanMiao = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.TxtXuanZuanFen = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.TxtXuanZuanDu = New System.Windows.Forms.TextBox
        Me.BtmDaDiCal = New System.Windows.Forms.Button
        Me.TxtResultX = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.ChkYongJiaoDu = New System.Windows.Forms.CheckBox
        Me.TxtChangeY = New System.Windows.Forms.TextBox
        Me.TxtChangeX = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.TxtFirstEndX = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.TxtFirstStartY = New System.Windows.Forms.TextBox
        Me.TxtFirstStartX = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TbpZuiPo = New System.Windows.Forms.TabPage
        Me.TxtZhuiPoReGao = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.BtmZhuiPoCal = New System.Windows.Forms.Button
        Me.ChkZhuiPoLock = New System.Windows.Forms.CheckBox
        Me.TxtZhuiPoRePing = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.TxtZhuiPoSiY = New System.Windows.Forms.TextBox
        Me.TxtZhuiPoSiX = New System.Windows.Forms.TextBox
        Me.TxtZhuiPoSiH = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.PalZhuiPo = New System.Windows.Forms.Panel
        Me.TxtZhuiPoAfangWei = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.TxtZhuiPoYo = New System.Windows.Forms.TextBox
        Me.TxtZhuiPoXo = New System.Windows.Forms.TextBox
        Me.TxtZhuiPoAPo = New System.Windows.Forms.TextBox
        Me.TxtZhuiPoab = New System.Windows.Forms.TextBox
        Me.TxtZhuiPoHo = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.TbpDanXianYuan.SuspendLayout()
        Me.PalXieJiao.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PaneFangWei.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TbPZuoBiaoJiSuan.SuspendLayout()
        Me.TabControTool.SuspendLayout()
        Me.Tbpsugongdadi.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TbpZuiPo.SuspendLayout()
        Me.PalZhuiPo.SuspendLayout()
        Me.SuspendLayout()
        '
        'TbpDanXianYuan
        '
        Me.TbpDanXianYuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TbpDanXianYuan.ContextMenu = Me.ContextMenuOpenCom
        Me.TbpDanXianYuan.Controls.Add(Me.BtnToolXianYuanOK)
        Me.TbpDanXianYuan.Controls.Add(Me.PalXieJiao)
        Me.TbpDanXianYuan.Controls.Add(Me.Panel1)
        Me.TbpDanXianYuan.Controls.Add(Me.Panel6)
        Me.TbpDanXianYuan.Controls.Add(Me.Panel5)
        Me.TbpDanXianYuan.Controls.Add(Me.TxtToolYA)
        Me.TbpDanXianYuan.Controls.Add(Me.TxtToolXA)
        Me.TbpDanXianYuan.Controls.Add(Me.PaneFangWei)
        Me.TbpDanXianYuan.Controls.Add(Me.Panel2)
        Me.TbpDanXianYuan.Controls.Add(Me.Label16)
        Me.TbpDanXianYuan.Controls.Add(Me.Label17)
        Me.TbpDanXianYuan.Controls.Add(Me.PicLine)
        Me.TbpDanXianYuan.Location = New System.Drawing.Point(0, 0)
        Me.TbpDanXianYuan.Name = "TbpDanXianYuan"
        Me.TbpDanXianYuan.Size = New System.Drawing.Size(240, 271)
        Me.TbpDanXianYuan.Text = "单线元"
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
        'BtnToolXianYuanOK
        '
        Me.BtnToolXianYuanOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnToolXianYuanOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnToolXianYuanOK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.BtnToolXianYuanOK.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnToolXianYuanOK.Location = New System.Drawing.Point(141, 246)
        Me.BtnToolXianYuanOK.Name = "BtnToolXianYuanOK"
        Me.BtnToolXianYuanOK.Size = New System.Drawing.Size(68, 20)
        Me.BtnToolXianYuanOK.TabIndex = 75
        Me.BtnToolXianYuanOK.Text = "开始计算"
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
        Me.PalXieJiao.Location = New System.Drawing.Point(1, 215)
        Me.PalXieJiao.Name = "PalXieJiao"
        Me.PalXieJiao.Size = New System.Drawing.Size(239, 26)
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
        Me.TxtToolXieJIaoMiao.Size = New System.Drawing.Size(44, 21)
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
        Me.TxtToolXieJiaoFen.Size = New System.Drawing.Size(28, 21)
        Me.TxtToolXieJiaoFen.TabIndex = 52
        Me.TxtToolXieJiaoFen.Text = "00"
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label28.Location = New System.Drawing.Point(3, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 19)
        Me.Label28.Text = "斜交角度"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtToolXieJiaoDu
        '
        Me.TxtToolXieJiaoDu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolXieJiaoDu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolXieJiaoDu.Location = New System.Drawing.Point(68, 4)
        Me.TxtToolXieJiaoDu.Name = "TxtToolXieJiaoDu"
        Me.TxtToolXieJiaoDu.Size = New System.Drawing.Size(37, 21)
        Me.TxtToolXieJiaoDu.TabIndex = 51
        Me.TxtToolXieJiaoDu.Text = "90"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.TxtToolXP)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.TxtToolYP)
        Me.Panel1.Location = New System.Drawing.Point(112, 153)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(128, 58)
        '
        'TxtToolXP
        '
        Me.TxtToolXP.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolXP.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtToolXP.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolXP.Location = New System.Drawing.Point(29, 6)
        Me.TxtToolXP.Name = "TxtToolXP"
        Me.TxtToolXP.Size = New System.Drawing.Size(99, 19)
        Me.TxtToolXP.TabIndex = 61
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label25.Location = New System.Drawing.Point(2, 34)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 19)
        Me.Label25.Text = "Yp"
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label26.Location = New System.Drawing.Point(2, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(25, 19)
        Me.Label26.Text = "Xp"
        '
        'TxtToolYP
        '
        Me.TxtToolYP.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolYP.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtToolYP.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolYP.Location = New System.Drawing.Point(29, 32)
        Me.TxtToolYP.Name = "TxtToolYP"
        Me.TxtToolYP.Size = New System.Drawing.Size(99, 19)
        Me.TxtToolYP.TabIndex = 60
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.TxtToolLS)
        Me.Panel6.Controls.Add(Me.TxtToolRA)
        Me.Panel6.Controls.Add(Me.Label22)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Controls.Add(Me.TxtTooolRB)
        Me.Panel6.Location = New System.Drawing.Point(136, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(104, 85)
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label18.Location = New System.Drawing.Point(3, 61)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(23, 19)
        Me.Label18.Text = "LS"
        '
        'TxtToolLS
        '
        Me.TxtToolLS.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolLS.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtToolLS.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolLS.Location = New System.Drawing.Point(31, 58)
        Me.TxtToolLS.Name = "TxtToolLS"
        Me.TxtToolLS.Size = New System.Drawing.Size(66, 19)
        Me.TxtToolLS.TabIndex = 65
        '
        'TxtToolRA
        '
        Me.TxtToolRA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolRA.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtToolRA.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolRA.Location = New System.Drawing.Point(31, 6)
        Me.TxtToolRA.Name = "TxtToolRA"
        Me.TxtToolRA.Size = New System.Drawing.Size(66, 19)
        Me.TxtToolRA.TabIndex = 61
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label22.Location = New System.Drawing.Point(3, 34)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(23, 19)
        Me.Label22.Text = "RB"
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label23.Location = New System.Drawing.Point(2, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(25, 19)
        Me.Label23.Text = "RA"
        '
        'TxtTooolRB
        '
        Me.TxtTooolRB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtTooolRB.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtTooolRB.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtTooolRB.Location = New System.Drawing.Point(31, 31)
        Me.TxtTooolRB.Name = "TxtTooolRB"
        Me.TxtTooolRB.Size = New System.Drawing.Size(66, 19)
        Me.TxtTooolRB.TabIndex = 60
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.TxtToolJuADian)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.TxtToolPianJu)
        Me.Panel5.Location = New System.Drawing.Point(0, 153)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(111, 58)
        '
        'TxtToolJuADian
        '
        Me.TxtToolJuADian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolJuADian.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtToolJuADian.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolJuADian.Location = New System.Drawing.Point(46, 7)
        Me.TxtToolJuADian.Name = "TxtToolJuADian"
        Me.TxtToolJuADian.Size = New System.Drawing.Size(60, 19)
        Me.TxtToolJuADian.TabIndex = 61
        '
        'Label20
        '
        Me.Label20.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label20.Location = New System.Drawing.Point(6, 34)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 19)
        Me.Label20.Text = "偏距"
        '
        'Label21
        '
        Me.Label21.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label21.Location = New System.Drawing.Point(3, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 19)
        Me.Label21.Text = "距A点"
        '
        'TxtToolPianJu
        '
        Me.TxtToolPianJu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolPianJu.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtToolPianJu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolPianJu.Location = New System.Drawing.Point(46, 34)
        Me.TxtToolPianJu.Name = "TxtToolPianJu"
        Me.TxtToolPianJu.Size = New System.Drawing.Size(60, 19)
        Me.TxtToolPianJu.TabIndex = 60
        '
        'TxtToolYA
        '
        Me.TxtToolYA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolYA.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtToolYA.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolYA.Location = New System.Drawing.Point(144, 100)
        Me.TxtToolYA.Name = "TxtToolYA"
        Me.TxtToolYA.Size = New System.Drawing.Size(93, 19)
        Me.TxtToolYA.TabIndex = 55
        '
        'TxtToolXA
        '
        Me.TxtToolXA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolXA.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TxtToolXA.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolXA.Location = New System.Drawing.Point(18, 100)
        Me.TxtToolXA.Name = "TxtToolXA"
        Me.TxtToolXA.Size = New System.Drawing.Size(93, 19)
        Me.TxtToolXA.TabIndex = 57
        '
        'PaneFangWei
        '
        Me.PaneFangWei.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PaneFangWei.Controls.Add(Me.Label12)
        Me.PaneFangWei.Controls.Add(Me.Label13)
        Me.PaneFangWei.Controls.Add(Me.TxtToolFangWeiMiao)
        Me.PaneFangWei.Controls.Add(Me.Label14)
        Me.PaneFangWei.Controls.Add(Me.TxtToolFangWeiFen)
        Me.PaneFangWei.Controls.Add(Me.Label15)
        Me.PaneFangWei.Controls.Add(Me.TxtToolFangweiDu)
        Me.PaneFangWei.Location = New System.Drawing.Point(1, 124)
        Me.PaneFangWei.Name = "PaneFangWei"
        Me.PaneFangWei.Size = New System.Drawing.Size(239, 26)
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label12.Location = New System.Drawing.Point(216, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(10, 19)
        Me.Label12.Text = """"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label13.Location = New System.Drawing.Point(155, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 19)
        Me.Label13.Text = "'"
        '
        'TxtToolFangWeiMiao
        '
        Me.TxtToolFangWeiMiao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolFangWeiMiao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolFangWeiMiao.Location = New System.Drawing.Point(166, 4)
        Me.TxtToolFangWeiMiao.Name = "TxtToolFangWeiMiao"
        Me.TxtToolFangWeiMiao.Size = New System.Drawing.Size(44, 21)
        Me.TxtToolFangWeiMiao.TabIndex = 53
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label14.Location = New System.Drawing.Point(111, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(10, 19)
        Me.Label14.Text = "o"
        '
        'TxtToolFangWeiFen
        '
        Me.TxtToolFangWeiFen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolFangWeiFen.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolFangWeiFen.Location = New System.Drawing.Point(123, 4)
        Me.TxtToolFangWeiFen.Name = "TxtToolFangWeiFen"
        Me.TxtToolFangWeiFen.Size = New System.Drawing.Size(28, 21)
        Me.TxtToolFangWeiFen.TabIndex = 52
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label15.Location = New System.Drawing.Point(3, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 19)
        Me.Label15.Text = "起点方位"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtToolFangweiDu
        '
        Me.TxtToolFangweiDu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtToolFangweiDu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtToolFangweiDu.Location = New System.Drawing.Point(68, 4)
        Me.TxtToolFangweiDu.Name = "TxtToolFangweiDu"
        Me.TxtToolFangweiDu.Size = New System.Drawing.Size(37, 21)
        Me.TxtToolFangweiDu.TabIndex = 51
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.RdnFanSuan)
        Me.Panel2.Controls.Add(Me.RdnZenSuan)
        Me.Panel2.Location = New System.Drawing.Point(11, 245)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(119, 20)
        '
        'RdnFanSuan
        '
        Me.RdnFanSuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnFanSuan.Location = New System.Drawing.Point(62, 2)
        Me.RdnFanSuan.Name = "RdnFanSuan"
        Me.RdnFanSuan.Size = New System.Drawing.Size(54, 15)
        Me.RdnFanSuan.TabIndex = 1
        Me.RdnFanSuan.TabStop = False
        Me.RdnFanSuan.Text = "反算"
        '
        'RdnZenSuan
        '
        Me.RdnZenSuan.Checked = True
        Me.RdnZenSuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnZenSuan.Location = New System.Drawing.Point(6, 1)
        Me.RdnZenSuan.Name = "RdnZenSuan"
        Me.RdnZenSuan.Size = New System.Drawing.Size(52, 17)
        Me.RdnZenSuan.TabIndex = 0
        Me.RdnZenSuan.Text = "正算"
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label16.Location = New System.Drawing.Point(116, 102)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(28, 19)
        Me.Label16.Text = "YA"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label17.Location = New System.Drawing.Point(-11, 102)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 19)
        Me.Label17.Text = "XA"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PicLine
        '
        Me.PicLine.Image = CType(resources.GetObject("PicLine.Image"), System.Drawing.Image)
        Me.PicLine.Location = New System.Drawing.Point(0, 0)
        Me.PicLine.Name = "PicLine"
        Me.PicLine.Size = New System.Drawing.Size(130, 94)
        Me.PicLine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'TbPZuoBiaoJiSuan
        '
        Me.TbPZuoBiaoJiSuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TbPZuoBiaoJiSuan.ContextMenu = Me.ContextMenuOpenCom
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.BtnClear)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.BtnZuoBianPol)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.BtnZuoBianRec)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.Label9)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.TxtQianDianY)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.txtQianDianX)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.txtPingJu)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.TxtFanngMiao)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.TxtFanngfen)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.TxtFanngDu)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.TxtAY)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.TxtAX)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.Label10)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.Label11)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.Label8)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.Label7)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.Label6)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.Label5)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.Label4)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.Label3)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.Label2)
        Me.TbPZuoBiaoJiSuan.Controls.Add(Me.Label1)
        Me.TbPZuoBiaoJiSuan.Location = New System.Drawing.Point(0, 0)
        Me.TbPZuoBiaoJiSuan.Name = "TbPZuoBiaoJiSuan"
        Me.TbPZuoBiaoJiSuan.Size = New System.Drawing.Size(240, 271)
        Me.TbPZuoBiaoJiSuan.Text = "坐标变换"
        '
        'BtnClear
        '
        Me.BtnClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnClear.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnClear.Location = New System.Drawing.Point(166, 224)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(72, 25)
        Me.BtnClear.TabIndex = 42
        Me.BtnClear.Tag = "1"
        Me.BtnClear.Text = "清  除"
        '
        'BtnZuoBianPol
        '
        Me.BtnZuoBianPol.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnZuoBianPol.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnZuoBianPol.Location = New System.Drawing.Point(86, 224)
        Me.BtnZuoBianPol.Name = "BtnZuoBianPol"
        Me.BtnZuoBianPol.Size = New System.Drawing.Size(74, 25)
        Me.BtnZuoBianPol.TabIndex = 51
        Me.BtnZuoBianPol.Text = "坐标反算"
        '
        'BtnZuoBianRec
        '
        Me.BtnZuoBianRec.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnZuoBianRec.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnZuoBianRec.Location = New System.Drawing.Point(6, 224)
        Me.BtnZuoBianRec.Name = "BtnZuoBianRec"
        Me.BtnZuoBianRec.Size = New System.Drawing.Size(74, 25)
        Me.BtnZuoBianRec.TabIndex = 50
        Me.BtnZuoBianRec.Text = "坐标正算"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label9.Location = New System.Drawing.Point(123, 183)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 19)
        Me.Label9.Text = "Y"
        '
        'TxtQianDianY
        '
        Me.TxtQianDianY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtQianDianY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtQianDianY.Location = New System.Drawing.Point(139, 180)
        Me.TxtQianDianY.Name = "TxtQianDianY"
        Me.TxtQianDianY.Size = New System.Drawing.Size(99, 21)
        Me.TxtQianDianY.TabIndex = 49
        '
        'txtQianDianX
        '
        Me.txtQianDianX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtQianDianX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.txtQianDianX.Location = New System.Drawing.Point(22, 180)
        Me.txtQianDianX.Name = "txtQianDianX"
        Me.txtQianDianX.Size = New System.Drawing.Size(95, 21)
        Me.txtQianDianX.TabIndex = 48
        '
        'txtPingJu
        '
        Me.txtPingJu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPingJu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.txtPingJu.Location = New System.Drawing.Point(63, 120)
        Me.txtPingJu.Name = "txtPingJu"
        Me.txtPingJu.Size = New System.Drawing.Size(92, 21)
        Me.txtPingJu.TabIndex = 47
        '
        'TxtFanngMiao
        '
        Me.TxtFanngMiao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtFanngMiao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtFanngMiao.Location = New System.Drawing.Point(178, 76)
        Me.TxtFanngMiao.Name = "TxtFanngMiao"
        Me.TxtFanngMiao.Size = New System.Drawing.Size(44, 21)
        Me.TxtFanngMiao.TabIndex = 46
        '
        'TxtFanngfen
        '
        Me.TxtFanngfen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtFanngfen.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtFanngfen.Location = New System.Drawing.Point(120, 76)
        Me.TxtFanngfen.Name = "TxtFanngfen"
        Me.TxtFanngfen.Size = New System.Drawing.Size(35, 21)
        Me.TxtFanngfen.TabIndex = 45
        '
        'TxtFanngDu
        '
        Me.TxtFanngDu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtFanngDu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtFanngDu.Location = New System.Drawing.Point(63, 76)
        Me.TxtFanngDu.Name = "TxtFanngDu"
        Me.TxtFanngDu.Size = New System.Drawing.Size(35, 21)
        Me.TxtFanngDu.TabIndex = 44
        '
        'TxtAY
        '
        Me.TxtAY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtAY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtAY.Location = New System.Drawing.Point(139, 38)
        Me.TxtAY.Name = "TxtAY"
        Me.TxtAY.Size = New System.Drawing.Size(99, 21)
        Me.TxtAY.TabIndex = 43
        '
        'TxtAX
        '
        Me.TxtAX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtAX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtAX.Location = New System.Drawing.Point(22, 38)
        Me.TxtAX.Name = "TxtAX"
        Me.TxtAX.Size = New System.Drawing.Size(95, 21)
        Me.TxtAX.TabIndex = 53
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label10.Location = New System.Drawing.Point(6, 183)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 19)
        Me.Label10.Text = "X"
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label11.Location = New System.Drawing.Point(86, 158)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 19)
        Me.Label11.Text = "前点坐标"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label8.Location = New System.Drawing.Point(1, 123)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 19)
        Me.Label8.Text = "距　 离 "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label7.Location = New System.Drawing.Point(228, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 19)
        Me.Label7.Text = """"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label6.Location = New System.Drawing.Point(161, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 19)
        Me.Label6.Text = "'"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label5.Location = New System.Drawing.Point(104, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 19)
        Me.Label5.Text = "o"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label4.Location = New System.Drawing.Point(1, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 19)
        Me.Label4.Text = "方位角"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label3.Location = New System.Drawing.Point(123, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 19)
        Me.Label3.Text = "Y"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label2.Location = New System.Drawing.Point(6, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 19)
        Me.Label2.Text = "X"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label1.Location = New System.Drawing.Point(88, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 19)
        Me.Label1.Text = "起点坐标"
        '
        'TabControTool
        '
        Me.TabControTool.ContextMenu = Me.ContextMenuOpenCom
        Me.TabControTool.Controls.Add(Me.TbPZuoBiaoJiSuan)
        Me.TabControTool.Controls.Add(Me.TbpDanXianYuan)
        Me.TabControTool.Controls.Add(Me.Tbpsugongdadi)
        Me.TabControTool.Controls.Add(Me.TbpZuiPo)
        Me.TabControTool.Location = New System.Drawing.Point(0, 0)
        Me.TabControTool.Name = "TabControTool"
        Me.TabControTool.SelectedIndex = 0
        Me.TabControTool.Size = New System.Drawing.Size(240, 294)
        Me.TabControTool.TabIndex = 0
        '
        'Tbpsugongdadi
        '
        Me.Tbpsugongdadi.Controls.Add(Me.Panel3)
        Me.Tbpsugongdadi.Location = New System.Drawing.Point(0, 0)
        Me.Tbpsugongdadi.Name = "Tbpsugongdadi"
        Me.Tbpsugongdadi.Size = New System.Drawing.Size(240, 271)
        Me.Tbpsugongdadi.Text = "施工-大地"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.TextBox9)
        Me.Panel3.Controls.Add(Me.TextBox13)
        Me.Panel3.Controls.Add(Me.TextBox14)
        Me.Panel3.Controls.Add(Me.Label44)
        Me.Panel3.Controls.Add(Me.Label45)
        Me.Panel3.Controls.Add(Me.Label40)
        Me.Panel3.Controls.Add(Me.TextBox10)
        Me.Panel3.Controls.Add(Me.TextBox11)
        Me.Panel3.Controls.Add(Me.TextBox12)
        Me.Panel3.Controls.Add(Me.Label41)
        Me.Panel3.Controls.Add(Me.Label42)
        Me.Panel3.Controls.Add(Me.Label43)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(240, 271)
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Panel7)
        Me.Panel4.Controls.Add(Me.TextBox16)
        Me.Panel4.Controls.Add(Me.TextBox17)
        Me.Panel4.Controls.Add(Me.TextBox18)
        Me.Panel4.Controls.Add(Me.Label47)
        Me.Panel4.Controls.Add(Me.Label48)
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.TextBox15)
        Me.Panel4.Controls.Add(Me.TextBox19)
        Me.Panel4.Controls.Add(Me.TextBox20)
        Me.Panel4.Controls.Add(Me.Label49)
        Me.Panel4.Controls.Add(Me.Label50)
        Me.Panel4.Controls.Add(Me.Label51)
        Me.Panel4.Controls.Add(Me.PictureBox2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(240, 271)
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel7.ContextMenu = Me.ContextMenuOpenCom
        Me.Panel7.Controls.Add(Me.ChkLock)
        Me.Panel7.Controls.Add(Me.TxtResultY)
        Me.Panel7.Controls.Add(Me.TxtFirstEndY)
        Me.Panel7.Controls.Add(Me.BtmSiGongCal)
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Controls.Add(Me.BtmDaDiCal)
        Me.Panel7.Controls.Add(Me.TxtResultX)
        Me.Panel7.Controls.Add(Me.Label63)
        Me.Panel7.Controls.Add(Me.Label64)
        Me.Panel7.Controls.Add(Me.ChkYongJiaoDu)
        Me.Panel7.Controls.Add(Me.TxtChangeY)
        Me.Panel7.Controls.Add(Me.TxtChangeX)
        Me.Panel7.Controls.Add(Me.Label61)
        Me.Panel7.Controls.Add(Me.Label60)
        Me.Panel7.Controls.Add(Me.TxtFirstEndX)
        Me.Panel7.Controls.Add(Me.Label53)
        Me.Panel7.Controls.Add(Me.Label54)
        Me.Panel7.Controls.Add(Me.TxtFirstStartY)
        Me.Panel7.Controls.Add(Me.TxtFirstStartX)
        Me.Panel7.Controls.Add(Me.Label56)
        Me.Panel7.Controls.Add(Me.Label57)
        Me.Panel7.Controls.Add(Me.PictureBox3)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(240, 271)
        '
        'ChkLock
        '
        Me.ChkLock.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.ChkLock.Location = New System.Drawing.Point(72, 252)
        Me.ChkLock.Name = "ChkLock"
        Me.ChkLock.Size = New System.Drawing.Size(47, 16)
        Me.ChkLock.TabIndex = 150
        Me.ChkLock.Text = "锁"
        '
        'TxtResultY
        '
        Me.TxtResultY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtResultY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtResultY.Location = New System.Drawing.Point(153, 201)
        Me.TxtResultY.Name = "TxtResultY"
        Me.TxtResultY.Size = New System.Drawing.Size(82, 21)
        Me.TxtResultY.TabIndex = 107
        '
        'TxtFirstEndY
        '
        Me.TxtFirstEndY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtFirstEndY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtFirstEndY.Location = New System.Drawing.Point(27, 201)
        Me.TxtFirstEndY.Name = "TxtFirstEndY"
        Me.TxtFirstEndY.Size = New System.Drawing.Size(86, 21)
        Me.TxtFirstEndY.TabIndex = 67
        '
        'BtmSiGongCal
        '
        Me.BtmSiGongCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmSiGongCal.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmSiGongCal.Location = New System.Drawing.Point(129, 249)
        Me.BtmSiGongCal.Name = "BtmSiGongCal"
        Me.BtmSiGongCal.Size = New System.Drawing.Size(51, 20)
        Me.BtmSiGongCal.TabIndex = 124
        Me.BtmSiGongCal.Text = "施工->"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel8.Controls.Add(Me.Label62)
        Me.Panel8.Controls.Add(Me.Label65)
        Me.Panel8.Controls.Add(Me.TxtXuanZuanMiao)
        Me.Panel8.Controls.Add(Me.Label66)
        Me.Panel8.Controls.Add(Me.TxtXuanZuanFen)
        Me.Panel8.Controls.Add(Me.Label67)
        Me.Panel8.Controls.Add(Me.TxtXuanZuanDu)
        Me.Panel8.Location = New System.Drawing.Point(4, 222)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(231, 25)
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.Label62.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label62.Location = New System.Drawing.Point(216, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(10, 19)
        Me.Label62.Text = """"
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.Label65.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label65.Location = New System.Drawing.Point(155, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(10, 19)
        Me.Label65.Text = "'"
        '
        'TxtXuanZuanMiao
        '
        Me.TxtXuanZuanMiao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXuanZuanMiao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtXuanZuanMiao.Location = New System.Drawing.Point(166, 3)
        Me.TxtXuanZuanMiao.Name = "TxtXuanZuanMiao"
        Me.TxtXuanZuanMiao.Size = New System.Drawing.Size(44, 21)
        Me.TxtXuanZuanMiao.TabIndex = 53
        '
        'Label66
        '
        Me.Label66.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label66.Location = New System.Drawing.Point(111, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(10, 19)
        Me.Label66.Text = "o"
        '
        'TxtXuanZuanFen
        '
        Me.TxtXuanZuanFen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXuanZuanFen.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtXuanZuanFen.Location = New System.Drawing.Point(123, 3)
        Me.TxtXuanZuanFen.Name = "TxtXuanZuanFen"
        Me.TxtXuanZuanFen.Size = New System.Drawing.Size(28, 21)
        Me.TxtXuanZuanFen.TabIndex = 52
        '
        'Label67
        '
        Me.Label67.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label67.Location = New System.Drawing.Point(0, 7)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(59, 15)
        Me.Label67.Text = "顺转角度"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtXuanZuanDu
        '
        Me.TxtXuanZuanDu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtXuanZuanDu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtXuanZuanDu.Location = New System.Drawing.Point(67, 3)
        Me.TxtXuanZuanDu.Name = "TxtXuanZuanDu"
        Me.TxtXuanZuanDu.Size = New System.Drawing.Size(37, 21)
        Me.TxtXuanZuanDu.TabIndex = 51
        '
        'BtmDaDiCal
        '
        Me.BtmDaDiCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmDaDiCal.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmDaDiCal.Location = New System.Drawing.Point(183, 249)
        Me.BtmDaDiCal.Name = "BtmDaDiCal"
        Me.BtmDaDiCal.Size = New System.Drawing.Size(54, 20)
        Me.BtmDaDiCal.TabIndex = 110
        Me.BtmDaDiCal.Text = "<-大地"
        '
        'TxtResultX
        '
        Me.TxtResultX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtResultX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtResultX.Location = New System.Drawing.Point(153, 177)
        Me.TxtResultX.Name = "TxtResultX"
        Me.TxtResultX.Size = New System.Drawing.Size(82, 21)
        Me.TxtResultX.TabIndex = 106
        '
        'Label63
        '
        Me.Label63.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label63.Location = New System.Drawing.Point(114, 203)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(40, 19)
        Me.Label63.Text = "结果Y"
        '
        'Label64
        '
        Me.Label64.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label64.Location = New System.Drawing.Point(115, 179)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(40, 19)
        Me.Label64.Text = "结果X"
        '
        'ChkYongJiaoDu
        '
        Me.ChkYongJiaoDu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.ChkYongJiaoDu.Location = New System.Drawing.Point(2, 252)
        Me.ChkYongJiaoDu.Name = "ChkYongJiaoDu"
        Me.ChkYongJiaoDu.Size = New System.Drawing.Size(75, 16)
        Me.ChkYongJiaoDu.TabIndex = 103
        Me.ChkYongJiaoDu.Text = "旋转角"
        '
        'TxtChangeY
        '
        Me.TxtChangeY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtChangeY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtChangeY.Location = New System.Drawing.Point(153, 152)
        Me.TxtChangeY.Name = "TxtChangeY"
        Me.TxtChangeY.Size = New System.Drawing.Size(82, 21)
        Me.TxtChangeY.TabIndex = 87
        '
        'TxtChangeX
        '
        Me.TxtChangeX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtChangeX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtChangeX.Location = New System.Drawing.Point(153, 128)
        Me.TxtChangeX.Name = "TxtChangeX"
        Me.TxtChangeX.Size = New System.Drawing.Size(82, 21)
        Me.TxtChangeX.TabIndex = 86
        '
        'Label61
        '
        Me.Label61.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label61.Location = New System.Drawing.Point(114, 154)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(40, 19)
        Me.Label61.Text = "转换Y"
        '
        'Label60
        '
        Me.Label60.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label60.Location = New System.Drawing.Point(115, 130)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(40, 19)
        Me.Label60.Text = "转换X"
        '
        'TxtFirstEndX
        '
        Me.TxtFirstEndX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtFirstEndX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtFirstEndX.Location = New System.Drawing.Point(27, 178)
        Me.TxtFirstEndX.Name = "TxtFirstEndX"
        Me.TxtFirstEndX.Size = New System.Drawing.Size(86, 21)
        Me.TxtFirstEndX.TabIndex = 68
        '
        'Label53
        '
        Me.Label53.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label53.Location = New System.Drawing.Point(2, 206)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(25, 19)
        Me.Label53.Text = "Y终"
        '
        'Label54
        '
        Me.Label54.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label54.Location = New System.Drawing.Point(2, 181)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(25, 19)
        Me.Label54.Text = "X终"
        '
        'TxtFirstStartY
        '
        Me.TxtFirstStartY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtFirstStartY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtFirstStartY.Location = New System.Drawing.Point(27, 153)
        Me.TxtFirstStartY.Name = "TxtFirstStartY"
        Me.TxtFirstStartY.Size = New System.Drawing.Size(86, 21)
        Me.TxtFirstStartY.TabIndex = 58
        '
        'TxtFirstStartX
        '
        Me.TxtFirstStartX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtFirstStartX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtFirstStartX.Location = New System.Drawing.Point(27, 128)
        Me.TxtFirstStartX.Name = "TxtFirstStartX"
        Me.TxtFirstStartX.Size = New System.Drawing.Size(86, 21)
        Me.TxtFirstStartX.TabIndex = 61
        '
        'Label56
        '
        Me.Label56.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label56.Location = New System.Drawing.Point(2, 156)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(25, 19)
        Me.Label56.Text = "Y起"
        '
        'Label57
        '
        Me.Label57.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label57.Location = New System.Drawing.Point(2, 131)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(25, 19)
        Me.Label57.Text = "X起"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(27, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(153, 128)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox16.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox16.Location = New System.Drawing.Point(149, 195)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(88, 21)
        Me.TextBox16.TabIndex = 60
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox17.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox17.Location = New System.Drawing.Point(154, 77)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(86, 21)
        Me.TextBox17.TabIndex = 67
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox18.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox18.Location = New System.Drawing.Point(154, 52)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(86, 21)
        Me.TextBox18.TabIndex = 68
        '
        'Label47
        '
        Me.Label47.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label47.Location = New System.Drawing.Point(129, 80)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(25, 19)
        Me.Label47.Text = "Y终"
        '
        'Label48
        '
        Me.Label48.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label48.Location = New System.Drawing.Point(129, 55)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(25, 19)
        Me.Label48.Text = "X终"
        '
        'Label46
        '
        Me.Label46.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label46.Location = New System.Drawing.Point(121, 198)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(33, 19)
        Me.Label46.Text = "Y'起"
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox15.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox15.Location = New System.Drawing.Point(29, 195)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(86, 21)
        Me.TextBox15.TabIndex = 59
        '
        'TextBox19
        '
        Me.TextBox19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox19.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox19.Location = New System.Drawing.Point(154, 28)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(86, 21)
        Me.TextBox19.TabIndex = 58
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox20.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox20.Location = New System.Drawing.Point(154, 3)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(86, 21)
        Me.TextBox20.TabIndex = 61
        '
        'Label49
        '
        Me.Label49.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label49.Location = New System.Drawing.Point(4, 198)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(32, 18)
        Me.Label49.Text = "X'起"
        '
        'Label50
        '
        Me.Label50.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label50.Location = New System.Drawing.Point(129, 31)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(25, 19)
        Me.Label50.Text = "Y起"
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label51.Location = New System.Drawing.Point(129, 6)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(25, 19)
        Me.Label51.Text = "X起"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(142, 149)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox9.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox9.Location = New System.Drawing.Point(149, 195)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(88, 21)
        Me.TextBox9.TabIndex = 60
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox13.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox13.Location = New System.Drawing.Point(154, 77)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(86, 21)
        Me.TextBox13.TabIndex = 67
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox14.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox14.Location = New System.Drawing.Point(154, 52)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(86, 21)
        Me.TextBox14.TabIndex = 68
        '
        'Label44
        '
        Me.Label44.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label44.Location = New System.Drawing.Point(129, 80)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(25, 19)
        Me.Label44.Text = "Y终"
        '
        'Label45
        '
        Me.Label45.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label45.Location = New System.Drawing.Point(129, 55)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(25, 19)
        Me.Label45.Text = "X终"
        '
        'Label40
        '
        Me.Label40.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label40.Location = New System.Drawing.Point(121, 198)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(33, 19)
        Me.Label40.Text = "Y'起"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox10.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox10.Location = New System.Drawing.Point(29, 195)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(86, 21)
        Me.TextBox10.TabIndex = 59
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox11.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox11.Location = New System.Drawing.Point(154, 28)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(86, 21)
        Me.TextBox11.TabIndex = 58
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox12.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox12.Location = New System.Drawing.Point(154, 3)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(86, 21)
        Me.TextBox12.TabIndex = 61
        '
        'Label41
        '
        Me.Label41.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label41.Location = New System.Drawing.Point(4, 198)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(32, 18)
        Me.Label41.Text = "X'起"
        '
        'Label42
        '
        Me.Label42.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label42.Location = New System.Drawing.Point(129, 31)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(25, 19)
        Me.Label42.Text = "Y起"
        '
        'Label43
        '
        Me.Label43.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label43.Location = New System.Drawing.Point(129, 6)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(25, 19)
        Me.Label43.Text = "X起"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(142, 149)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'TbpZuiPo
        '
        Me.TbpZuiPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TbpZuiPo.ContextMenu = Me.ContextMenuOpenCom
        Me.TbpZuiPo.Controls.Add(Me.TxtZhuiPoReGao)
        Me.TbpZuiPo.Controls.Add(Me.Label74)
        Me.TbpZuiPo.Controls.Add(Me.BtmZhuiPoCal)
        Me.TbpZuiPo.Controls.Add(Me.ChkZhuiPoLock)
        Me.TbpZuiPo.Controls.Add(Me.TxtZhuiPoRePing)
        Me.TbpZuiPo.Controls.Add(Me.Label73)
        Me.TbpZuiPo.Controls.Add(Me.TxtZhuiPoSiY)
        Me.TbpZuiPo.Controls.Add(Me.TxtZhuiPoSiX)
        Me.TbpZuiPo.Controls.Add(Me.TxtZhuiPoSiH)
        Me.TbpZuiPo.Controls.Add(Me.Label70)
        Me.TbpZuiPo.Controls.Add(Me.Label71)
        Me.TbpZuiPo.Controls.Add(Me.Label72)
        Me.TbpZuiPo.Controls.Add(Me.PalZhuiPo)
        Me.TbpZuiPo.Controls.Add(Me.PictureBox4)
        Me.TbpZuiPo.Location = New System.Drawing.Point(0, 0)
        Me.TbpZuiPo.Name = "TbpZuiPo"
        Me.TbpZuiPo.Size = New System.Drawing.Size(240, 271)
        Me.TbpZuiPo.Text = "锥坡"
        '
        'TxtZhuiPoReGao
        '
        Me.TxtZhuiPoReGao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuiPoReGao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuiPoReGao.Location = New System.Drawing.Point(142, 225)
        Me.TxtZhuiPoReGao.Name = "TxtZhuiPoReGao"
        Me.TxtZhuiPoReGao.Size = New System.Drawing.Size(47, 21)
        Me.TxtZhuiPoReGao.TabIndex = 85
        '
        'Label74
        '
        Me.Label74.ForeColor = System.Drawing.Color.Crimson
        Me.Label74.Location = New System.Drawing.Point(124, 230)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(21, 14)
        Me.Label74.Text = "高"
        '
        'BtmZhuiPoCal
        '
        Me.BtmZhuiPoCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtmZhuiPoCal.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmZhuiPoCal.Location = New System.Drawing.Point(195, 225)
        Me.BtmZhuiPoCal.Name = "BtmZhuiPoCal"
        Me.BtmZhuiPoCal.Size = New System.Drawing.Size(42, 22)
        Me.BtmZhuiPoCal.TabIndex = 83
        Me.BtmZhuiPoCal.Text = "计  算"
        '
        'ChkZhuiPoLock
        '
        Me.ChkZhuiPoLock.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.ChkZhuiPoLock.Location = New System.Drawing.Point(191, 133)
        Me.ChkZhuiPoLock.Name = "ChkZhuiPoLock"
        Me.ChkZhuiPoLock.Size = New System.Drawing.Size(42, 17)
        Me.ChkZhuiPoLock.TabIndex = 82
        Me.ChkZhuiPoLock.Text = "锁"
        '
        'TxtZhuiPoRePing
        '
        Me.TxtZhuiPoRePing.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuiPoRePing.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuiPoRePing.Location = New System.Drawing.Point(173, 249)
        Me.TxtZhuiPoRePing.Name = "TxtZhuiPoRePing"
        Me.TxtZhuiPoRePing.Size = New System.Drawing.Size(64, 21)
        Me.TxtZhuiPoRePing.TabIndex = 80
        '
        'Label73
        '
        Me.Label73.ForeColor = System.Drawing.Color.Crimson
        Me.Label73.Location = New System.Drawing.Point(123, 255)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(48, 15)
        Me.Label73.Text = "向中移"
        '
        'TxtZhuiPoSiY
        '
        Me.TxtZhuiPoSiY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuiPoSiY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuiPoSiY.Location = New System.Drawing.Point(142, 179)
        Me.TxtZhuiPoSiY.Name = "TxtZhuiPoSiY"
        Me.TxtZhuiPoSiY.Size = New System.Drawing.Size(95, 21)
        Me.TxtZhuiPoSiY.TabIndex = 73
        '
        'TxtZhuiPoSiX
        '
        Me.TxtZhuiPoSiX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuiPoSiX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuiPoSiX.Location = New System.Drawing.Point(142, 156)
        Me.TxtZhuiPoSiX.Name = "TxtZhuiPoSiX"
        Me.TxtZhuiPoSiX.Size = New System.Drawing.Size(95, 21)
        Me.TxtZhuiPoSiX.TabIndex = 74
        '
        'TxtZhuiPoSiH
        '
        Me.TxtZhuiPoSiH.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuiPoSiH.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuiPoSiH.Location = New System.Drawing.Point(142, 202)
        Me.TxtZhuiPoSiH.Name = "TxtZhuiPoSiH"
        Me.TxtZhuiPoSiH.Size = New System.Drawing.Size(95, 21)
        Me.TxtZhuiPoSiH.TabIndex = 75
        '
        'Label70
        '
        Me.Label70.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label70.Location = New System.Drawing.Point(127, 160)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(13, 15)
        Me.Label70.Text = "X"
        '
        'Label71
        '
        Me.Label71.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label71.Location = New System.Drawing.Point(127, 185)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(13, 15)
        Me.Label71.Text = "Y"
        '
        'Label72
        '
        Me.Label72.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label72.Location = New System.Drawing.Point(127, 208)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(13, 15)
        Me.Label72.Text = "H"
        '
        'PalZhuiPo
        '
        Me.PalZhuiPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PalZhuiPo.Controls.Add(Me.TxtZhuiPoAfangWei)
        Me.PalZhuiPo.Controls.Add(Me.Label69)
        Me.PalZhuiPo.Controls.Add(Me.TxtZhuiPoYo)
        Me.PalZhuiPo.Controls.Add(Me.TxtZhuiPoXo)
        Me.PalZhuiPo.Controls.Add(Me.TxtZhuiPoAPo)
        Me.PalZhuiPo.Controls.Add(Me.TxtZhuiPoab)
        Me.PalZhuiPo.Controls.Add(Me.TxtZhuiPoHo)
        Me.PalZhuiPo.Controls.Add(Me.Label55)
        Me.PalZhuiPo.Controls.Add(Me.Label68)
        Me.PalZhuiPo.Controls.Add(Me.Label52)
        Me.PalZhuiPo.Controls.Add(Me.Label59)
        Me.PalZhuiPo.Controls.Add(Me.Label58)
        Me.PalZhuiPo.Location = New System.Drawing.Point(0, 153)
        Me.PalZhuiPo.Name = "PalZhuiPo"
        Me.PalZhuiPo.Size = New System.Drawing.Size(124, 118)
        '
        'TxtZhuiPoAfangWei
        '
        Me.TxtZhuiPoAfangWei.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuiPoAfangWei.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuiPoAfangWei.Location = New System.Drawing.Point(23, 96)
        Me.TxtZhuiPoAfangWei.Name = "TxtZhuiPoAfangWei"
        Me.TxtZhuiPoAfangWei.Size = New System.Drawing.Size(98, 21)
        Me.TxtZhuiPoAfangWei.TabIndex = 82
        '
        'Label69
        '
        Me.Label69.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label69.Location = New System.Drawing.Point(4, 101)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(25, 17)
        Me.Label69.Text = "aθ"
        '
        'TxtZhuiPoYo
        '
        Me.TxtZhuiPoYo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuiPoYo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuiPoYo.Location = New System.Drawing.Point(23, 26)
        Me.TxtZhuiPoYo.Name = "TxtZhuiPoYo"
        Me.TxtZhuiPoYo.Size = New System.Drawing.Size(98, 21)
        Me.TxtZhuiPoYo.TabIndex = 64
        '
        'TxtZhuiPoXo
        '
        Me.TxtZhuiPoXo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuiPoXo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuiPoXo.Location = New System.Drawing.Point(23, 3)
        Me.TxtZhuiPoXo.Name = "TxtZhuiPoXo"
        Me.TxtZhuiPoXo.Size = New System.Drawing.Size(98, 21)
        Me.TxtZhuiPoXo.TabIndex = 65
        '
        'TxtZhuiPoAPo
        '
        Me.TxtZhuiPoAPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuiPoAPo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuiPoAPo.Location = New System.Drawing.Point(88, 73)
        Me.TxtZhuiPoAPo.Name = "TxtZhuiPoAPo"
        Me.TxtZhuiPoAPo.Size = New System.Drawing.Size(33, 21)
        Me.TxtZhuiPoAPo.TabIndex = 75
        '
        'TxtZhuiPoab
        '
        Me.TxtZhuiPoab.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuiPoab.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuiPoab.Location = New System.Drawing.Point(23, 73)
        Me.TxtZhuiPoab.Name = "TxtZhuiPoab"
        Me.TxtZhuiPoab.Size = New System.Drawing.Size(40, 21)
        Me.TxtZhuiPoab.TabIndex = 72
        '
        'TxtZhuiPoHo
        '
        Me.TxtZhuiPoHo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtZhuiPoHo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtZhuiPoHo.Location = New System.Drawing.Point(23, 49)
        Me.TxtZhuiPoHo.Name = "TxtZhuiPoHo"
        Me.TxtZhuiPoHo.Size = New System.Drawing.Size(98, 21)
        Me.TxtZhuiPoHo.TabIndex = 69
        '
        'Label55
        '
        Me.Label55.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label55.Location = New System.Drawing.Point(4, 7)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(25, 19)
        Me.Label55.Text = "Xo"
        '
        'Label68
        '
        Me.Label68.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label68.Location = New System.Drawing.Point(65, 79)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(24, 16)
        Me.Label68.Text = "am"
        '
        'Label52
        '
        Me.Label52.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label52.Location = New System.Drawing.Point(4, 32)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(25, 19)
        Me.Label52.Text = "Yo"
        '
        'Label59
        '
        Me.Label59.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label59.Location = New System.Drawing.Point(2, 79)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(25, 15)
        Me.Label59.Text = "a/b="
        '
        'Label58
        '
        Me.Label58.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label58.Location = New System.Drawing.Point(4, 55)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(25, 19)
        Me.Label58.Text = "Ho"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(2, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(213, 157)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'Label29
        '
        Me.Label29.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label29.Location = New System.Drawing.Point(123, 183)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(10, 19)
        Me.Label29.Text = "Y"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox1.Location = New System.Drawing.Point(139, 180)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(99, 21)
        Me.TextBox1.TabIndex = 49
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox2.Location = New System.Drawing.Point(22, 180)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(95, 21)
        Me.TextBox2.TabIndex = 48
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox3.Location = New System.Drawing.Point(139, 38)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(99, 21)
        Me.TextBox3.TabIndex = 43
        '
        'Label30
        '
        Me.Label30.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label30.Location = New System.Drawing.Point(86, 158)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(67, 19)
        Me.Label30.Text = "前点坐标"
        '
        'Label31
        '
        Me.Label31.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label31.Location = New System.Drawing.Point(6, 183)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(10, 19)
        Me.Label31.Text = "X"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Button1.Location = New System.Drawing.Point(166, 224)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(74, 25)
        Me.Button1.TabIndex = 42
        Me.Button1.Tag = "1"
        Me.Button1.Text = "清  除"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Button2.Location = New System.Drawing.Point(86, 224)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(74, 25)
        Me.Button2.TabIndex = 51
        Me.Button2.Text = "坐标反算"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Button3.Location = New System.Drawing.Point(6, 224)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(74, 25)
        Me.Button3.TabIndex = 50
        Me.Button3.Text = "坐标正算"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox4.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox4.Location = New System.Drawing.Point(63, 120)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(92, 21)
        Me.TextBox4.TabIndex = 47
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox5.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox5.Location = New System.Drawing.Point(178, 76)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(44, 21)
        Me.TextBox5.TabIndex = 46
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox6.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox6.Location = New System.Drawing.Point(120, 76)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(35, 21)
        Me.TextBox6.TabIndex = 45
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox7.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox7.Location = New System.Drawing.Point(63, 76)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(35, 21)
        Me.TextBox7.TabIndex = 44
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox8.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TextBox8.Location = New System.Drawing.Point(22, 38)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(95, 21)
        Me.TextBox8.TabIndex = 53
        '
        'Label32
        '
        Me.Label32.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label32.Location = New System.Drawing.Point(1, 123)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(56, 19)
        Me.Label32.Text = "距　 离 "
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.Label33.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label33.Location = New System.Drawing.Point(228, 73)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(10, 19)
        Me.Label33.Text = """"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.Label34.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label34.Location = New System.Drawing.Point(161, 76)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(10, 19)
        Me.Label34.Text = "'"
        '
        'Label35
        '
        Me.Label35.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label35.Location = New System.Drawing.Point(104, 73)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(10, 19)
        Me.Label35.Text = "o"
        '
        'Label36
        '
        Me.Label36.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label36.Location = New System.Drawing.Point(1, 79)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(56, 19)
        Me.Label36.Text = "方位角"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label37
        '
        Me.Label37.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label37.Location = New System.Drawing.Point(123, 41)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(10, 19)
        Me.Label37.Text = "Y"
        '
        'Label38
        '
        Me.Label38.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label38.Location = New System.Drawing.Point(6, 41)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(10, 19)
        Me.Label38.Text = "X"
        '
        'Label39
        '
        Me.Label39.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label39.Location = New System.Drawing.Point(88, 16)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(67, 19)
        Me.Label39.Text = "起点坐标"
        '
        'ZuoBiaoJiSuan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ContextMenu = Me.ContextMenuOpenCom
        Me.Controls.Add(Me.TabControTool)
        Me.MinimizeBox = False
        Me.Name = "ZuoBiaoJiSuan"
        Me.Text = "garmeria"
        Me.TbpDanXianYuan.ResumeLayout(False)
        Me.PalXieJiao.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.PaneFangWei.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TbPZuoBiaoJiSuan.ResumeLayout(False)
        Me.TabControTool.ResumeLayout(False)
        Me.Tbpsugongdadi.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.TbpZuiPo.ResumeLayout(False)
        Me.PalZhuiPo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
