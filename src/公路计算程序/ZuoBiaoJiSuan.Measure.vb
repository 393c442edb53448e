' Runs the form's survey tool calculations and links them to a total station over a serial port.
' Cal reads whichever tab TabControTool shows: tab 0 gives distance and bearing between two
' points, tab 1 builds one curve element from A and either places a point on it or back-computes
' chainage and offset, tab 3 checks a measured point against a cone slope, and tab 2 does nothing.
' The station object reports each reading through GetedCoor, whose handler writes the coordinates
' into the active tab's boxes and then reruns Cal on the UI thread. Port settings come from the
' dialog's PortOK event.
Namespace 公路计算程序
Partial Public Class ZuoBiaoJiSuan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each check shows a message, clears the offending box and returns at the first non-numeric
    ''' entry, so no result box is written unless every input of the branch parses.
    ''' </summary>
    Private Sub Cal()
        Dim AnotherLiCheng As LiChengPoint
        ' In the cone slope branch these three hold the measured X, Y and H.
        Dim XiuZhuDian As Double
        Dim PI As Double
        Dim ZhongDian As Double

        Dim Fangwei1 As Double
        Dim PoDu As Double
        Dim RA As Double
        Dim RB As Double

        Dim dian1 As Dian
        Dim B As Double
        Dim b1 As Double
        Dim h1 As Double
        Dim Re As Double

        Select Case TabControTool.SelectedIndex
            Case 0
                If Not IsNumeric(TxtAX.Text) Then
                    MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtAX.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtAY.Text) Then
                    MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtAY.Text = ""

                    Exit Sub
                End If
                If Not IsNumeric(txtQianDianX.Text) Then
                    MsgBox("前点坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    txtQianDianX.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtQianDianY.Text) Then
                    MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtQianDianY.Text = ""

                    Exit Sub
                End If
                QiDianX = CDbl(TxtAX.Text)
                QiDianY = CDbl(TxtAY.Text)
                QianDianX = CDbl(txtQianDianX.Text)
                QianDianY = CDbl(TxtQianDianY.Text)

                ' The code treats Deltaxy(0) as the distance and Deltaxy(1) as a bearing in
                ' decimal degrees, split below into degrees, minutes and seconds; e.g. 123.5125
                ' gives 123, then 0.5125*60 = 30.75 gives 30, then 0.75*60 = 45 seconds.
                Calculate.Pol(QianDianX - QiDianX, QianDianY - QiDianY, Deltaxy)
                txtPingJu.Text = Math.Round(Deltaxy(0), 6)
                ' Fix truncates toward zero, and the form field FangWei is reused here only to
                ' hold the minutes with their fraction.
                AngleDu = Fix(Deltaxy(1))
                FangWei = (Deltaxy(1) - AngleDu) * 60
                angleFen = Fix(FangWei)
                angleMiao = (FangWei - angleFen) * 60
                TxtFanngDu.Text = AngleDu
                TxtFanngfen.Text = angleFen
                TxtFanngMiao.Text = Math.Round(angleMiao, 2)
            Case 1 '缓和曲线
                If Not IsNumeric(TxtToolRA.Text) Then
                    MsgBox("起点A的半径需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtToolRA.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtTooolRB.Text) Then
                    MsgBox("终点B的半径需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtTooolRB.Text = ""

                    Exit Sub
                End If
                If Not IsNumeric(TxtToolLS.Text) Then
                    MsgBox("线元长需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtToolLS.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtToolXA.Text) Then
                    MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtToolXA.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtToolYA.Text) Then
                    MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtToolYA.Text = ""

                    Exit Sub
                End If
                ' A blank degree, minute or second box is set to 0 before the numeric check, so
                ' only the whole-degree part of a bearing has to be typed.
                If TxtToolFangweiDu.Text = "" Then
                    TxtToolFangweiDu.Text = "0"
                End If

                If Not IsNumeric(TxtToolFangweiDu.Text) Then
                    MsgBox("方位的度数需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtToolFangweiDu.Text = ""
                    Exit Sub
                End If
                If TxtToolFangWeiFen.Text = "" Then
                    TxtToolFangWeiFen.Text = "0"
                End If
                If Not IsNumeric(TxtToolFangWeiFen.Text) Then
                    MsgBox("方位的分值需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtToolFangWeiFen.Text = ""
                    Exit Sub
                End If
                If TxtToolFangWeiMiao.Text = "" Then
                    TxtToolFangWeiMiao.Text = "0"
                End If

                If Not IsNumeric(TxtToolFangWeiMiao.Text) Then
                    MsgBox("方位的秒值需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtToolFangWeiMiao.Text = ""

                    Exit Sub
                End If
                ' With a start chainage of 0, every chainage read from or passed to this element
                ' is the distance from point A; the bearing goes from degrees, minutes and seconds
                ' to radians, e.g. 45°30'00" = 45.5 * pi / 180 ≈ 0.79412.
                With ToolXianYuan
                    .ID = 1
                    .QiDianLiCheng = 0.0R
                    .QiDianQuLvBanJing = CDbl(TxtToolRA.Text)
                    .ZhongDianQulvBanJing = CDbl(TxtTooolRB.Text)
                    .QiDianX = CDbl(TxtToolXA.Text)
                    .QiDianY = CDbl(TxtToolYA.Text)
                    .XianYuanChang = CDbl(TxtToolLS.Text)
                    .QiDianFangWeiHuDu = (CDbl(TxtToolFangweiDu.Text) + CDbl(TxtToolFangWeiFen.Text) / 60 + CDbl(TxtToolFangWeiMiao.Text) / 3600) * 3.14159265358979 / 180
                End With
                ' Both branches below query DanXianYuan, so the element is added before either
                ' runs.
                DanXianYuan.Add(ToolXianYuan)
                ' Inverse case: the point P typed or measured is turned into its distance from A
                ' and its offset from the line.
                If RdnFanSuan.Checked Then
                    If Not IsNumeric(TxtToolXP.Text) Then
                        MsgBox("反算点X坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                        TxtToolXP.Text = ""

                        Exit Sub
                    End If
                    If Not IsNumeric(TxtToolYP.Text) Then
                        MsgBox("反算点Y坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                        TxtToolYP.Text = ""
                        Exit Sub
                    End If
                    AnotherLiCheng = DanXianYuan.GetLiCheng(CDbl(TxtToolXP.Text), CDbl(TxtToolYP.Text), 0)
                    TxtToolJuADian.Text = Math.Round(AnotherLiCheng.Licheng, 4)
                    TxtToolPianJu.Text = Math.Round(AnotherLiCheng.PianJu, 4)

                End If
                ' A separate If, not ElseIf, so this forward case is tested after the inverse
                ' case.
                If RdnZenSuan.Checked Then

                    If Not IsNumeric(TxtToolJuADian.Text) Then
                        MsgBox("距A点长度需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                        TxtToolJuADian.Text = ""
                        Exit Sub
                    End If
                    ' A blank offset becomes "00", which parses as 0 and puts the point on the
                    ' line itself.
                    If TxtToolPianJu.Text = "" Then
                        TxtToolPianJu.Text = "00"
                    End If
                    If Not IsNumeric(TxtToolPianJu.Text) Then
                        MsgBox("距中心距离值需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                        TxtToolPianJu.Text = ""
                        Exit Sub
                    End If
                    ' A blank skew angle defaults to 90 degrees; negative minutes and seconds are
                    ' rejected below, while the degree value may be negative.
                    If TxtToolXieJiaoDu.Text = "" Then
                        TxtToolXieJiaoDu.Text = "90"
                    End If
                    If Not IsNumeric(TxtToolXieJiaoDu.Text) Then
                        MsgBox("方位的度值需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                        TxtToolXieJiaoDu.Text = ""

                        Exit Sub
                    End If
                    If TxtToolXieJiaoFen.Text = "" Then
                        TxtToolXieJiaoFen.Text = "0"
                    End If
                    If Not IsNumeric(TxtToolXieJiaoFen.Text) Then
                        MsgBox("方位的分值需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                        TxtToolXieJiaoFen.Text = ""

                        Exit Sub
                    End If
                    If CDbl(TxtToolXieJiaoFen.Text) < 0 Then
                        MsgBox("朋友，分值有负的吗？^_^!", MsgBoxStyle.Exclamation, "类型错误")
                        TxtToolXieJiaoFen.Text = ""
                        Exit Sub
                    End If
                    If TxtToolXieJIaoMiao.Text = "" Then
                        TxtToolXieJIaoMiao.Text = "0"
                    End If
                    If Not IsNumeric(TxtToolXieJIaoMiao.Text) Then
                        MsgBox("方位的秒值需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                        TxtToolXieJIaoMiao.Text = ""

                        Exit Sub
                    End If
                    If CDbl(TxtToolXieJIaoMiao.Text) < 0 Then
                        MsgBox("朋友，秒值有负的吗？^_^!", MsgBoxStyle.Exclamation, "类型错误")
                        TxtToolXieJIaoMiao.Text = ""

                        Exit Sub
                    End If
                    Fangwei1 = (CDbl(TxtToolXieJiaoDu.Text) + CDbl(TxtToolXieJiaoFen.Text) / 60 + CDbl(TxtToolXieJIaoMiao.Text) / 3600) * 3.14159265358979 / 180
                    ' Forward case: distance from A, offset and skew angle in radians give the
                    ' coordinates written to the P boxes.
                    AnotherLiCheng = DanXianYuan.GetCoordinates(CDbl(TxtToolJuADian.Text), CDbl(TxtToolPianJu.Text), Fangwei1)
                    TxtToolXP.Text = Math.Round(AnotherLiCheng.x, 4)
                    TxtToolYP.Text = Math.Round(AnotherLiCheng.y, 4)
                End If
            Case 2 '合并曲线

            Case 3 '锥坡放样
                If Not IsNumeric(TxtZhuiPoXo.Text) Then
                    MsgBox("锥坡中心坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtZhuiPoXo.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtZhuiPoYo.Text) Then
                    MsgBox("锥坡中心坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtZhuiPoYo.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtZhuiPoHo.Text) Then
                    MsgBox("锥坡中心高程需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtZhuiPoHo.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtZhuiPoab.Text) Then
                    MsgBox("锥坡a、b轴的比值需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtZhuiPoab.Text = ""
                    Exit Sub
                End If

                If Not IsNumeric(TxtZhuiPoAPo.Text) Then
                    MsgBox("锥坡a轴坡度需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtZhuiPoAPo.Text = ""
                    Exit Sub
                End If
                ' The slope is a divisor in the design height formula below, so zero or negative
                ' values are refused.
                If CDbl(TxtZhuiPoAPo.Text) <= 0 Then
                    MsgBox("锥坡a轴坡度应大于0", MsgBoxStyle.Exclamation, "值错误")
                    TxtZhuiPoAPo.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtZhuiPoAfangWei.Text) Then
                    MsgBox("锥坡a轴方位需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtZhuiPoAfangWei.Text = ""
                    Exit Sub
                End If
                If CDbl(TxtZhuiPoAfangWei.Text) <= 0 Then
                    MsgBox("锥坡a轴坡度应大于0", MsgBoxStyle.Exclamation, "值错误")
                    TxtZhuiPoAfangWei.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtZhuiPoSiX.Text) Then
                    MsgBox("实测坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtZhuiPoSiX.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtZhuiPoSiY.Text) Then
                    MsgBox("实测坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtZhuiPoSiY.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtZhuiPoSiH.Text) Then
                    MsgBox("实测坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtZhuiPoSiH.Text = ""
                    Exit Sub
                End If
                QiDianX = CDbl(TxtZhuiPoXo.Text)
                QiDianY = CDbl(TxtZhuiPoYo.Text)
                QiDianH = CDbl(TxtZhuiPoHo.Text)

                Re = CDbl(TxtZhuiPoab.Text)


                PoDu = CDbl(TxtZhuiPoAPo.Text)

                ' Unlike the curve tab, this bearing is one decimal-degree box converted straight
                ' to radians.
                FangWei = Calculate.DegToRad(CDbl(TxtZhuiPoAfangWei.Text))
                XiuZhuDian = CDbl(TxtZhuiPoSiX.Text)
                PI = CDbl(TxtZhuiPoSiY.Text)
                ZhongDian = CDbl(TxtZhuiPoSiH.Text)
                ' Called with the cone centre, the a-axis bearing and the measured X, Y; the X and
                ' Y it returns serve as offsets along the a and b axes in the ellipse formulas
                ' below.
                dian1 = Calculate.DaDiToSiGong(QiDianX, QiDianY, FangWei, XiuZhuDian, PI)
                ' RA scales the b-axis offset by the a:b ratio, giving the elliptic radius
                ' measured on the a-axis slope; RB is the plain plan distance from the centre.
                RA = Math.Pow(dian1.X ^ 2 + (Re ^ 2) * (dian1.Y ^ 2), 0.5)
                RB = Math.Pow((dian1.X ^ 2 + (dian1.Y ^ 2)), 0.5)
                ' B is the plan distance along this ray per unit of drop. E.g. offsets 3 and 4
                ' with ratio 1 and slope 1.5 give RA = RB = 5 and B = 1.5.
                B = RB * PoDu / RA
                ' Plan distance left after subtracting where the measured height would lie on the
                ' surface; continuing the example with centre height 10 and measured height 8, b1
                ' = 5 - 2*1.5 = 2.
                b1 = RB - (QiDianH - ZhongDian) * B
                ' Measured height minus the design surface height H0 - RA/PoDu; in the example 8 -
                ' (10 - 5/1.5) ≈ 1.333.
                h1 = ZhongDian - (QiDianH - RA / PoDu)

                ' A non-negative h1 means the point is at or above the design surface.
                If h1 >= 0 Then
                    Label74.Text = "高"
                Else
                    Label74.Text = "低"

                End If
                ' A non-negative b1 means the point sits at or beyond the radius where its height
                ' meets the surface, so it is marked to move toward the centre.
                If b1 >= 0 Then
                    Label73.Text = "向中移"

                Else
                    Label73.Text = "反中移"

                End If
                TxtZhuiPoReGao.Text = Math.Round(h1, 3)
                TxtZhuiPoRePing.Text = Math.Round(b1, 3)

        End Select


    End Sub


    ''' <summary>
    ''' Modal, so the form waits until the port dialog closes.
    ''' </summary>
    Private Sub MenuOpCom_Click(sender As Object, e As System.EventArgs) Handles MenuOpCom.Click
        FrmCurrSetPort.ShowDialog()
    End Sub

    ''' <summary>
    ''' The settings are stored in CurrPortatt before RecivePoint starts listening with them; the
    ''' dialog is closed only afterwards.
    ''' </summary>
    Private Sub FrmCurrSetPort_PortOK(ByVal NeedOpenPortName As PortAtt) Handles FrmCurrSetPort.PortOK
        CurrPortatt = NeedOpenPortName
        CurrTotalStation.RecivePoint(CurrPortatt)
        FrmCurrSetPort.Close()
    End Sub

    Private Sub MenuDuanKaiquanZhanYi_Click(sender As Object, e As System.EventArgs) Handles MenuDuanKaiquanZhanYi.Click
        CurrTotalStation.Close()
    End Sub

    ''' <summary>
    ''' Routes each reading into the input boxes of the tab now shown; only the cone slope tab takes
    ''' the height, and tab 2 takes nothing.
    ''' </summary>
    Private Sub CurrTotalStation_GetedCoor() Handles CurrTotalStation.GetedCoor
        Select Case TabControTool.SelectedIndex
            Case 0
                SetText(txtQianDianX, CurrTotalStation.MeasCoordinate.X)
                SetText(TxtQianDianY, CurrTotalStation.MeasCoordinate.Y)
            Case 1
                SetText(TxtToolXP, CurrTotalStation.MeasCoordinate.X)
                SetText(TxtToolYP, CurrTotalStation.MeasCoordinate.Y)
            Case 2

            Case 3

                SetText(TxtZhuiPoSiX, CurrTotalStation.MeasCoordinate.X)
                SetText(TxtZhuiPoSiY, CurrTotalStation.MeasCoordinate.Y)
                SetText(TxtZhuiPoSiH, CurrTotalStation.MeasCoordinate.H)
        End Select
        ' Runs after the boxes are filled, so Cal reads the new reading.
        ComStartCal()
    End Sub


    Delegate Sub ComDataCal()

    ''' <summary>
    ''' Raised from the station event, possibly off the UI thread; Invoke reruns this method on the
    ''' form's thread so Cal can touch the controls.
    ''' </summary>
    Private Sub ComStartCal()

        If Me.InvokeRequired Then
            Dim d As New ComDataCal(AddressOf ComStartCal)
            Me.Invoke(d)
        Else
            Me.Cal()
        End If
    End Sub
    Delegate Sub SetTextCallback(ByVal ComTextBox As TextBox, ByVal text As String)

    ''' <summary>
    ''' Invoke blocks until the text is set, which keeps the writes ahead of the Cal call that
    ''' follows them. The caller's Doubles arrive here converted to String, unrounded.
    ''' </summary>
    Private Sub SetText(ByVal ComTextBox As TextBox, ByVal [text] As String)

        If ComTextBox.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetText)
            Me.Invoke(d, New Object() {ComTextBox, [text]})
        Else
            ComTextBox.Text = [text]
        End If
    End Sub

    ''' <summary>
    ''' Only sends the measure command; the reading comes back later through GetedCoor.
    ''' </summary>
    Private Sub MenuCeLiang_Click(sender As Object, e As System.EventArgs) Handles MenuCeLiang.Click

        CurrTotalStation.SendOrderToStation()
    End Sub



End Class

End Namespace
