' Plane-geometry helpers: a point-along-curve integrator, angle conversions between radians and
' packed or split degree-minute-second forms, polar/rectangular conversions, and rotation plus
' translation between a local frame and a global one. Gaus, the radian conversions and the frame
' rotations work in radians, while Pol and Rec work in degrees. Results come back as return values
' or through a caller-allocated array of at least two elements. The module also wraps the Windows
' Forms file dialogs and reads a disk model string through WMI.
Imports System.Math

Namespace garmeria
Module MainFunctionAndSub

    Public Const Pi As Double = 3.14159265358979
    ''' <summary>
    ''' Ru equals 648000/Pi, the same factor RadToDuFenMiao writes inline to turn radians into
    ''' seconds of arc.
    ''' </summary>
    Public Const Ru As Double = 206264.806247097

    ''' <summary>
    ''' Because this module-level Abs is found before the imported System.Math.Abs, every Abs call
    ''' in the module binds here. Non-negative input is returned unchanged and negative input is
    ''' negated.
    ''' </summary>
    Private Function Abs(ByVal Value As Double) As Double
        If Value >= 0 Then
            Abs = Value
        ElseIf Value <= 0 Then
            Abs = -1 * Value
        End If
    End Function
    ''' <summary>
    ''' Finds the point at distance JiSuanChang along a curve whose curvature changes linearly from
    ''' 1/QiDianQuLvBanJing to 1/ZhongDianQuLvBanJing over length XianYuanQuanChang, starting from
    ''' (QiDianX, QiDianY) with heading QiDianFangWeiHuDu in radians. Both radii and the length must
    ''' be nonzero, because all three are divisors.
    ''' </summary>
    Public Function Gaus(ByVal QiDianX As Double, ByVal QiDianY As Double, ByVal QiDianFangWeiHuDu As Double, _
                        ByVal XianYuanQuanChang As Double, ByVal QiDianQuLvBanJing As Double, _
                        ByVal ZhongDianQuLvBanJing As Double, ByVal JiSuanChang As Double) As LiChengPoint

        Const A2 = 0.1184634425
        Const A4 = 0.2393143352
        Const A6 = 0.2844444444
        Const A8 = 0.0469100770
        Const A10 = 0.2307653449
        Const A5 = 0.5
        Dim xk, yk, FangWei, dL As Double
        Dim Li As New LiChengPoint

        dL = JiSuanChang
        ' With heading(s) = FangWei + s*(xk + s*yk), yk is (1/R2 - 1/R1)/(2L), so the heading's
        ' derivative runs from 1/R1 at s=0 to 1/R2 at s=L. With equal radii yk is 0 and the curve
        ' is a circular arc.
        yk = (QiDianQuLvBanJing - ZhongDianQuLvBanJing) / (2 * QiDianQuLvBanJing * ZhongDianQuLvBanJing * XianYuanQuanChang)
        xk = 1 / QiDianQuLvBanJing
        FangWei = QiDianFangWeiHuDu
        ' The five weights sum to 1, and the sample fractions A8, A10, 0.5, 1-A10 and 1-A8 are
        ' symmetric about the midpoint. The bracket is therefore a weighted mean of the direction
        ' cosine over the run. Example: start (0,0), heading 0, both radii 1e9 and dL=10 give x
        ' about 10 and y about 0.
        Li.x = QiDianX + dL * (A2 * Cos(FangWei + A8 * dL * (xk + A8 * dL * yk)) + _
                               A4 * Cos(FangWei + A10 * dL * (xk + A10 * dL * yk)) + _
                               A6 * Cos(FangWei + A5 * dL * (xk + A5 * dL * yk)) + _
                               A4 * Cos(FangWei + (1 - A10) * dL * (xk + (1 - A10) * dL * yk)) + _
                               A2 * Cos(FangWei + (1 - A8) * dL * (xk + (1 - A8) * dL * yk)))

        Li.y = QiDianY + dL * (A2 * Sin(FangWei + A8 * dL * (xk + A8 * dL * yk)) + _
                               A4 * Sin(FangWei + A10 * dL * (xk + A10 * dL * yk)) + _
                               A6 * Sin(FangWei + A5 * dL * (xk + A5 * dL * yk)) + _
                               A4 * Sin(FangWei + (1 - A10) * dL * (xk + (1 - A10) * dL * yk)) + _
                               A2 * Sin(FangWei + (1 - A8) * dL * (xk + (1 - A8) * dL * yk)))

        ' Heading at the computed point, rotated a quarter turn by adding Pi/2. It is left
        ' unnormalised, so it can exceed 2*Pi.
        Li.RightFaxian = FangWei + dL * (xk + dL * yk) + Pi / 2
        Gaus = Li
    End Function

#Region "角度转换部分"
    ''' <summary>
    ''' The code reads DegValue as ddd.mmss: the integer part is degrees, the first two decimals are
    ''' minutes and the rest is seconds. Example: 30.1530 gives 30 + 15/60 + 30/3600 = 30.258333
    ''' degrees, about 0.52810 rad.
    ''' </summary>
    Public Function DegToRad(ByVal DegValue As Double) As Double
        ' 将度、分、秒制下的角度转换为弧度制
        ' ----------------------------------------------------------------
        ' 
        ' 输入参数：
        ' 度分秒制角DegValue的值，正数或负数，格式为ddddmmss.ss
        ' 
        ' 输出参数：
        ' 弧度制下角度RadValue的值
        ' 
        ' 调用其他函数：
        ' Abs.vb   -用于返回浮点数的绝对值
        ' ----------------------------------------------------------------

        ' 函数源程序：

        Dim dval, fval As Long
        Dim sval As Double
        Dim zf As Integer   '符号
        If DegValue = 0 Then
            DegToRad = 0
        Else

            If DegValue < 0 Then
                zf = -1
                DegValue = Abs(DegValue)
            Else
                zf = 1
            End If
            dval = Fix(DegValue) ' 取出度部分
            DegValue = (DegValue - dval) * 100 ' 取出分、秒数

            ' Rounding before Fix absorbs binary error. For 30.15 the minutes come out as
            ' 14.9999999…, which Fix alone would truncate to 14 instead of 15.
            fval = Fix(Math.Round(DegValue, 8))
            sval = (DegValue - fval) * 100

            If zf = 1 Then
                DegToRad = (dval + fval / 60 + sval / 3600) * Pi / 180
            Else
                ' Negative input is returned as its positive equivalent in radians. Example:
                ' -90.0000 gives 2*Pi - Pi/2 = 3*Pi/2.
                DegToRad = (2 * Pi) - (dval + fval / 60 + sval / 3600) * Pi / 180
            End If

        End If
    End Function

    ''' <summary>
    ''' The inverse of DegToRad's packing: it returns ddd.mmss with the sign kept. Example: 1 rad is
    ''' 57.29578 degrees, which gives 57 degrees, 17 minutes and 44.806 seconds, returned as
    ''' 57.1744806.
    ''' </summary>
    Public Function RadToDeg(ByVal RadValue As Double) As Double
        ' 将弧度制下的角度转换为度、分、秒制
        ' ----------------------------------------------------------------
        ' 
        ' 输入参数：
        ' 弧度制下角度RadValue的值，正数或负数
        ' 
        ' 输出参数：
        ' 度分秒制角DegValue的值，格式为ddddmmss.ss
        ' 
        ' 调用其他函数：
        ' Abs.vb   -用于返回浮点数的绝对值
        ' ----------------------------------------------------------------

        ' 函数源程序：

        Dim dval, fval As Long   ' 度分的整数部分
        Dim sval, leval As Double  ' 度分秒的小数部分、角度值
        Dim zf As Integer

        If RadValue = 0 Then
            RadToDeg = 0
        Else
            If RadValue < 0 Then
                zf = -1
                RadValue = Abs(RadValue)
            Else
                zf = 1
            End If

            leval = RadValue * 180 / Pi

            dval = Fix(leval) ' 取出度整数部分
            leval = (leval - dval) * 60

            fval = Fix(leval) ' 取出分、秒数
            sval = (leval - fval) * 60

            RadToDeg = zf * (dval + fval / 100 + sval / 10000)

        End If
    End Function
    ''' <summary>
    ''' A split angle: whole degrees, whole minutes, and seconds rounded to two decimals, as filled
    ''' by RadToDuFenMiao.
    ''' </summary>
    Public Structure ddssmm
        Dim du As Long
        Dim mm As Long
        Dim ss As Double
    End Structure
    Public Function RadToDuFenMiao(ByVal RadValue As Double) As ddssmm
        Dim dval, fval As Long   ' 度分的整数部分
        Dim sval, leval As Double  ' 度分秒的小数部分、角度值
        Dim zf As Integer
        Dim du As ddssmm
        If RadValue < 0 Then
            zf = -1
            RadValue = Abs(RadValue)
        Else
            zf = 1
        End If
        ' Only values strictly above 2*Pi are reduced, so exactly 2*Pi passes through as 360
        ' degrees. Negative input is then mapped to 2*Pi minus its magnitude. Example: -Pi/2
        ' becomes 3*Pi/2, which is 270 degrees.
        If RadValue > (2 * Pi) Then
            RadValue = RadValue Mod (2 * Pi)
        End If
        If zf = -1 Then
            RadValue = -1 * RadValue + 2 * Pi
        End If
        ' Rounding the total to 0.01 seconds before splitting keeps the later seconds field below
        ' 60. Example: 1 rad gives 206264.81 seconds, which splits into 57 degrees, 17 minutes and
        ' 44.81 seconds.
        leval = Math.Round(RadValue * 648000 / Pi, 2)

        dval = Fix(leval / 3600) ' 取出度整数部分
        leval = leval - dval * 3600

        fval = Fix(leval / 60) ' 取出分、秒数
        sval = leval - fval * 60
        du.du = dval
        du.mm = fval
        du.ss = Math.Round(sval, 2)
        RadToDuFenMiao = du
    End Function
#End Region

#Region "坐标转换部分"

    ''' <summary>
    ''' Fills Y(0) with the distance from the origin and Y(1) with the angle in radians, measured
    ''' from +x toward +y and kept in [0, 2*Pi). Quadrants come from the signs, and the axes and
    ''' origin are handled separately to avoid dividing by zero. Example: (-1, 1) gives Pi - Pi/4 =
    ''' 3*Pi/4.
    ''' </summary>
    Public Sub Pol_rad(ByVal xzhen As Double, ByVal yzhen As Double, _
                 ByRef Y() As Double)
        ' 将二维笛卡尔地平坐标转换为地平极坐标
        ' ----------------------------------------------------------------
        ' 
        ' 输入参数：
        ' 东方向坐标（y为主轴，即纵轴），横坐标（x为导轴，即横轴）的值
        ' 
        ' 输出参数：
        ' 极距（PdistVal）和极角（PangleVal，弧度）值
        ' 
        ' 调用其他函数：
        ' 无
        ' ----------------------------------------------------------------

        ' 函数源程序：

        If xzhen > 0 And yzhen > 0 Then
            Y(1) = Abs(Atan(Abs(yzhen / xzhen)))
        End If
        If xzhen < 0 And yzhen > 0 Then
            Y(1) = Abs(Atan(Abs(yzhen / xzhen)))
            Y(1) = Pi - Y(1)
        End If
        If xzhen < 0 And yzhen < 0 Then
            Y(1) = Abs(Atan(Abs(yzhen / xzhen)))
            Y(1) = Pi + Y(1)
        End If
        If xzhen > 0 And yzhen < 0 Then
            Y(1) = Abs(Atan(Abs(yzhen / xzhen)))
            Y(1) = 2 * Pi - Y(1)
        End If
        If xzhen > 0 And yzhen = 0 Then Y(1) = 0
        If xzhen = 0 And yzhen > 0 Then Y(1) = Pi / 2      '90
        If xzhen < 0 And yzhen = 0 Then Y(1) = Pi         '180
        If xzhen = 0 And yzhen < 0 Then Y(1) = 3 * Pi / 2  '270
        If xzhen = 0 And yzhen = 0 Then Y(1) = 0
        Y(0) = Sqrt((xzhen ^ 2) + (yzhen ^ 2)) ' y(0)就是极距
    End Sub
    ''' <summary>
    ''' The inverse of Pol_rad, with the angle in radians: Y(0) takes the cosine component and Y(1)
    ''' the sine component.
    ''' </summary>
    Private Sub Rec_rad(ByVal JuLi As Double, ByVal FangWei As Double, ByRef Y() As Double)
        Y(0) = JuLi * Cos(FangWei)
        Y(1) = JuLi * Sin(FangWei)
    End Sub
    ''' <summary>
    ''' The same quadrant logic as Pol_rad, but Y(1) is in degrees within [0, 360). Example: (1, -1)
    ''' gives 360 - 45 = 315. The origin yields angle 0 and distance 0.
    ''' </summary>
    Public Sub Pol(ByVal xzhen As Double, ByVal yzhen As Double, _
               ByRef Y() As Double)
        ' 将二维笛卡尔地平坐标转换为地平极坐标
        ' ----------------------------------------------------------------
        ' 
        ' 输入参数：
        ' 东方向坐标（x为主轴，即横轴），北方向（y为导轴，即纵轴）的值
        ' 
        ' 输出参数：
        ' 极距（PdistVal）和极角（PangleVal，单位为度）值
        ' 
        ' 调用其他函数：
        ' 无
        ' ----------------------------------------------------------------

        ' 函数源程序：

        If xzhen > 0 And yzhen > 0 Then
            Y(1) = Abs(Atan(Abs(yzhen / xzhen)))
            Y(1) = Y(1) * 180 / Pi
        End If
        If xzhen < 0 And yzhen > 0 Then
            Y(1) = Abs(Atan(Abs(yzhen / xzhen)))
            Y(1) = Y(1) * 180 / Pi
            Y(1) = 180 - Y(1)
        End If
        If xzhen < 0 And yzhen < 0 Then
            Y(1) = Abs(Atan(Abs(yzhen / xzhen)))
            Y(1) = Y(1) * 180 / Pi
            Y(1) = Y(1) + 180
        End If
        If xzhen > 0 And yzhen < 0 Then
            Y(1) = Abs(Atan(Abs(yzhen / xzhen)))
            Y(1) = Y(1) * 180 / Pi
            Y(1) = 360 - Y(1)
        End If
        If xzhen > 0 And yzhen = 0 Then Y(1) = 0
        If xzhen = 0 And yzhen > 0 Then Y(1) = 90
        If xzhen < 0 And yzhen = 0 Then Y(1) = 180
        If xzhen = 0 And yzhen < 0 Then Y(1) = 270
        If xzhen = 0 And yzhen = 0 Then Y(1) = 0
        Y(0) = Sqrt((xzhen ^ 2) + (yzhen ^ 2)) ' y(0)就是极距

    End Sub
    ''' <summary>
    ''' Converts the degree angle to radians before taking the cosine and sine. FangWei is passed
    ''' ByVal, so the caller's value is left unchanged.
    ''' </summary>
    Public Sub Rec(ByVal JuLi As Double, ByVal FangWei As Double, ByRef Y() As Double)
        ' 将地平极坐标转换为二维笛卡尔坐标
        ' ----------------------------------------------------------------
        ' 
        ' 输入参数：
        ' 极距（PdistVal）和极角（PangleVal，单位为度）值
        ' ----------------------------------------------------------------

        ' 函数源程序：

        FangWei = FangWei * Pi / 180
        Y(0) = JuLi * Cos(FangWei)
        Y(1) = JuLi * Sin(FangWei)
    End Sub
#End Region

#Region "直角坐标及四共-大地坐标部分"

    ''' <summary>
    ''' Rotates the local offset (ZuanHuanX, ZuanHuanY) by FangWeiHuDu, then adds the origin.
    ''' Example: origin (100, 200), angle Pi/2 and local (10, 0) give (100, 210). H and D are left
    ''' at their defaults.
    ''' </summary>
    Public Function SiGongToDaDi(ByVal QiDianX As Double, ByVal QiDianY As Double, _
                     ByVal FangWeiHuDu As Double, ByVal ZuanHuanX As Double, _
                     ByVal ZuanHuanY As Double) As Dian
        ' 将直角坐标转换为大地坐标
        ' ----------------------------------------------------------------
        ' 
        ' 输出参数：
        ' 大地坐标uX,uY的值
        ' 
        ' 调用其他函数：
        ' 无
        ' ----------------------------------------------------------------
        ' 函数源程序：
        Dim uXY As Dian
        uXY.X = QiDianX + ZuanHuanX * Cos(FangWeiHuDu) - ZuanHuanY * Sin(FangWeiHuDu)
        uXY.Y = QiDianY + ZuanHuanX * Sin(FangWeiHuDu) + ZuanHuanY * Cos(FangWeiHuDu)
        Return uXY
    End Function

    ''' <summary>
    ''' The inverse of SiGongToDaDi: subtracts the origin, then rotates by -FangWeiHuDu. Example:
    ''' (100, 210) with origin (100, 200) and angle Pi/2 returns (10, 0).
    ''' </summary>
    Public Function DaDiToSiGong(ByVal QiDianX As Double, ByVal QiDianY As Double, _
                                 ByVal FangWeiHuDu As Double, ByVal ZuanHuanX As Double, _
                                 ByVal ZuanHuanY As Double) As Dian
        ' 将大地坐标转换为直角坐标
        ' ----------------------------------------------------------------
        ' 
        ' 输出参数：
        ' 直角坐标x,y的值
        '
        ' 调用其他函数：
        ' 无
        ' ----------------------------------------------------------------
        ' 函数源程序：
        Dim SGXY As Dian
        SGXY.X = (ZuanHuanX - QiDianX) * Cos(FangWeiHuDu) + (ZuanHuanY - QiDianY) * Sin(FangWeiHuDu)
        SGXY.Y = -1 * (ZuanHuanX - QiDianX) * Sin(FangWeiHuDu) + (ZuanHuanY - QiDianY) * Cos(FangWeiHuDu)
        Return SGXY
    End Function

