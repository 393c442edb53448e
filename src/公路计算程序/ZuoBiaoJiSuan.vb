' Designer half of a Windows Forms form that declares its controls and the state fields the rest
' of the form class works with. The controls include result X and Y boxes, a rotation angle split
' into three entry boxes, a tab page of point, height and azimuth inputs with a lock check box,
' and a context menu. Private Double fields hold the form's start point, azimuth, angle and
' distance values. A serial-port object and a port-settings form are created with the form and
' declared WithEvents, so their events can be handled there.
Namespace 公路计算程序
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ZuoBiaoJiSuan
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call (disposing True);
        ' components stays Nothing when the designer added no container components, hence the null
        ' check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both paths so the base form still frees its window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on each control lets event handlers in the other part of this class attach
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents BtmDaDiCal As System.Windows.Forms.Button
    Friend WithEvents TxtResultY As System.Windows.Forms.TextBox
    Friend WithEvents TxtResultX As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    ''' <summary>
    ''' The rotation angle is entered as three separate boxes for degrees, minutes and seconds
    ''' rather than one decimal value.
    ''' </summary>
    Friend WithEvents TxtXuanZuanMiao As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents TxtXuanZuanFen As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TxtXuanZuanDu As System.Windows.Forms.TextBox
    Friend WithEvents BtmSiGongCal As System.Windows.Forms.Button
    Friend WithEvents ChkLock As System.Windows.Forms.CheckBox
    Friend WithEvents TbpZuiPo As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtZhuiPoHo As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TxtZhuiPoYo As System.Windows.Forms.TextBox
    Friend WithEvents TxtZhuiPoXo As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents PalZhuiPo As System.Windows.Forms.Panel
    Friend WithEvents TxtZhuiPoAPo As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents TxtZhuiPoab As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents TxtZhuiPoRePing As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents TxtZhuiPoSiY As System.Windows.Forms.TextBox
    Friend WithEvents TxtZhuiPoSiX As System.Windows.Forms.TextBox
    Friend WithEvents TxtZhuiPoSiH As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents TxtZhuiPoAfangWei As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents BtmZhuiPoCal As System.Windows.Forms.Button
    Friend WithEvents ChkZhuiPoLock As System.Windows.Forms.CheckBox
    Friend WithEvents TxtZhuiPoReGao As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The legacy ContextMenu holds the three MenuItem fields declared below it.
    ''' </summary>
    Friend WithEvents ContextMenuOpenCom As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuOpCom As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDuanKaiquanZhanYi As System.Windows.Forms.MenuItem
    Friend WithEvents MenuCeLiang As System.Windows.Forms.MenuItem

#Region "私有变量,左边"

    Private QiDianX As Double       '起点X坐标
    Private QiDianY As Double       '起点Y坐标
    Private QiDianH As Double       '起点高程
    Private FangWei As Double       '方位角
    ''' <summary>
    ''' The angle is kept as three separate Doubles, matching the three entry boxes.
    ''' </summary>
    Private AngleDu As Double       '夹角度
    Private angleFen As Double      '夹角分
    Private angleMiao As Double     '夹角秒
    Private QianDianX As Double     '前点X坐标
    Private QianDianY As Double     '前点Y坐标
    Private PingJu As Double        '平距

#End Region

    '单条线元
    '当前操作的全站仪端口
    Private WithEvents CurrTotalStation As New TotalStationPort
    Private WithEvents FrmCurrSetPort As New ComSet
    ''' <summary>
    ''' Declared without New, so it stays Nothing until assigned, and any code reading it must
    ''' assign it first.
    ''' </summary>
    Private CurrPortatt As PortAtt
End Class
End Namespace
