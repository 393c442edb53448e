' Implements the coordinate-calculation form of the highway program: a forward computation that
' turns a start point, an azimuth in degrees, minutes and seconds, and a horizontal distance into
' an end point, plus an inverse computation delegated to Cal. Two radio buttons switch the tool
' panel between those modes by toggling which input boxes are enabled. Many text boxes share one
' focus handler that routes their text through InputNum. Closing the form brings FrmGongLuInput
' back.
Option Explicit On
Imports System.Math
Imports System.IO.Ports
Namespace 公路计算程序
Partial Public Class ZuoBiaoJiSuan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two-slot offset buffer that Rec fills; slot 0 is added to the start X and slot 1 to the
    ''' start Y, and it is reused on every forward click.
    ''' </summary>
    Dim Deltaxy(1) As Double
    Private ToolXianYuan As New XianYuan
    Private WithEvents DanXianYuan As New XianYuanLineWay

    ''' <summary>
    ''' The startup state matches the forward-mode radio handler: the skew panel is visible, the
    ''' distance and offset boxes are enabled, and the XP/YP boxes are disabled; Panel8 is also
    ''' disabled here.
    ''' </summary>
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        PalXieJiao.Visible = True
        TxtToolJuADian.Enabled = True
        TxtToolPianJu.Enabled = True
        TxtToolXP.Enabled = False
        TxtToolYP.Enabled = False
        Panel8.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears only the forward-computation inputs and results, not the tool or other panels.
    ''' </summary>
    Private Sub BtnClear_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        TxtAX.Text = ""
        TxtAY.Text = ""
        txtQianDianX.Text = ""
        TxtQianDianY.Text = ""
        TxtFanngDu.Text = ""
        TxtFanngfen.Text = ""
        TxtFanngMiao.Text = ""
        txtPingJu.Text = ""
    End Sub

    ''' <summary>
    ''' The close is not cancelled, so the calling input form is shown again as this one goes away.
    ''' </summary>
    Private Sub ZuoBiaoJiSuan_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        FrmGongLuInput.Show()
    End Sub

    Private Sub BtnZuoBianRec_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZuoBianRec.Click
        '正算函数

        If Not IsNumeric(TxtAX.Text) Then
            MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtAX.Text = ""
            Return
        End If

        If Not IsNumeric(TxtAY.Text) Then
            MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtAY.Text = ""
            Return
        End If

        If Not IsNumeric(TxtFanngDu.Text) Then
            MsgBox("度数需要整值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtFanngDu.Text = ""
            Return
        End If

        If Not IsNumeric(TxtFanngfen.Text) Then
            MsgBox("分数需要整值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtFanngfen.Text = ""
            Return
        End If

        If Not IsNumeric(TxtFanngMiao.Text) Then
            MsgBox("秒数需要整值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtFanngMiao.Text = ""
            Return
        End If

        If Not IsNumeric(txtPingJu.Text) Then
            MsgBox("起点需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            txtPingJu.Text = ""
            Return
        End If

        QiDianX = CDbl(TxtAX.Text)
        QiDianY = CDbl(TxtAY.Text)
        AngleDu = CDbl(TxtFanngDu.Text)
        angleFen = CDbl(TxtFanngfen.Text)
        angleMiao = CDbl(TxtFanngMiao.Text)

        ' Converts degrees, minutes and seconds to decimal degrees; for example, 30° 15' 36" gives
        ' 30 + 15/60 + 36/3600 = 30.26.
        FangWei = AngleDu + angleFen / 60 + angleMiao / 3600
        PingJu = CDbl(txtPingJu.Text)

        ' Distance and azimuth go in, and the X and Y offsets come back in Deltaxy.
        Rec(PingJu, FangWei, Deltaxy)

        ' The end point is the start plus the offset, rounded to four decimal places.
        txtQianDianX.Text = CStr(Math.Round(QiDianX + Deltaxy(0), 4))
        TxtQianDianY.Text = CStr(Math.Round(QiDianY + Deltaxy(1), 4))
    End Sub

    Private Sub BtnZuoBianPol_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZuoBianPol.Click
        '反算函数
        Cal()

    End Sub

    ''' <summary>
    ''' Inverse mode hides the skew panel and swaps which tool inputs can be edited, mirroring
    ''' RdnZenSuan_Click.
    ''' </summary>
    Private Sub RdnFanSuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdnFanSuan.Click
        '选中反算坐标单选按钮时反算坐标法失效
        PalXieJiao.Visible = False
        TxtToolJuADian.Enabled = False
        TxtToolPianJu.Enabled = False

        TxtToolXP.Enabled = True
        TxtToolYP.Enabled = True
    End Sub

    Private Sub RdnZenSuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdnZenSuan.Click
        '选中正算坐标单选按钮时正算坐标法有效
        PalXieJiao.Visible = True
        TxtToolJuADian.Enabled = True
        TxtToolPianJu.Enabled = True

        TxtToolXP.Enabled = False
        TxtToolYP.Enabled = False
    End Sub

    ''' <summary>
    ''' Shares Cal with BtnZuoBianPol, so both buttons run the same inverse computation.
    ''' </summary>
    Private Sub BtnToolXianYuanOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnToolXianYuanOK.Click
        Cal()
    End Sub

    ''' <summary>
    ''' Runs on focus for every listed box and replaces its text with whatever InputNum returns for
    ''' that box.
    ''' </summary>
    Private Sub NumberInput(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAX.GotFocus, TxtAY.GotFocus, TxtFanngDu.GotFocus, TxtFanngfen.GotFocus, TxtFanngMiao.GotFocus, txtPingJu.GotFocus, txtQianDianX.GotFocus, TxtQianDianY.GotFocus, TxtChangeX.GotFocus, TxtChangeY.GotFocus, TxtFirstStartX.GotFocus, TxtFirstStartY.GotFocus, TxtFirstEndX.GotFocus, TxtFirstEndY.GotFocus, TxtToolRA.GotFocus, TxtTooolRB.GotFocus, TxtToolJuADian.GotFocus, TxtToolPianJu.GotFocus, TxtToolYA.GotFocus, TxtToolXA.GotFocus, TxtToolLS.GotFocus, TxtToolXP.GotFocus, TxtToolYP.GotFocus, TxtToolFangWeiMiao.GotFocus, TxtToolFangWeiFen.GotFocus, TxtToolFangweiDu.GotFocus, TxtToolXieJIaoMiao.GotFocus, TxtToolXieJiaoFen.GotFocus, TxtToolXieJiaoDu.GotFocus, TxtZhuiPoSiY.GotFocus, TxtZhuiPoSiX.GotFocus, TxtZhuiPoSiH.GotFocus, TxtZhuiPoAfangWei.GotFocus, TxtZhuiPoHo.GotFocus, TxtZhuiPoYo.GotFocus, TxtZhuiPoXo.GotFocus, TxtZhuiPoAPo.GotFocus, TxtZhuiPoab.GotFocus, TxtXuanZuanMiao.GotFocus, TxtXuanZuanFen.GotFocus, TxtXuanZuanDu.GotFocus
        Dim TempTextBox As New TextBox        '临时文本框类,令所有传递过来的函数都转为TEXTBOX

        TempTextBox = CType(sender, TextBox)
        TempTextBox.Text = InputNum(TempTextBox)           '临时文本框赋值为发生事件控件值
    End Sub

End Class
End Namespace
