' Survey and highway-alignment helpers with no shared state apart from the two constants. Gaus
' finds a point and direction on a curve whose curvature changes linearly along its length. Other
' routines convert angles between radians and packed ddd.mmss numbers or a ddssmm structure.
' Pol/Rec pairs convert between rectangular and polar form by writing into a caller's array. The
' last pair moves points between a local frame at a start point and survey coordinates.
Namespace 公路计算程序
Module Calculate
    Public Const Pi As Double = 3.14159265358979
    ''' <summary>
    ''' Arc-seconds in one radian, 180*3600/Pi.
    ''' </summary>
    Public Const Ru As Double = 206264.806247097

    ' 绝对值
    Private Function Abs(ByVal Value As Double) As Double
        ' Zero takes the first branch, so Abs(0) returns 0.
        If Value >= 0 Then
            Abs = Value
        ElseIf Value <= 0 Then
            Abs = -1 * Value
        End If
    End Function

    ''' <summary>
    ''' 按高斯法计算曲线上的任意一点坐标和方位角
    ''' </summary>
    '''<param name="QiDianX">起点X坐标</param>
    '''<param name="QiDianY">起点Y坐标</param>
    '''<param name="QiDianFangWeiHuDu">起点处的方位弧度</param>
    '''<param name="XianYuanQuanChang">两个转点曲率之间的全长</param>
    '''<param name="QiDianQuLvBanJing">起点曲率半径</param>
    '''<param name="ZhongDianQuLvBanJing">中点曲率半径</param>
    '''<param name="JiSuanChang">要计算该点已过的长度</param>
    Function Gaus(ByVal QiDianX As Double, ByVal QiDianY As Double,
                    ByVal QiDianFangWeiHuDu As Double, ByVal XianYuanQuanChang As Double,
                    ByVal QiDianQuLvBanJing As Double, ByVal ZhongDianQuLvBanJing As Double,
                    ByVal JiSuanChang As Double) As LiChengPoint

        ' 参照《城市道路设计规范》(CJJ37-90)
        '3-16直线上一点坐标和方位角计算公式
        Dim XiShuA As Double = 0.1184634425
        ' The nodes D0, D1, 0.5, 1-D1, 1-D0 and weights A, B, C, B, A are the five-point
        ' Gauss-Legendre rule scaled to [0,1]; the weights sum to 1, so T times the weighted sum
        ' integrates over the length T.
        Dim XiShuB As Double = 0.2393143352
        Dim XiShuC As Double = 0.2844444444
        Dim XiShuD0 As Double = 0.046910077
        Dim XiShuD1 As Double = 0.2307653449
        Dim XiShuD2 As Double = 0.5 '1/2

        Dim Dian As New LiChengPoint
        Dim T As Double '某点累计长
        Dim K As Double '曲率（1/R)
        Dim KL As Double '曲率变化率 
        Dim QiDianFangWeiJiao As Double '起点处方位角

        T = JiSuanChang
        ' KL is half the curvature change per unit length, so the heading derivative K + 2*KL*t
        ' equals 1/QiDianQuLvBanJing at t=0 and 1/ZhongDianQuLvBanJing at t=XianYuanQuanChang.
        KL = (QiDianQuLvBanJing - ZhongDianQuLvBanJing) / (2 * QiDianQuLvBanJing * ZhongDianQuLvBanJing * (XianYuanQuanChang))
        K = 1 / QiDianQuLvBanJing
        QiDianFangWeiJiao = QiDianFangWeiHuDu

        ' Each term takes the cosine of the heading theta(t) = start azimuth + t*(K + t*KL) at one
        ' quadrature node; the weighted sum times T approximates the integral of cos(theta) from 0
        ' to T, which is the X offset.
        Dian.x = QiDianX + T * (XiShuA * Math.Cos(QiDianFangWeiJiao + XiShuD0 * T * (K + XiShuD0 * T * KL)) +
                                XiShuB * Math.Cos(QiDianFangWeiJiao + XiShuD1 * T * (K + XiShuD1 * T * KL)) +
                                XiShuC * Math.Cos(QiDianFangWeiJiao + XiShuD2 * T * (K + XiShuD2 * T * KL)) +
                                XiShuB * Math.Cos(QiDianFangWeiJiao + (1 - XiShuD1) * T * (K + (1 - XiShuD1) * T * KL)) +
                                XiShuA * Math.Cos(QiDianFangWeiJiao + (1 - XiShuD0) * T * (K + (1 - XiShuD0) * T * KL)))

        ' The same quadrature with sine gives the Y offset; X and Y must use identical nodes so
        ' the point lies on one curve.
        Dian.y = QiDianY + T * (XiShuA * Math.Sin(QiDianFangWeiJiao + XiShuD0 * T * (K + XiShuD0 * T * KL)) +
                                XiShuB * Math.Sin(QiDianFangWeiJiao + XiShuD1 * T * (K + XiShuD1 * T * KL)) +
                                XiShuC * Math.Sin(QiDianFangWeiJiao + XiShuD2 * T * (K + XiShuD2 * T * KL)) +
                                XiShuB * Math.Sin(QiDianFangWeiJiao + (1 - XiShuD1) * T * (K + (1 - XiShuD1) * T * KL)) +
                                XiShuA * Math.Sin(QiDianFangWeiJiao + (1 - XiShuD0) * T * (K + (1 - XiShuD0) * T * KL)))

        ' The tangent azimuth at T, from the same theta(t), turned a further quarter turn.
        Dian.RightFaxian = QiDianFangWeiJiao + T * (K + T * KL) + (Pi / 2)

        Return Dian
    End Function

    ''' <summary>
    ''' Holds an angle split into whole degrees (du), whole minutes (mm) and decimal seconds (ss),
    ''' as filled by RadToDuFenMiao.
    ''' </summary>
    Structure ddssmm
        Dim du As Long
        Dim mm As Long
        Dim ss As Double
    End Structure

    ''' <summary>
    ''' 度分秒的(ddmmss.ss)弧度
    ''' </summary>
    Function DegToRad(ByVal DegValue As Double) As Double
        Dim degree As Long
        Dim minute As Long
        Dim second As Double
        Dim s As Integer

        If DegValue = 0 Then
            DegToRad = 0

        Else
            ' A negative input is not returned as a negative angle: it is wrapped to 2*Pi minus
            ' its size, so -30.0000 gives 2*Pi - Pi/6.
            If DegValue < 0 Then
                s = -1
                DegValue = Abs(DegValue)
            Else
                s = 1
            End If

            ' Input is ddd.mmss, so 30.1530 means 30°15'30". The minutes are rounded before Fix, so
            ' floating error cannot make 45.30 read 29 minutes and 99.99 seconds.
            degree = Fix(DegValue)
            ' Shifting the fraction two digits left exposes minutes as the integer part; the
            ' second shift exposes seconds, e.g. 30.1530 gives 15.30 then 30.
            DegValue = (DegValue - degree) * 100
            minute = Fix(Math.Round(DegValue, 8))
            DegValue = (DegValue - minute) * 100
            second = DegValue

            If s = 1 Then
                DegToRad = (degree + minute / 60 + second / 3600) * Pi / 180
            Else
                DegToRad = 2 * Pi - (degree + minute / 60 + second / 3600) * Pi / 180
            End If

        End If

    End Function

    ''' <summary>
    ''' 弧度的度分秒值(ddmmss.ss)
    ''' </summary>
    Function RadToDeg(ByVal RadValue As Double) As Double
        Dim degree As Long
        Dim minute As Long
        Dim second As Double
        Dim Middle As Double
        Dim s As Integer


        If RadValue = 0 Then
            RadToDeg = 0
        Else
            If RadValue < 0 Then
                s = -1
                RadValue = Abs(RadValue)
            Else
                s = 1
            End If

            ' Middle becomes decimal degrees; minutes and seconds are then peeled off in base 60
            ' and packed back in base 100, e.g. 0.5 rad = 28.64789 deg gives 28 deg 38 min 52.40
            ' sec, returned as 28.385240.
            Middle = RadValue * 180 / Pi
            degree = Fix(Middle)
            Middle = (Middle - degree) * 60
            minute = Fix(Middle)
            Middle = (Middle - minute) * 60
            second = Middle

            ' Unlike DegToRad, the sign is kept rather than wrapped to 0..2*Pi.
            RadToDeg = s * (degree + minute / 100 + second / 10000)

        End If


    End Function

    Function RadToDuFenMiao(ByVal RadValue As Double) As ddssmm
        Dim du As Long
        Dim fen As Long
        Dim miao As Double
        Dim Mid As Double

        Dim Fu As Integer
        If RadValue < 0 Then
            Fu = -1
            RadValue = Abs(RadValue)
        Else
            Fu = 1
        End If

        ' Only angles above 2*Pi are reduced, so exactly 2*Pi stays and splits as 360 degrees.
        If RadValue > (2 * Pi) Then
            RadValue = RadValue Mod (2 * Pi)
        End If

        If Fu = -1 Then
            ' A negative angle is measured back from a full turn, e.g. -Pi/2 becomes 3*Pi/2, split
            ' as 270 deg 0 min 0 sec.
            RadValue = (-1 * RadValue) + (2 * Pi)
        End If

        ' 648000/Pi turns radians into arc-seconds; degrees and minutes are then taken by whole
        ' division by 3600 and 60.
        Mid = Math.Round(RadValue * 648000 / Pi, 2)
        du = Fix(Mid / 3600)
        Mid = Mid - du * 3600
        fen = Fix(Mid / 60)
        Mid = Mid - fen * 60
        miao = Mid

        RadToDuFenMiao.du = du
        RadToDuFenMiao.mm = fen
        ' The angle is rounded to 0.01" before it is split, so the seconds never show 60.
        RadToDuFenMiao.ss = Math.Round(miao, 2)
    End Function

    ''' <summary>
    ''' Y must have at least two elements; Y(0) receives the distance and Y(1) the direction in
    ''' radians within 0..2*Pi, measured from the positive X axis toward positive Y.
    ''' </summary>
    Sub Pol_rad(ByVal xzhen As Double, ByVal yzhen As Double, ByRef Y() As Double)

        If (xzhen > 0 And yzhen > 0) Then
            Y(1) = Abs(Math.Atan(Abs(yzhen / xzhen)))
        End If   '第一象限角

        If (xzhen < 0 And yzhen > 0) Then
            ' Each quadrant takes the reference angle atan(|y/x|) and offsets it, e.g. (-1, 1)
            ' gives Pi/4, then Pi - Pi/4 = 3*Pi/4.
            Y(1) = Abs(Math.Atan(Abs(yzhen / xzhen)))
            Y(1) = Pi - Y(1)
        End If '第二象限角

        If (xzhen < 0 And yzhen < 0) Then
            Y(1) = Abs(Math.Atan(Abs(yzhen / xzhen)))
            Y(1) = Pi + Y(1)
        End If    '第三象限角

        If (xzhen > 0 And yzhen < 0) Then
            Y(1) = Abs(Math.Atan(Abs(yzhen / xzhen)))
            Y(1) = 2 * Pi - Y(1)
        End If '第四象限角

        ' The axis cases are tested apart because a zero coordinate matches none of the strict
        ' quadrant tests above.
        If (xzhen > 0 And yzhen = 0) Then
            Y(1) = 0
        End If         '第四象限的正横轴的起始方向角

        If (xzhen = 0 And yzhen > 0) Then
            Y(1) = (1 / 2) * Pi
        End If      '第一象限的z轴起始方向角

        If (xzhen < 0 And yzhen = 0) Then
            Y(1) = (1.0 * Pi)
        End If  '第二象限的负横轴起始方向角

        If (xzhen = 0 And yzhen < 0) Then
            Y(1) = 3.0 / 2.0 * Pi
        End If '第三象限的负纵轴起始方向角

        ' The origin has no direction; 0 is returned so Y(1) is still set.
        If (xzhen = 0 And yzhen = 0) Then
            Y(1) = 0
        End If          '第三象限的最低点

        Y(0) = Math.Sqrt((xzhen ^ 2) + (yzhen ^ 2))   '求距离

    End Sub


    ''' <summary>
    ''' Inverse of Pol_rad: the direction is in radians, and Y(0), Y(1) receive X and Y.
    ''' </summary>
    Private Sub Rec_rad(ByVal JuLi As Double, ByVal FangWei As Double, ByRef Y() As Double)
        Y(0) = JuLi * Math.Cos(FangWei)   'X坐标
        Y(1) = JuLi * Math.Sin(FangWei)   'Y坐标
    End Sub


    ''' <summary>
    ''' 直角坐标变极坐标 Pol(X,Y) 返回X=距离,Y=方向度
    ''' </summary>
    ''' <param name="xzhen">X坐标</param>
    ''' <param name="yzhen">Y坐标</param>
    Sub Pol(ByVal xzhen As Double, ByVal yzhen As Double, ByRef Y() As Double)

        ' 第一象限角 小于90度
        If xzhen > 0 And yzhen > 0 Then
            Y(1) = Abs(Math.Atan(Abs(yzhen / xzhen)))
            Y(1) = (Y(1) * 180) / Pi
        End If

        ' 第二象限角 小于180度
        If xzhen < 0 And yzhen > 0 Then
            Y(1) = Abs(Math.Atan(Abs(yzhen / xzhen)))
            Y(1) = (Y(1) * 180) / Pi
            Y(1) = 180 - Y(1)
        End If

        ' 第三象限角 小于270度
        If xzhen < 0 And yzhen < 0 Then
            Y(1) = Abs(Math.Atan(Abs(yzhen / xzhen)))
            Y(1) = (Y(1) * 180) / Pi
            Y(1) = 180 + Y(1)
        End If

        ' 第四象限角 小于360度
        If xzhen > 0 And yzhen < 0 Then
            Y(1) = Abs(Math.Atan(Abs(yzhen / xzhen)))
            Y(1) = (Y(1) * 180) / Pi
            Y(1) = 360 - Y(1)
        End If

        ' 第四象限的正横轴的起始方向角
        If xzhen > 0 And yzhen = 0 Then
            Y(1) = 0
        End If

        ' 第一象限的z轴起始方向角
        If xzhen = 0 And yzhen > 0 Then
            Y(1) = 90
        End If

        ' 第二象限的负横轴起始方向角
        If xzhen < 0 And yzhen = 0 Then
            Y(1) = 180
        End If

        ' 第三象限的负纵轴起始方向角
        If xzhen = 0 And yzhen < 0 Then
            Y(1) = 270
        End If

        ' 坐标原点
        If xzhen = 0 And yzhen = 0 Then
            Y(1) = 0
        End If

        Y(0) = Math.Sqrt((xzhen ^ 2) + (yzhen ^ 2))   '求距离

    End Sub


    ''' <summary>
    ''' 极坐标转直角坐标 Rec(X,Y) X=距离，Y=方向度
    ''' </summary>
    ''' <param name="JuLi">距离</param>
    ''' <param name="FangWei">方向度</param>
    Sub Rec(ByVal JuLi As Double, ByVal FangWei As Double, ByRef Y() As Double)
        ' FangWei is converted in place; being ByVal, the caller's value is unchanged. Rec(10, 90)
        ' gives about (0, 10).
        FangWei = (FangWei * Pi) / 180    '将角度转化成弧度
        Y(0) = JuLi * Math.Cos(FangWei)   'X坐标
        Y(1) = JuLi * Math.Sin(FangWei)   'Y坐标
    End Sub


    ''' <summary>
    ''' 施工测量坐标转换到勘探测量坐标
    ''' </summary>
    ''' <param name="QiDianX">起点X坐标</param>
    ''' <param name="QiDianY">起点Y坐标</param>
    ''' <param name="FangWeiHuDu">方位弧度</param>
    ''' <param name="ZuanHuanX">要转换的点的四公坐标X</param>
    ''' <param name="ZuanHuanY">要转换的点的四公坐标Y</param>
    Function SiGongToDaDi(ByVal QiDianX As Double, ByVal QiDianY As Double,
                          ByVal FangWeiHuDu As Double, ByVal ZuanHuanX As Double,
                          ByVal ZuanHuanY As Double) As Dian
        ' Rotates the local point by the azimuth, then adds the start point: local X runs along
        ' the azimuth and local Y a quarter turn from it. Start (100, 200), azimuth Pi/2, local
        ' (10, 0) gives (100, 210).
        SiGongToDaDi.X = QiDianX + ZuanHuanX * Math.Cos(FangWeiHuDu) - ZuanHuanY * Math.Sin(FangWeiHuDu)
        SiGongToDaDi.Y = QiDianY + ZuanHuanX * Math.Sin(FangWeiHuDu) + ZuanHuanY * Math.Cos(FangWeiHuDu)
    End Function


    ''' <summary>
    ''' 勘探测量坐标转换到施工测量坐标
    ''' </summary>
    ''' <param name="QiDianX">起点X坐标</param>
    ''' <param name="QiDianY">起点Y坐标</param>
    ''' <param name="FangWeiHuDu">方位弧度</param>
    ''' <param name="ZuanHuanX">要转换的点的大地坐标X</param>
    ''' <param name="ZuanHuanY">要转换的点的大地坐标Y</param>
    Function DaDiToSiGong(ByVal QiDianX As Double, ByVal QiDianY As Double,
                        ByVal FangWeiHuDu As Double, ByVal ZuanHuanX As Double,
                        ByVal ZuanHuanY As Double) As Dian
        ' Exact inverse of SiGongToDaDi: subtract the start point, then rotate by minus the
        ' azimuth, so (100, 210) with the same start and azimuth returns (10, 0).
        DaDiToSiGong.X = (ZuanHuanX - QiDianX) * Math.Cos(FangWeiHuDu) + (ZuanHuanY - QiDianY) * Math.Sin(FangWeiHuDu)
        DaDiToSiGong.Y = -1 * (ZuanHuanX - QiDianX) * Math.Sin(FangWeiHuDu) + (ZuanHuanY - QiDianY) * Math.Cos(FangWeiHuDu)
    End Function


End Module
End Namespace
