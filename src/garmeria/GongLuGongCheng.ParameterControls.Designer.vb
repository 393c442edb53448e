Namespace garmeria
Partial Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    Friend WithEvents RdnXianYuanFa As System.Windows.Forms.RadioButton

    Public WithEvents mainMenu1 As System.Windows.Forms.MainMenu

    Friend WithEvents RdnNeiBianZhuan As System.Windows.Forms.RadioButton

    Friend WithEvents RdnZongXingZhuan As System.Windows.Forms.RadioButton

    Friend WithEvents TxtLuJianPo As System.Windows.Forms.TextBox

    Friend WithEvents Label28 As System.Windows.Forms.Label

    Friend WithEvents LBILuJianKuan As System.Windows.Forms.Label

    Friend WithEvents YaoSuLuJianKuan As System.Windows.Forms.TextBox

    Friend WithEvents TxtLuMianKuan As System.Windows.Forms.TextBox

    Friend WithEvents LBILuMianPo As System.Windows.Forms.Label

    Public WithEvents RdbLuXianWaTian As System.Windows.Forms.RadioButton

    Friend WithEvents Panel6 As System.Windows.Forms.Panel

    Public WithEvents RdbPingMian As System.Windows.Forms.RadioButton

    Public WithEvents RdbPinMianZhongXin As System.Windows.Forms.RadioButton

    Public WithEvents Rdb3D As System.Windows.Forms.RadioButton

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

    Friend WithEvents LbiLuMianKuan As System.Windows.Forms.Label

    Friend WithEvents YaoSuLuMianKuan As System.Windows.Forms.TextBox

    Friend WithEvents PnlLuMianCanSu As System.Windows.Forms.Panel

    Friend WithEvents RdnGaoCiChaoGao As System.Windows.Forms.RadioButton

    Friend WithEvents RdnJiaoDianFa As System.Windows.Forms.RadioButton

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    Friend WithEvents PalJiShuanFangFa As System.Windows.Forms.Panel

    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox

    Friend WithEvents PnlBianPo As System.Windows.Forms.Panel

    Friend WithEvents RdnSouDongBianPo As System.Windows.Forms.RadioButton

    Friend WithEvents RdnZiDongBianPo As System.Windows.Forms.RadioButton

    Friend WithEvents PnlJiaKuan As System.Windows.Forms.Panel

    Friend WithEvents RdnGaoCiJiaKuan As System.Windows.Forms.RadioButton

    Friend WithEvents RdnXianXingJiaoKuan As System.Windows.Forms.RadioButton

    Friend WithEvents PnlCaoGao As System.Windows.Forms.Panel

    Friend WithEvents RdnXianXingChaoGao As System.Windows.Forms.RadioButton

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip

    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolNewWay As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolPingJiaoDian As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolXianYuan As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolSuJiaoDian As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolChaoGao As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents ToolOpenOldWay As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolSaveCurrentWay As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolSaveAsCurrentWay As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents ToolExit As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolWayCal As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents CalZhangHaoToZuoBiao As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents CalZuoBiaoToZhangHao As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents CalPingLiangJiSuan As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
