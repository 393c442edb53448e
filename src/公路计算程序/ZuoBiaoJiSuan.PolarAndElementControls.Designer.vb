Namespace 公路计算程序
Partial Class ZuoBiaoJiSuan
    Inherits System.Windows.Forms.Form

    Friend WithEvents TbpDanXianYuan As System.Windows.Forms.TabPage
    Friend WithEvents BtnToolXianYuanOK As System.Windows.Forms.Button
    Friend WithEvents PalXieJiao As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtToolXieJIaoMiao As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtToolXieJiaoFen As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtToolXieJiaoDu As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TxtToolXP As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtToolYP As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtToolLS As System.Windows.Forms.TextBox
    Friend WithEvents TxtToolRA As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtTooolRB As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TxtToolJuADian As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtToolPianJu As System.Windows.Forms.TextBox
    Friend WithEvents TxtToolYA As System.Windows.Forms.TextBox
    Friend WithEvents TxtToolXA As System.Windows.Forms.TextBox
    Friend WithEvents PaneFangWei As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtToolFangWeiMiao As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtToolFangWeiFen As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtToolFangweiDu As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RdnFanSuan As System.Windows.Forms.RadioButton
    Friend WithEvents RdnZenSuan As System.Windows.Forms.RadioButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PicLine As System.Windows.Forms.PictureBox
    Friend WithEvents TbPZuoBiaoJiSuan As System.Windows.Forms.TabPage
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents BtnZuoBianPol As System.Windows.Forms.Button
    Friend WithEvents BtnZuoBianRec As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtQianDianY As System.Windows.Forms.TextBox
    Friend WithEvents txtQianDianX As System.Windows.Forms.TextBox
    Friend WithEvents txtPingJu As System.Windows.Forms.TextBox
    Friend WithEvents TxtFanngMiao As System.Windows.Forms.TextBox
    Friend WithEvents TxtFanngfen As System.Windows.Forms.TextBox
    Friend WithEvents TxtFanngDu As System.Windows.Forms.TextBox
    Friend WithEvents TxtAY As System.Windows.Forms.TextBox
    Friend WithEvents TxtAX As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
End Namespace
