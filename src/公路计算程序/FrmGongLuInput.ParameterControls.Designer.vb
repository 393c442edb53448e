Namespace 公路计算程序
Partial Class FrmGongLuInput
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtXianYuanZhongR As System.Windows.Forms.TextBox
    Friend WithEvents TxtXianYuanQiDianZhuangHao As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtXianyuanLs As System.Windows.Forms.TextBox
    Friend WithEvents BtnXianYuanNext As System.Windows.Forms.Button
    Friend WithEvents pageXianLuCanSu As System.Windows.Forms.TabPage
    Friend WithEvents PalLuCanShu As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents PnlLuMianCanSu As System.Windows.Forms.Panel
    Friend WithEvents TxtLuJianPo As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LBILuJianKuan As System.Windows.Forms.Label
    Friend WithEvents YaoSuLuJianKuan As System.Windows.Forms.TextBox
    Friend WithEvents TxtLuMianKuan As System.Windows.Forms.TextBox
    Friend WithEvents LBILuMianPo As System.Windows.Forms.Label
    Friend WithEvents LbiLuMianKuan As System.Windows.Forms.Label
    Friend WithEvents YaoSuLuMianKuan As System.Windows.Forms.TextBox
    Friend WithEvents RdnNeiBianZhuan As System.Windows.Forms.RadioButton
    Friend WithEvents RdnZongXingZhuan As System.Windows.Forms.RadioButton
    Friend WithEvents PalJiShuanFangDa As System.Windows.Forms.Panel
    Friend WithEvents RdnJiaoDianFa As System.Windows.Forms.RadioButton
    Friend WithEvents RdnXianYuanFa As System.Windows.Forms.RadioButton
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtQiDianFangWei As System.Windows.Forms.TextBox
    Friend WithEvents BtnLast As System.Windows.Forms.Button
    Friend WithEvents BtnXianYuanLast As System.Windows.Forms.Button
    Friend WithEvents BtnSuQuXianLast As System.Windows.Forms.Button
    Friend WithEvents PnlBianPo As System.Windows.Forms.Panel
    Friend WithEvents RdnSouDongBianPo As System.Windows.Forms.RadioButton
    Friend WithEvents RdnZiDongBianPo As System.Windows.Forms.RadioButton
    Friend WithEvents PlnSuJiaoDian As System.Windows.Forms.Panel
    Friend WithEvents PnlChaoGaoYuanSu As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents BtmChaoGaoYouLast As System.Windows.Forms.Button
    Friend WithEvents BtmChaoGaoYouNext As System.Windows.Forms.Button
    Friend WithEvents TxtChaoGaoYouPoDu As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TxtChaoGaoYouLuKuan As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TxtChaoGaoYouLiCheng As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents CmbChaoGaoYou As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents BtmChaoGaoZuoLast As System.Windows.Forms.Button
    Friend WithEvents BtmChaoGaoZuoNext As System.Windows.Forms.Button
    Friend WithEvents TxtChaoGaoZuoPoDu As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TxtChaoGaoZuoLuKuan As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TxtChaoGaoZuoLiCheng As System.Windows.Forms.TextBox
End Class
End Namespace
