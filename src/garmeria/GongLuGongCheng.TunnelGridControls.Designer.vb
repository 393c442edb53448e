Namespace garmeria
Partial Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    Friend WithEvents TABZuoBiao_DGV_XieJiaoDu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TABZuoBiao_DGV_X As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TABZuoBiao_DGV_Y As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TABZuoBiao_DGV_H As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TABZuoBiao_DGV_FangWei As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TABZuoBiao_DGV_PingJu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TABZuoBiao_DGV_ToFangWeiJiao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TABZuoBiao_DGV_Note As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CustomDataGridView_suiDongOutput As garmeria.CustomDataGridView
    Friend WithEvents Page_SuiDong_DGV_OutXuHao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_OutX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_OutY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_OutH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_OutChao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_OutQian As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_OutZhuangHao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_OutPianJu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Page_SuiDong_DGV_OutDiBuGao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomDataGridView_suiDongInput As garmeria.CustomDataGridView
    Friend WithEvents PictureBox_SuiDongDuanMian As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_PiLiangJiSuan As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_DanXianYuan As System.Windows.Forms.PictureBox
    Friend WithEvents CalWaTian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalZhuiPo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalDanXianYuan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalZiJiaoToJiZuoBiao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalDaDiToSiGong As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents NewGreactWay As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenOldWay As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveCurrentWayToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox_ZhuiPo As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel25 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTBX_ZhuiPo_YuanXingX As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel26 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTBX_ZhuiPo_YuanXingY As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel27 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTBX_ZhuiPo_YuanXingH As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel28 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTBX_ZhuiPo_ab As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel29 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTBX_ZhuiPo_am As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel30 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTBX_ZhuiPo_aDu As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel31 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTBX_ZhuiPo_aFen As System.Windows.Forms.ToolStripTextBox
End Class
End Namespace
