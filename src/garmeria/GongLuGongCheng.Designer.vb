Namespace garmeria
Partial Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GongLuGongCheng))
        Me.RightClickMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RightClickMenu_Clar = New System.Windows.Forms.ToolStripMenuItem
        Me.RightClickMenu_DelLastRow = New System.Windows.Forms.ToolStripMenuItem
        Me.RightClickMenu_AddRow = New System.Windows.Forms.ToolStripMenuItem
        Me.RightClickMenu_CopyCell = New System.Windows.Forms.ToolStripMenuItem
        Me.RightClickMenu_PasteCell = New System.Windows.Forms.ToolStripMenuItem
        Me.RightClickMenu_DataOutToExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.mainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolNewWay = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolPingJiaoDian = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolXianYuan = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSuJiaoDian = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolChaoGao = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolOpenOldWay = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSaveCurrentWay = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSaveAsCurrentWay = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolExit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolWayCal = New System.Windows.Forms.ToolStripMenuItem
        Me.CalZhangHaoToZuoBiao = New System.Windows.Forms.ToolStripMenuItem
        Me.CalZuoBiaoToZhangHao = New System.Windows.Forms.ToolStripMenuItem
        Me.CalPingLiangJiSuan = New System.Windows.Forms.ToolStripMenuItem
        Me.CalSuiDaoKongZhi = New System.Windows.Forms.ToolStripMenuItem
        Me.CalWaTian = New System.Windows.Forms.ToolStripMenuItem
        Me.CalDuanMiaoCeLiang = New System.Windows.Forms.ToolStripMenuItem
        Me.CalZhuiPo = New System.Windows.Forms.ToolStripMenuItem
        Me.CalDanXianYuan = New System.Windows.Forms.ToolStripMenuItem
        Me.CalZiJiaoToJiZuoBiao = New System.Windows.Forms.ToolStripMenuItem
        Me.CalDaDiToSiGong = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusJisuanZuHe = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusJisuanZehe = New System.Windows.Forms.ToolStripStatusLabel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PalJiShuanFangFa = New System.Windows.Forms.Panel
        Me.RdnXianYuanFa = New System.Windows.Forms.RadioButton
        Me.RdnJiaoDianFa = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.PnlBianPo = New System.Windows.Forms.Panel
        Me.RdnSouDongBianPo = New System.Windows.Forms.RadioButton
        Me.RdnZiDongBianPo = New System.Windows.Forms.RadioButton
        Me.PnlJiaKuan = New System.Windows.Forms.Panel
        Me.RdnGaoCiJiaKuan = New System.Windows.Forms.RadioButton
        Me.RdnXianXingJiaoKuan = New System.Windows.Forms.RadioButton
        Me.PnlCaoGao = New System.Windows.Forms.Panel
        Me.RdnGaoCiChaoGao = New System.Windows.Forms.RadioButton
        Me.RdnXianXingChaoGao = New System.Windows.Forms.RadioButton
        Me.PnlLuMianCanSu = New System.Windows.Forms.Panel
        Me.RdnNeiBianZhuan = New System.Windows.Forms.RadioButton
        Me.RdnZongXingZhuan = New System.Windows.Forms.RadioButton
        Me.TxtLuJianPo = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.LBILuJianKuan = New System.Windows.Forms.Label
        Me.YaoSuLuJianKuan = New System.Windows.Forms.TextBox
        Me.TxtLuMianKuan = New System.Windows.Forms.TextBox
        Me.LBILuMianPo = New System.Windows.Forms.Label
        Me.LbiLuMianKuan = New System.Windows.Forms.Label
        Me.YaoSuLuMianKuan = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.RdbLuXianWaTian = New System.Windows.Forms.RadioButton
        Me.RdbPingMian = New System.Windows.Forms.RadioButton
        Me.RdbPinMianZhongXin = New System.Windows.Forms.RadioButton
        Me.Rdb3D = New System.Windows.Forms.RadioButton
        Me.TabCnlXianLuCanSu = New System.Windows.Forms.TabControl
        Me.pagePingJiaoDian = New System.Windows.Forms.TabPage
        Me.DGV_PingJiaoDian = New garmeria.CustomDataGridView
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PageXianYuan = New System.Windows.Forms.TabPage
        Me.DGV_XianYuan = New garmeria.CustomDataGridView
        Me.DGV_XianYuan_XuHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_XianYuan_QiZhuangHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_XianYuan_QiX = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_XianYuan_QiY = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_XianYuan_QiFangWei = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_XianYuan_QiR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_XianYuan_ZhongR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_XianYuan_Chang = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PageSuJiaoDian = New System.Windows.Forms.TabPage
        Me.DGV_SuQuXian = New garmeria.CustomDataGridView
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PageChaoGao = New System.Windows.Forms.TabPage
        Me.SplitContainer6 = New System.Windows.Forms.SplitContainer
        Me.DGV_ZuoChaoGao = New garmeria.CustomDataGridView
        Me.DGV_ZuoChaoGao_XuHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_ZuoChaoGao_ZhuangHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_ZuoChaoGao_Kuan = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_ZuoChaoGao_PoDu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_YouChaoGao = New garmeria.CustomDataGridView
        Me.DGV_YouChaoGao_XuHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_YouChaoGao_ZhuangHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_YouChaoGao_Kuan = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_YouChaoGao_PoDu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PageBianPo = New System.Windows.Forms.TabPage
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.CustomDGV_ZuoBianPo = New garmeria.CustomDataGridView
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomDGV_YouBianPo = New garmeria.CustomDataGridView
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pageDuanLian = New System.Windows.Forms.TabPage
        Me.DGV_DuanLian = New garmeria.CustomDataGridView
        Me.DGV_DuanLian_XuHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_DuanLian_LaiZhuangHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_DuanLian_QuZhuangHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.PictureBox_ZuoBiaoToZhuangHao = New System.Windows.Forms.PictureBox
        Me.PictureBox_ZhuiPo = New System.Windows.Forms.PictureBox
        Me.PictureBox_DanXianYuan = New System.Windows.Forms.PictureBox
        Me.PictureBox_PiLiangJiSuan = New System.Windows.Forms.PictureBox
        Me.PictureBox_DaDiToSiGong = New System.Windows.Forms.PictureBox
        Me.PictureBox_SuiDongDuanMian = New System.Windows.Forms.PictureBox
        Me.PictureBox_ZhuangHaoToZuoBiao = New System.Windows.Forms.PictureBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Page_ZuoBiao = New System.Windows.Forms.TabPage
        Me.TABZuoBiao_DGV = New garmeria.CustomDataGridView
        Me.TABZuoBiao_DGV_XuHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TABZuoBiao_DGV_ZhaungHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TABZuoBiao_DGV_PianJu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TABZuoBiao_DGV_XieJiaoDu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TABZuoBiao_DGV_X = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TABZuoBiao_DGV_Y = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TABZuoBiao_DGV_H = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TABZuoBiao_DGV_FangWei = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TABZuoBiao_DGV_PingJu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TABZuoBiao_DGV_ToFangWeiJiao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TABZuoBiao_DGV_Note = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TabZuoBiaoToolBut_ZHtoZB = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TabZuoBiaoToolBut_ZBtoZH = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.TabZuoBiaoToolBut_FangYang = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripComboBoxKongZhiDian = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTextBox_KongZi_X = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTextBox_KongZi_Y = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripTextBox_JiaRu = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripTextBox_ReadPoint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.Page_PiLiangJiSuan = New System.Windows.Forms.TabPage
        Me.DataGridView1 = New garmeria.CustomDataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabe_waySTtoEnd = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTbx_StartZhuangHao = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTbx_EndZhuangHao = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTbx_PianJu = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTbx_JianJu = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_PianLianStart = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.Page_SuiDao = New System.Windows.Forms.TabPage
        Me.CustomDataGridView_suiDongOutput = New garmeria.CustomDataGridView
        Me.Page_SuiDong_DGV_OutXuHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_OutX = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_OutY = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_OutH = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_OutChao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_OutQian = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_OutZhuangHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_OutPianJu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_OutDiBuGao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomDataGridView_suiDongInput = New garmeria.CustomDataGridView
        Me.Page_SuiDong_DGV_XueHao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_QiX = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_QiY = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_QiFangWei = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_QiR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_ZhongR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Page_SuiDong_DGV_XianChang = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripSuiDong = New System.Windows.Forms.ToolStrip
        Me.ToolStripSuiDong_InputOrCal = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSuiDong_SsaveDuanMian = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSuiDong_ReadDuanMian = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSuiDong_selectXianLu = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_DongToXian = New System.Windows.Forms.ToolStripButton
        Me.ToolStripTextBox_DongToXian = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSuiDong_ReadSiCeDian = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSuiDong_CalDuanMian = New System.Windows.Forms.ToolStripButton
        Me.Page_ZuiPo = New System.Windows.Forms.TabPage
        Me.CustomDataGridView_ZhuiPo = New garmeria.CustomDataGridView
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel25 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTBX_ZhuiPo_YuanXingX = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel26 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTBX_ZhuiPo_YuanXingY = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel27 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTBX_ZhuiPo_YuanXingH = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel28 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTBX_ZhuiPo_ab = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel29 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTBX_ZhuiPo_am = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel30 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTBX_ZhuiPo_aDu = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel31 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTBX_ZhuiPo_aFen = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel32 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTBX_ZhuiPo_aMiao = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel33 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripTBX_ZhuiPo_Cal = New System.Windows.Forms.ToolStripButton
        Me.Page_DanXianYuan = New System.Windows.Forms.TabPage
        Me.DataGridVieW_Page_DanXianYuan = New garmeria.CustomDataGridView
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Colum3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip_Page_DanDianYuan = New System.Windows.Forms.ToolStrip
        Me.ToolStrip_Page_DanDianYuan_QieHuan = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel16 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStrip_Page_DanDianYuan_QidianX = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel17 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStrip_Page_DanDianYuan_QidianY = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel18 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStrip_Page_DanDianYuan_QidianR = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel19 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStrip_Page_DanDianYuan_ZhongDianR = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel23 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStrip_Page_DanDianYuan_QidianDu = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel22 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStrip_Page_DanDianYuan_QidianFen = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel21 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStrip_Page_DanDianYuan_QidianMiao = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel20 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel24 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStrip_Page_DanDianYuan_QidianChang = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStrip_Page_DanDianYuan_ReadData = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStrip_Page_DanDianYuan_Cal = New System.Windows.Forms.ToolStripButton
        Me.Page_PolAndRec = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.BtnClear = New System.Windows.Forms.Button
        Me.BtnZuoBianPol = New System.Windows.Forms.Button
        Me.BtnZuoBianRec = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TxtQianDianY = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtQianDianX = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtFanngMiao = New System.Windows.Forms.TextBox
        Me.TxtFanngfen = New System.Windows.Forms.TextBox
        Me.txtPingJu = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtFanngDu = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TxtAY = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtAX = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Page_DaDitoSiGong = New System.Windows.Forms.TabPage
        Me.CustomDataGridView_DaDiToSiGong = New garmeria.CustomDataGridView
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomDataGridView_DaDiToSiGong_zuanX = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomDataGridView_DaDiToSiGong_zuanY = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomDataGridView_DaDiToSiGong_JieGuoX = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomDataGridView_DaDiToSiGong_JieGuoY = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip_DaDiTOSiGong = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton_dadiOrSiGong = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripCBXdaditosigong_dianOrAngle = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel8 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripdaditosigong_QiDianX = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel9 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripdaditosigong_QiDianY = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel10 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripdaditosigong_QianDianX = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel11 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripdaditosigong_QianDianY = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel12 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripdaditosigong_FangWuiDu = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel13 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripdaditosigong_FangWuiFen = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel14 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripdaditosigong_FangWuiMiao = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel15 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripCBXdaditosigong_ReadData = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripCBXdaditosigong_Cal = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip
        Me.NewGreactWay = New System.Windows.Forms.ToolStripButton
        Me.OpenOldWay = New System.Windows.Forms.ToolStripButton
        Me.SaveCurrentWayToolStrip = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.RightClickMenu.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStripContainer1.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PalJiShuanFangFa.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.PnlBianPo.SuspendLayout()
        Me.PnlJiaKuan.SuspendLayout()
        Me.PnlCaoGao.SuspendLayout()
        Me.PnlLuMianCanSu.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabCnlXianLuCanSu.SuspendLayout()
        Me.pagePingJiaoDian.SuspendLayout()
        CType(Me.DGV_PingJiaoDian, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageXianYuan.SuspendLayout()
        CType(Me.DGV_XianYuan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageSuJiaoDian.SuspendLayout()
        CType(Me.DGV_SuQuXian, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageChaoGao.SuspendLayout()
        Me.SplitContainer6.Panel1.SuspendLayout()
        Me.SplitContainer6.Panel2.SuspendLayout()
        Me.SplitContainer6.SuspendLayout()
        CType(Me.DGV_ZuoChaoGao, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_YouChaoGao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageBianPo.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.CustomDGV_ZuoBianPo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomDGV_YouBianPo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDuanLian.SuspendLayout()
        CType(Me.DGV_DuanLian, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.PictureBox_ZuoBiaoToZhuangHao, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_ZhuiPo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_DanXianYuan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_PiLiangJiSuan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_DaDiToSiGong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SuiDongDuanMian, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_ZhuangHaoToZuoBiao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.Page_ZuoBiao.SuspendLayout()
        CType(Me.TABZuoBiao_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Page_PiLiangJiSuan.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.Page_SuiDao.SuspendLayout()
        CType(Me.CustomDataGridView_suiDongOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomDataGridView_suiDongInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripSuiDong.SuspendLayout()
        Me.Page_ZuiPo.SuspendLayout()
        CType(Me.CustomDataGridView_ZhuiPo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip3.SuspendLayout()
        Me.Page_DanXianYuan.SuspendLayout()
        CType(Me.DataGridVieW_Page_DanXianYuan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip_Page_DanDianYuan.SuspendLayout()
        Me.Page_PolAndRec.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Page_DaDitoSiGong.SuspendLayout()
        CType(Me.CustomDataGridView_DaDiToSiGong, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip_DaDiTOSiGong.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.SuspendLayout()
        '
        'RightClickMenu
        '
        Me.RightClickMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RightClickMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RightClickMenu_Clar, Me.RightClickMenu_DelLastRow, Me.RightClickMenu_AddRow, Me.RightClickMenu_CopyCell, Me.RightClickMenu_PasteCell, Me.RightClickMenu_DataOutToExcel})
        Me.RightClickMenu.Name = "RightClickMenu"
        Me.RightClickMenu.Size = New System.Drawing.Size(167, 136)
        '
        'RightClickMenu_Clar
        '
        Me.RightClickMenu_Clar.Name = "RightClickMenu_Clar"
        Me.RightClickMenu_Clar.Size = New System.Drawing.Size(166, 22)
        Me.RightClickMenu_Clar.Text = "清空表格"
        '
        'RightClickMenu_DelLastRow
        '
        Me.RightClickMenu_DelLastRow.Name = "RightClickMenu_DelLastRow"
        Me.RightClickMenu_DelLastRow.Size = New System.Drawing.Size(166, 22)
        Me.RightClickMenu_DelLastRow.Text = "删除最后一行"
        '
        'RightClickMenu_AddRow
        '
        Me.RightClickMenu_AddRow.Name = "RightClickMenu_AddRow"
        Me.RightClickMenu_AddRow.Size = New System.Drawing.Size(166, 22)
        Me.RightClickMenu_AddRow.Text = "增加一行"
        '
        'RightClickMenu_CopyCell
        '
        Me.RightClickMenu_CopyCell.Name = "RightClickMenu_CopyCell"
        Me.RightClickMenu_CopyCell.Size = New System.Drawing.Size(166, 22)
        Me.RightClickMenu_CopyCell.Text = "复制当前单元格"
        '
        'RightClickMenu_PasteCell
        '
        Me.RightClickMenu_PasteCell.Name = "RightClickMenu_PasteCell"
        Me.RightClickMenu_PasteCell.Size = New System.Drawing.Size(166, 22)
        Me.RightClickMenu_PasteCell.Text = "粘贴到当前单元格"
        '
        'RightClickMenu_DataOutToExcel
        '
        Me.RightClickMenu_DataOutToExcel.Name = "RightClickMenu_DataOutToExcel"
        Me.RightClickMenu_DataOutToExcel.Size = New System.Drawing.Size(166, 22)
        Me.RightClickMenu_DataOutToExcel.Text = "表格输出到Excel"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolWayCal, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(814, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolNewWay, Me.ToolPingJiaoDian, Me.ToolXianYuan, Me.ToolSuJiaoDian, Me.ToolChaoGao, Me.toolStripSeparator2, Me.ToolOpenOldWay, Me.ToolSaveCurrentWay, Me.ToolSaveAsCurrentWay, Me.toolStripSeparator3, Me.ToolExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.FileToolStripMenuItem.Text = "文件(&F)"
        '
        'ToolNewWay
        '
        Me.ToolNewWay.Image = CType(resources.GetObject("ToolNewWay.Image"), System.Drawing.Image)
        Me.ToolNewWay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolNewWay.Name = "ToolNewWay"
        Me.ToolNewWay.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ToolNewWay.Size = New System.Drawing.Size(213, 22)
        Me.ToolNewWay.Text = "新建线路(&N)"
        '
        'ToolPingJiaoDian
        '
        Me.ToolPingJiaoDian.Name = "ToolPingJiaoDian"
        Me.ToolPingJiaoDian.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ToolPingJiaoDian.Size = New System.Drawing.Size(213, 22)
        Me.ToolPingJiaoDian.Text = "读入平交点数据(&P)"
        '
        'ToolXianYuan
        '
        Me.ToolXianYuan.Name = "ToolXianYuan"
        Me.ToolXianYuan.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ToolXianYuan.Size = New System.Drawing.Size(213, 22)
        Me.ToolXianYuan.Text = "读线元数据(&X)"
        '
        'ToolSuJiaoDian
        '
        Me.ToolSuJiaoDian.Name = "ToolSuJiaoDian"
        Me.ToolSuJiaoDian.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ToolSuJiaoDian.Size = New System.Drawing.Size(213, 22)
        Me.ToolSuJiaoDian.Text = "读竖交点数据(&S)"
        '
        'ToolChaoGao
        '
        Me.ToolChaoGao.Name = "ToolChaoGao"
        Me.ToolChaoGao.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ToolChaoGao.Size = New System.Drawing.Size(213, 22)
        Me.ToolChaoGao.Text = "读超高数据(&C)"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(210, 6)
        '
        'ToolOpenOldWay
        '
        Me.ToolOpenOldWay.Image = CType(resources.GetObject("ToolOpenOldWay.Image"), System.Drawing.Image)
        Me.ToolOpenOldWay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolOpenOldWay.Name = "ToolOpenOldWay"
        Me.ToolOpenOldWay.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ToolOpenOldWay.Size = New System.Drawing.Size(213, 22)
        Me.ToolOpenOldWay.Text = "打开原有线路(&O)"
        '
        'ToolSaveCurrentWay
        '
        Me.ToolSaveCurrentWay.Image = CType(resources.GetObject("ToolSaveCurrentWay.Image"), System.Drawing.Image)
        Me.ToolSaveCurrentWay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolSaveCurrentWay.Name = "ToolSaveCurrentWay"
        Me.ToolSaveCurrentWay.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ToolSaveCurrentWay.Size = New System.Drawing.Size(213, 22)
        Me.ToolSaveCurrentWay.Text = "保存当前线路(&S)"
        '
        'ToolSaveAsCurrentWay
        '
        Me.ToolSaveAsCurrentWay.Name = "ToolSaveAsCurrentWay"
        Me.ToolSaveAsCurrentWay.Size = New System.Drawing.Size(213, 22)
        Me.ToolSaveAsCurrentWay.Text = "当前线路另存为(&A)"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(210, 6)
        '
        'ToolExit
        '
        Me.ToolExit.Name = "ToolExit"
        Me.ToolExit.Size = New System.Drawing.Size(213, 22)
        Me.ToolExit.Text = "退出(&X)"
        '
        'ToolWayCal
        '
        Me.ToolWayCal.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalZhangHaoToZuoBiao, Me.CalZuoBiaoToZhangHao, Me.CalPingLiangJiSuan, Me.CalSuiDaoKongZhi, Me.CalWaTian, Me.CalDuanMiaoCeLiang, Me.CalZhuiPo, Me.CalDanXianYuan, Me.CalZiJiaoToJiZuoBiao, Me.CalDaDiToSiGong})
        Me.ToolWayCal.Name = "ToolWayCal"
        Me.ToolWayCal.Size = New System.Drawing.Size(59, 20)
        Me.ToolWayCal.Text = "计算(&C)"
        '
        'CalZhangHaoToZuoBiao
        '
        Me.CalZhangHaoToZuoBiao.Name = "CalZhangHaoToZuoBiao"
        Me.CalZhangHaoToZuoBiao.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.CalZhangHaoToZuoBiao.Size = New System.Drawing.Size(207, 22)
        Me.CalZhangHaoToZuoBiao.Text = "桩号计算坐标(&Z)"
        '
        'CalZuoBiaoToZhangHao
        '
        Me.CalZuoBiaoToZhangHao.Name = "CalZuoBiaoToZhangHao"
        Me.CalZuoBiaoToZhangHao.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.CalZuoBiaoToZhangHao.Size = New System.Drawing.Size(207, 22)
        Me.CalZuoBiaoToZhangHao.Text = "坐标反算桩号(&F)"
        '
        'CalPingLiangJiSuan
        '
        Me.CalPingLiangJiSuan.Name = "CalPingLiangJiSuan"
        Me.CalPingLiangJiSuan.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.CalPingLiangJiSuan.Size = New System.Drawing.Size(207, 22)
        Me.CalPingLiangJiSuan.Text = "批量计算坐标(&P)"
        '
        'CalSuiDaoKongZhi
        '
        Me.CalSuiDaoKongZhi.Name = "CalSuiDaoKongZhi"
        Me.CalSuiDaoKongZhi.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.CalSuiDaoKongZhi.Size = New System.Drawing.Size(207, 22)
        Me.CalSuiDaoKongZhi.Text = "隧道超欠控制(&S)"
        '
        'CalWaTian
        '
        Me.CalWaTian.Name = "CalWaTian"
        Me.CalWaTian.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.CalWaTian.Size = New System.Drawing.Size(207, 22)
        Me.CalWaTian.Text = "挖填边坡控制(&B)"
        '
        'CalDuanMiaoCeLiang
        '
        Me.CalDuanMiaoCeLiang.Name = "CalDuanMiaoCeLiang"
        Me.CalDuanMiaoCeLiang.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.CalDuanMiaoCeLiang.Size = New System.Drawing.Size(207, 22)
        Me.CalDuanMiaoCeLiang.Text = "线路断面测量(&D)"
        '
        'CalZhuiPo
        '
        Me.CalZhuiPo.Name = "CalZhuiPo"
        Me.CalZhuiPo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.CalZhuiPo.Size = New System.Drawing.Size(207, 22)
        Me.CalZhuiPo.Text = "锥坡计算    (&T)"
        '
        'CalDanXianYuan
        '
        Me.CalDanXianYuan.Name = "CalDanXianYuan"
        Me.CalDanXianYuan.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CalDanXianYuan.Size = New System.Drawing.Size(207, 22)
        Me.CalDanXianYuan.Text = "单线元计算  (&X)"
        '
        'CalZiJiaoToJiZuoBiao
        '
        Me.CalZiJiaoToJiZuoBiao.Name = "CalZiJiaoToJiZuoBiao"
        Me.CalZiJiaoToJiZuoBiao.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.CalZiJiaoToJiZuoBiao.Size = New System.Drawing.Size(207, 22)
        Me.CalZiJiaoToJiZuoBiao.Text = "直角<->极坐标(&R)"
        '
        'CalDaDiToSiGong
        '
        Me.CalDaDiToSiGong.Name = "CalDaDiToSiGong"
        Me.CalDaDiToSiGong.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.CalDaDiToSiGong.Size = New System.Drawing.Size(207, 22)
        Me.CalDaDiToSiGong.Text = "大地<->施工(&L)"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.MainHelpToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.HelpToolStripMenuItem.Text = "帮助(&H)"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.AboutToolStripMenuItem.Text = "关于(&A)..."
        '
        'MainHelpToolStripMenuItem
        '
        Me.MainHelpToolStripMenuItem.Name = "MainHelpToolStripMenuItem"
        Me.MainHelpToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.MainHelpToolStripMenuItem.Text = "帮助主题(&H)"
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.BottomToolStripPanel
        '
        Me.ToolStripContainer1.BottomToolStripPanel.Controls.Add(Me.StatusStrip1)
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.SplitContainer1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(814, 579)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(814, 650)
        Me.ToolStripContainer1.TabIndex = 4
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip4)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusJisuanZuHe, Me.ToolStripStatusLabel1, Me.ToolStripStatusJisuanZehe})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(814, 22)
        Me.StatusStrip1.TabIndex = 0
        '
        'ToolStripStatusJisuanZuHe
        '
        Me.ToolStripStatusJisuanZuHe.Name = "ToolStripStatusJisuanZuHe"
        Me.ToolStripStatusJisuanZuHe.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusJisuanZehe
        '
        Me.ToolStripStatusJisuanZehe.Name = "ToolStripStatusJisuanZehe"
        Me.ToolStripStatusJisuanZehe.Size = New System.Drawing.Size(77, 17)
        Me.ToolStripStatusJisuanZehe.Text = "当前计算组合"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer4)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(814, 579)
        Me.SplitContainer1.SplitterDistance = 282
        Me.SplitContainer1.TabIndex = 16
        '
        'SplitContainer4
        '
        Me.SplitContainer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SplitContainer4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SplitContainer4.Panel2.Controls.Add(Me.TabCnlXianLuCanSu)
        Me.SplitContainer4.Size = New System.Drawing.Size(814, 282)
        Me.SplitContainer4.SplitterDistance = 210
        Me.SplitContainer4.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(206, 278)
        Me.Panel1.TabIndex = 16
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.GroupBox1)
        Me.GroupBox4.Controls.Add(Me.GroupBox3)
        Me.GroupBox4.Controls.Add(Me.GroupBox2)
        Me.GroupBox4.Location = New System.Drawing.Point(31, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(241, 343)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PalJiShuanFangFa)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(227, 54)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "计算方法"
        '
        'PalJiShuanFangFa
        '
        Me.PalJiShuanFangFa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PalJiShuanFangFa.Controls.Add(Me.RdnXianYuanFa)
        Me.PalJiShuanFangFa.Controls.Add(Me.RdnJiaoDianFa)
        Me.PalJiShuanFangFa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PalJiShuanFangFa.Location = New System.Drawing.Point(3, 17)
        Me.PalJiShuanFangFa.Name = "PalJiShuanFangFa"
        Me.PalJiShuanFangFa.Size = New System.Drawing.Size(221, 34)
        Me.PalJiShuanFangFa.TabIndex = 9
        '
        'RdnXianYuanFa
        '
        Me.RdnXianYuanFa.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnXianYuanFa.Location = New System.Drawing.Point(125, 5)
        Me.RdnXianYuanFa.Name = "RdnXianYuanFa"
        Me.RdnXianYuanFa.Size = New System.Drawing.Size(74, 22)
        Me.RdnXianYuanFa.TabIndex = 1
        Me.RdnXianYuanFa.Text = "线元法"
        '
        'RdnJiaoDianFa
        '
        Me.RdnJiaoDianFa.Checked = True
        Me.RdnJiaoDianFa.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnJiaoDianFa.Location = New System.Drawing.Point(16, 5)
        Me.RdnJiaoDianFa.Name = "RdnJiaoDianFa"
        Me.RdnJiaoDianFa.Size = New System.Drawing.Size(77, 22)
        Me.RdnJiaoDianFa.TabIndex = 0
        Me.RdnJiaoDianFa.TabStop = True
        Me.RdnJiaoDianFa.Text = "交点法"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PnlBianPo)
        Me.GroupBox3.Controls.Add(Me.PnlJiaKuan)
        Me.GroupBox3.Controls.Add(Me.PnlCaoGao)
        Me.GroupBox3.Controls.Add(Me.PnlLuMianCanSu)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 136)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(227, 200)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "公路属性"
        '
        'PnlBianPo
        '
        Me.PnlBianPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlBianPo.Controls.Add(Me.RdnSouDongBianPo)
        Me.PnlBianPo.Controls.Add(Me.RdnZiDongBianPo)
        Me.PnlBianPo.Location = New System.Drawing.Point(3, 11)
        Me.PnlBianPo.Name = "PnlBianPo"
        Me.PnlBianPo.Size = New System.Drawing.Size(221, 44)
        Me.PnlBianPo.TabIndex = 8
        Me.PnlBianPo.Visible = False
        '
        'RdnSouDongBianPo
        '
        Me.RdnSouDongBianPo.Checked = True
        Me.RdnSouDongBianPo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnSouDongBianPo.Location = New System.Drawing.Point(26, 23)
        Me.RdnSouDongBianPo.Name = "RdnSouDongBianPo"
        Me.RdnSouDongBianPo.Size = New System.Drawing.Size(185, 18)
        Me.RdnSouDongBianPo.TabIndex = 1
        Me.RdnSouDongBianPo.TabStop = True
        Me.RdnSouDongBianPo.Text = "手动输入线路上变坡断面要素"
        '
        'RdnZiDongBianPo
        '
        Me.RdnZiDongBianPo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnZiDongBianPo.Location = New System.Drawing.Point(25, 3)
        Me.RdnZiDongBianPo.Name = "RdnZiDongBianPo"
        Me.RdnZiDongBianPo.Size = New System.Drawing.Size(192, 19)
        Me.RdnZiDongBianPo.TabIndex = 0
        Me.RdnZiDongBianPo.Text = "由交点自动计算变坡断面要素"
        '
        'PnlJiaKuan
        '
        Me.PnlJiaKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlJiaKuan.Controls.Add(Me.RdnGaoCiJiaKuan)
        Me.PnlJiaKuan.Controls.Add(Me.RdnXianXingJiaoKuan)
        InitializeRouteTablesLayout()
        InitializeStationCoordinatesLayout()
        InitializeTunnelAndConeSlopeLayout()
        InitializeSiteCoordinatesLayout()
    End Sub

End Class
End Namespace
