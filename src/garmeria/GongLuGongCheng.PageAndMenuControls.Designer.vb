Namespace garmeria
Partial Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    Friend WithEvents CalDuanMiaoCeLiang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalSuiDaoKongZhi As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusJisuanZuHe As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusJisuanZehe As System.Windows.Forms.ToolStripStatusLabel

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents RightClickMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RightClickMenu_DelLastRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightClickMenu_CopyCell As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightClickMenu_PasteCell As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightClickMenu_AddRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightClickMenu_DataOutToExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabCnlXianLuCanSu As System.Windows.Forms.TabControl

    Friend WithEvents pagePingJiaoDian As System.Windows.Forms.TabPage
    '线元
    Friend WithEvents PageXianYuan As System.Windows.Forms.TabPage
    '竖曲线
    Friend WithEvents PageSuJiaoDian As System.Windows.Forms.TabPage

    '超高
    Friend WithEvents PageChaoGao As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer6 As System.Windows.Forms.SplitContainer
    Friend WithEvents DGV_ZuoChaoGao_XuHao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_ZuoChaoGao_ZhuangHao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_ZuoChaoGao_Kuan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_ZuoChaoGao_PoDu As System.Windows.Forms.DataGridViewTextBoxColumn

    '变坡
    Friend WithEvents PageBianPo As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    '断链
    Friend WithEvents pageDuanLian As System.Windows.Forms.TabPage
    Friend WithEvents DGV_DuanLian_XuHao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_DuanLian_LaiZhuangHao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_DuanLian_QuZhuangHao As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl

    Friend WithEvents Page_ZuoBiao As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TabZuoBiaoToolBut_ZHtoZB As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabZuoBiaoToolBut_ZBtoZH As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabZuoBiaoToolBut_FangYang As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripComboBoxKongZhiDian As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox_KongZi_X As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox_KongZi_Y As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripTextBox_JiaRu As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTextBox_ReadPoint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator

    '批量计算
    Friend WithEvents Page_PiLiangJiSuan As System.Windows.Forms.TabPage

    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
End Class
End Namespace
