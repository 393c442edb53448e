Namespace garmeria
Partial Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripLabe_waySTtoEnd As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTbx_StartZhuangHao As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTbx_EndZhuangHao As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTbx_PianJu As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel7 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTbx_JianJu As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_PianLianStart As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Page_SuiDao As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripSuiDong As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSuiDong_InputOrCal As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSuiDong_SsaveDuanMian As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSuiDong_ReadDuanMian As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSuiDong_selectXianLu As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSuiDong_ReadSiCeDian As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSuiDong_CalDuanMian As System.Windows.Forms.ToolStripButton
    Friend WithEvents Page_ZuiPo As System.Windows.Forms.TabPage
    Friend WithEvents Page_DanXianYuan As System.Windows.Forms.TabPage
    Friend WithEvents DataGridVieW_Page_DanXianYuan As garmeria.CustomDataGridView
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colum3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStrip_Page_DanDianYuan As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStrip_Page_DanDianYuan_QieHuan As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel16 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip_Page_DanDianYuan_QidianX As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel17 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip_Page_DanDianYuan_QidianY As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel18 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip_Page_DanDianYuan_QidianR As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel19 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip_Page_DanDianYuan_ZhongDianR As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel23 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip_Page_DanDianYuan_QidianDu As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel22 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip_Page_DanDianYuan_QidianFen As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel21 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip_Page_DanDianYuan_QidianMiao As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel20 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel24 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip_Page_DanDianYuan_QidianChang As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip_Page_DanDianYuan_ReadData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
