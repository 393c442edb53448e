Namespace 公路计算程序
Partial Class FrmGongLuInput
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuOpenOldLine As System.Windows.Forms.MenuItem
    Friend WithEvents TxtQidianX As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtQidianY As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtLs1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLs2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtR As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents textLicheng As System.Windows.Forms.TextBox
    Friend WithEvents CmbXuHao As System.Windows.Forms.ComboBox
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents MnuTool As System.Windows.Forms.MenuItem
    Friend WithEvents MnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuZuoBiaoToLicheng As System.Windows.Forms.MenuItem
    Friend WithEvents MnuLiChengToZuoBiao As System.Windows.Forms.MenuItem
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextJiaoDianMing As System.Windows.Forms.TextBox
    Friend WithEvents PnlPingJiaoDian As System.Windows.Forms.Panel
    Friend WithEvents TabCnlXianLuCanSu As System.Windows.Forms.TabControl
    Friend WithEvents pagePingJiaoDian As System.Windows.Forms.TabPage
    Friend WithEvents PageSuJiaoDian As System.Windows.Forms.TabPage
    Friend WithEvents PageChaoGao As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbSujiaoDianXuHao As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtSuQuXiaR As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtSuQiDianGaoCheng As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtSuQiDianLiCheng As System.Windows.Forms.TextBox
    Friend WithEvents MenuSaveCurrentData As System.Windows.Forms.MenuItem
    Friend WithEvents BtnSuQuXianNext As System.Windows.Forms.Button
    Friend WithEvents PageXianYuan As System.Windows.Forms.TabPage
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtPinQuanJiaKuan As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TxtPingQuanChaoGao As System.Windows.Forms.TextBox
    Friend WithEvents PnlXianYuan As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtXianyuanX As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtXianyuanY As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtXianyuanQiR As System.Windows.Forms.TextBox
    Friend WithEvents CmbXianYuanXuHao As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
End Class
End Namespace
