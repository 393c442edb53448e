' Declares the controls, per-instance counters, working objects and a public event for a Windows
' Forms input form. Option Explicit On makes every variable need a declaration, so a misspelled
' name fails to compile. The counters and working objects are instance fields, so every method of
' one form instance reads and writes the same values.
Option Explicit On 

Namespace 公路计算程序
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmGongLuInput
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly. WithEvents lets
    ''' methods attach to a control's events with Handles clauses, and assigning a new control to
    ''' the field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CkbDuanLian As System.Windows.Forms.CheckBox
    Friend WithEvents PnlDuanLian As System.Windows.Forms.Panel
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtDuanLianLaoZhuangHao As System.Windows.Forms.TextBox
    Friend WithEvents TxtDuanLianQuZhuangHao As System.Windows.Forms.TextBox
    Friend WithEvents BtnDuanLianLast As System.Windows.Forms.Button
    Friend WithEvents BtnDuanLianNext As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmbDuanLian As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These items use the System.Windows.Forms.MenuItem class, which is hosted by a MainMenu or
    ''' ContextMenu rather than a MenuStrip.
    ''' </summary>
    Friend WithEvents MnuPiLianJiSuan As System.Windows.Forms.MenuItem
    Friend WithEvents MnuSuiDong As System.Windows.Forms.MenuItem
    Friend WithEvents MnuBianPo As System.Windows.Forms.MenuItem
    Friend WithEvents BtnYouLastPoint As System.Windows.Forms.Button
    Friend WithEvents BtnZuoLastPoint As System.Windows.Forms.Button
    Friend WithEvents MnuPingJiaoDian As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuXianYuan As System.Windows.Forms.MenuItem
    Friend WithEvents MnuChaoGao As System.Windows.Forms.MenuItem
    Friend WithEvents MnuSuJiaoDian As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents BtnDelLastPing As System.Windows.Forms.Button
    Friend WithEvents BtnDelLastXianYuan As System.Windows.Forms.Button
    Friend WithEvents BtnDelLastSuJiaoDian As System.Windows.Forms.Button
    Friend WithEvents BtnDelLastDuanLian As System.Windows.Forms.Button
    Friend WithEvents BtnDelLastYouChaoGao As System.Windows.Forms.Button
    Friend WithEvents BtnDelLastZuoChaoGao As System.Windows.Forms.Button
    Friend WithEvents MnuSeJiBianPo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents MenuNewWay As System.Windows.Forms.MenuItem
    Friend WithEvents MnuLuMianGuaXian As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' Dim at class level declares Private fields. Each Long counter starts at 0 when the form is
    ''' created and keeps its value for the life of that instance.
    ''' </summary>
    Dim lngTotalJiaoDian As Long
    Dim lngTotalXianYuan As Long
    Dim lngTotalSuJiaoDian As Long
    Dim lngtotalZuoChaoGao As Long
    Dim lngtotalYouChaoGao As Long
    Dim lngtotalZuoBianPo As Long
    Dim lngtotalYouBianPo As Long
    Dim lngTotalDuanLian As Long
    Dim lngtotalZuoPoDuanMianDian As Long
    Dim lngtotalYouPoDuanMianDian As Long
    ''' <summary>
    ''' Until they are assigned, these fields hold their type's default value, which is Nothing if
    ''' the type is a class.
    ''' </summary>
    Dim LiSiLiChengPoint As LiChengPoint
    Dim LinSiXianYuan As XianYuan
    Dim CurrentZuoDuanMian As BianPoDuanMian
    Dim CurrentYouDuanMian As BianPoDuanMian
    ''' <summary>
    ''' The delegate NeedCheckFaceEventHandler fixes the handler signature. Raising the event when
    ''' no handler is attached does nothing.
    ''' </summary>
    Public Event NeedCheckFace As NeedCheckFaceEventHandler
End Class
End Namespace
