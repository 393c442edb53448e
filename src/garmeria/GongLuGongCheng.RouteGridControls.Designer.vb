Namespace garmeria
Partial Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripLabel32 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTBX_ZhuiPo_aMiao As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel33 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTBX_ZhuiPo_Cal As System.Windows.Forms.ToolStripButton
    Friend WithEvents CustomDataGridView_ZhuiPo As CustomDataGridView
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomDGV_ZuoBianPo As CustomDataGridView
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomDGV_YouBianPo As CustomDataGridView
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_SuQuXian As CustomDataGridView
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_PingJiaoDian As CustomDataGridView
    Friend WithEvents DGV_XianYuan As CustomDataGridView
    Friend WithEvents DGV_ZuoChaoGao As CustomDataGridView
    Friend WithEvents DGV_YouChaoGao As CustomDataGridView
    Friend WithEvents DGV_DuanLian As CustomDataGridView
    Friend WithEvents TABZuoBiao_DGV As CustomDataGridView
    Friend WithEvents DataGridView1 As CustomDataGridView
    Friend WithEvents RightClickMenu_Clar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox_ZuoBiaoToZhuangHao As System.Windows.Forms.PictureBox
    Friend WithEvents DGV_XianYuan_XuHao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_XianYuan_QiZhuangHao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_XianYuan_QiX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_XianYuan_QiY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_XianYuan_QiFangWei As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_XianYuan_QiR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_XianYuan_ZhongR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_XianYuan_Chang As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