#End Region

    ''' <summary>
    ''' The dialog result is ignored, so callers must judge a cancel from the returned name itself.
    ''' The first filter entry, *.Dat, is shown initially.
    ''' </summary>
    Public Function GetOpenFileName(Optional ByVal OpenTile As String = "打开") As String
        Dim FileName As String
        Dim fd As OpenFileDialog
        FileName = ""
        fd = New OpenFileDialog
        fd.Filter = "数据文件  (*.Dat)|*.Dat|文本文件  (*.txt)|*.TXT|CSV(逗号分隔)  (*.Csv)|*.csv|所有文件  (*.* )|*.*"
        fd.Title = OpenTile
        fd.ShowDialog()
        GetOpenFileName = fd.FileName

    End Function
    Public Function GetSaveFileName(Optional ByVal SaveTile As String = "保存") As String
        Dim FileName As String

        Dim fd As SaveFileDialog
        FileName = ""
        fd = New SaveFileDialog
        fd.Filter = "数据文件  (*.Dat)|*.Dat|文本文件  (*.txt)|*.TXT|CSV(逗号分隔)  (*.Csv)|*.csv|所有文件  (*.* )|*.*"
        fd.Title = SaveTile
        fd.ShowDialog()
        GetSaveFileName = fd.FileName

    End Function
    ''' <summary>
    ''' Uses late-bound WMI to read the Model of the first Win32_DiskDrive only; Exit For stops
    ''' after one item. An empty model returns the fallback string at once. With no drives, the
    ''' fallback goes through the padding loop instead.
    ''' </summary>
    Public Function GetMyDiskName() As String
        Dim objWMIService As Object
        Dim objItems As Object
        Dim objItem As Object
        Dim strDiskName As String
        strDiskName = "QWE_RTY_UIO"
        objWMIService = GetObject("winmgmts:{impersonationLevel=impersonate}")
        objItems = objWMIService.InstancesOf("Win32_DiskDrive")
        For Each objItem In objItems
            strDiskName = objItem.Model
            If Len(strDiskName) = 0 Then
                Return "QWE_RTY_UIO"
            End If
            Exit For
        Next
        ' Doubles the string until it is longer than 40 characters. Example: a 10-character model
        ' grows to 20, then 40, then 80 characters.
        While strDiskName.Length <= 40
            strDiskName = strDiskName + strDiskName
        End While
        Return strDiskName
    End Function
End Module
End Namespace
