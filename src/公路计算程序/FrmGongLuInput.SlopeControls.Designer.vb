Option Strict Off
Option Explicit On
Namespace 公路计算程序
Partial Class FrmGongLuInput
	Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码" 
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents CmbChaoGaoZuo As System.Windows.Forms.ComboBox
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents PageBianPo As System.Windows.Forms.TabPage
	Friend WithEvents Panel7 As System.Windows.Forms.Panel
	Friend WithEvents TxtZuoBianPoLicheng As System.Windows.Forms.TextBox
	Friend WithEvents Label43 As System.Windows.Forms.Label
	Friend WithEvents TxtZuoPoDuanMianPingJu As System.Windows.Forms.TextBox
	Friend WithEvents Label49 As System.Windows.Forms.Label
	Friend WithEvents TxtZuoPoDuanMianGaoCha As System.Windows.Forms.TextBox
	Friend WithEvents Label48 As System.Windows.Forms.Label
	Friend WithEvents CbmZuoBianPoDuanMian As System.Windows.Forms.ComboBox
	Friend WithEvents Label45 As System.Windows.Forms.Label
	Friend WithEvents Label46 As System.Windows.Forms.Label
	Friend WithEvents Label55 As System.Windows.Forms.Label
	Friend WithEvents BtmZuoBianPoLast As System.Windows.Forms.Button
	Friend WithEvents BtmZuoPoDuanMianNext As System.Windows.Forms.Button
	Friend WithEvents BtmZuoPoDuanMianLast As System.Windows.Forms.Button
	Friend WithEvents BtmZuoBianPoNext As System.Windows.Forms.Button
	Friend WithEvents Panel8 As System.Windows.Forms.Panel
	Friend WithEvents BtmYouBianPoNext As System.Windows.Forms.Button
	Friend WithEvents BtmYouBianPoLast As System.Windows.Forms.Button
	Friend WithEvents Label44 As System.Windows.Forms.Label
	Friend WithEvents TxtYouBianPoLicheng As System.Windows.Forms.TextBox
	Friend WithEvents Label56 As System.Windows.Forms.Label
	Friend WithEvents Label57 As System.Windows.Forms.Label
	Friend WithEvents MnuZuoBiaoZF As System.Windows.Forms.MenuItem
    Public WithEvents mainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents MnuHelp As System.Windows.Forms.MenuItem
	Friend WithEvents MnuAbout1 As System.Windows.Forms.MenuItem
	Friend WithEvents CbmYouBianPoDuanMian As System.Windows.Forms.ComboBox
	Friend WithEvents Label50 As System.Windows.Forms.Label
	Friend WithEvents Label51 As System.Windows.Forms.Label
	Friend WithEvents Label52 As System.Windows.Forms.Label
	Friend WithEvents Label54 As System.Windows.Forms.Label
	Friend WithEvents BtmYouPoDuanMianNext As System.Windows.Forms.Button
	Friend WithEvents BtmYouPoDuanMianLast As System.Windows.Forms.Button
	Friend WithEvents TxtYouPoDuanMianPingJu As System.Windows.Forms.TextBox
	Friend WithEvents TxtYouPoDuanMianGaoCha As System.Windows.Forms.TextBox
	Friend WithEvents CmbYouBianPo As System.Windows.Forms.ComboBox
	Friend WithEvents Label60 As System.Windows.Forms.Label
	Friend WithEvents Label61 As System.Windows.Forms.Label
	Friend WithEvents CmbZuoBianPo As System.Windows.Forms.ComboBox
	Friend WithEvents Label58 As System.Windows.Forms.Label
	Friend WithEvents Label59 As System.Windows.Forms.Label
	Friend WithEvents Label53 As System.Windows.Forms.Label
	Friend WithEvents CmbZuoDuanMiaoGeShi As System.Windows.Forms.ComboBox
	Friend WithEvents Label47 As System.Windows.Forms.Label
	Friend WithEvents CmbYouDuanMiaoGeShi As System.Windows.Forms.ComboBox
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Friend WithEvents PnlJiaKuan As System.Windows.Forms.Panel
	Friend WithEvents RdnGaoCiJiaKuan As System.Windows.Forms.RadioButton
	Friend WithEvents RdnXianXingJiaoKuan As System.Windows.Forms.RadioButton
	Friend WithEvents PnlCaoGao As System.Windows.Forms.Panel
	Friend WithEvents RdnGaoCiChaoGao As System.Windows.Forms.RadioButton
	Friend WithEvents RdnXianXingChaoGao As System.Windows.Forms.RadioButton
#End Region
End Class
End Namespace
