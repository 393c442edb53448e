' Keeps an ordered, 1-based Collection of PingJiaoDian intersection points and computes route
' geometry from them. GetCoordinates walks the points in index order and fits a spiral, circle and
' spiral curve at each interior point from its R, Ls1 and Ls2. It returns the plane coordinates
' and normal direction at a chainage and offset. GetLiCheng inverts this by calling GetCoordinates
' repeatedly until the given point lies on the normal. GetGaoCaFromZhongXian finds the point whose
' ZHLiCheng..HZLiCheng span holds a chainage and hands it to one of two GetGaoCha overloads, which
' fill cross-fall, widening and elevation fields of a LiChengPoint. Item 1 and the last item bound
' the usable chainage range, and the NoJiaoDian and LichengOut events report empty or out-of-range
' requests instead of throwing.
Imports System.Math

Namespace garmeria
''' <summary>
''' XuanZhuanZhou is read through Me, so it is a member inherited from GongLuCanSu; the GetGaoCha
''' overloads also read the cross-section values LuMiangKuanDu, LuMianHenPo, LuJianKuan, LuJianHenPo
''' and JiaKuanGuoDu.
''' </summary>
Public Class JiaoDianLineWay
    Inherits GongLuCanSu
    ''' <summary>
    ''' Holds the PingJiaoDian points in route order with 1-based positions; every geometry method
    ''' reads them by position.
    ''' </summary>
    Private Mcol As Collection
    ''' <summary>
    ''' Raised, with a message, when a calculation needs points and too few are stored.
    ''' </summary>
    Public Event NoJiaoDian(ByVal EventDescription As String)
    ''' <summary>
    ''' Raised, with a message, when a requested or estimated chainage lies outside the
    ''' first-to-last point range.
    ''' </summary>
    Public Event LichengOut(ByVal EventDescription As String)

    Sub New()
        Mcol = New Collection
    End Sub


    Public Sub Clear()
        Mcol.Clear()
    End Sub
    ''' <summary>
    ''' An ID larger than Count appends at the end, whatever its exact value. Otherwise the item
    ''' replaces the one at position ID: with 3 items and ID 2, it is inserted after position 2
    ''' (becoming 3), and removing position 2 shifts it into position 2.
    ''' </summary>
    Public Function Add(ByRef newJiaodian As PingJiaoDian) As PingJiaoDian
        If Mcol.Count = 0 Or newJiaodian.ID > Mcol.Count Then
            Mcol.Add(newJiaodian)
        Else
            Mcol.Add(newJiaodian, , , newJiaodian.ID)
            Mcol.Remove(newJiaodian.ID)
        End If
        Return newJiaodian
    End Function
    Public Function Count() As Long
        Return Mcol.Count
    End Function
    ''' <summary>
    ''' Index is 1-based; later items shift down one place, so their positions no longer match their
    ''' IDs.
    ''' </summary>
    Public Sub Delete(ByVal Index As Integer)
        Mcol.Remove(Index)
    End Sub
    ''' <summary>
    ''' Index is untyped and passed straight to the Collection, so it may be a 1-based position or a
    ''' key.
    ''' </summary>
    Default Public Property Item(ByVal Index) As PingJiaoDian
        Get
            Item = Mcol.Item(Index)
        End Get
        Set(ByVal value As PingJiaoDian)
        End Set
    End Property
    ''' <summary>
    ''' Chainage of item 1, the start of the route; returns 0 after raising NoJiaoDian when empty.
    ''' </summary>
    Public ReadOnly Property QiShiLiCheng() As Double
        Get
            If Mcol.Count = 0 Then
                RaiseEvent NoJiaoDian("当前线路中无平面交点元素")
                Return 0
            Else
                Dim Jiaodian As PingJiaoDian
                Jiaodian = Mcol.Item(1)
                Return Jiaodian.Licheng
            End If
        End Get
    End Property
    Public ReadOnly Property QiShiZhuangHao() As Double
        Get
            If Mcol.Count = 0 Then
                RaiseEvent NoJiaoDian("当前线路中无平面交点元素")
                Return 0
            Else
                Dim Jiaodian As PingJiaoDian
                Jiaodian = Mcol.Item(1)
                Return Jiaodian.ZhuangHao
            End If

        End Get
    End Property
    ''' <summary>
    ''' Chainage of the last item, the end of the route; returns 0 after raising NoJiaoDian when
    ''' empty.
    ''' </summary>
    Public ReadOnly Property ZhongDianLiCheng() As Double
        Get
            If Mcol.Count = 0 Then
                RaiseEvent NoJiaoDian("当前线路中无平面交点元素")
                Return 0
            Else
                Dim Jiaodian As PingJiaoDian
                Jiaodian = Mcol.Item(Mcol.Count)
                Return Jiaodian.Licheng
            End If

        End Get
    End Property
    Public ReadOnly Property ZhongDianZhuangHao() As Double
        Get
            If Mcol.Count = 0 Then
                RaiseEvent NoJiaoDian("当前线路中无平面交点元素")
                Return 0
            Else
                Dim Jiaodian As PingJiaoDian
                Jiaodian = Mcol.Item(Mcol.Count)
                Return Jiaodian.ZhuangHao
            End If
        End Get
    End Property

    ''' <summary>
    ''' JuZhong is the offset distance and JiaJiao the angle in radians between the forward bearing
    ''' and the offset direction. The default π/2 places the offset along the bearing + 90° normal.
    ''' Pol turns a coordinate difference into DD(0) = distance and DD(1) = bearing in degrees, and
    ''' Rec turns a distance and bearing into DD(0), DD(1) increments. The returned RightFaxian is
    ''' that normal bearing in radians.
    ''' </summary>
    Public Function GetCoordinates(ByVal Licheng As Double, ByVal JuZhong As Double, Optional ByVal JiaJiao As Double = 3.14159265358979 / 2) As LiChengPoint
        Dim S As Double, X0 As Double, Y0 As Double, X As Double, Y As Double
        Dim JD As PingJiaoDian, JD0 As PingJiaoDian, JD1 As PingJiaoDian

        Dim Fa1 As Double, Fa2 As Double, Duan1 As Double, Duan2 As Double   'FaN为缓直或缓圆处的方向角，DuanN为距离
        Dim QHJiaJiao As Long
        Dim FaXian As Double
        Dim FangXiang As Double, FaXianJiao As Double
        Dim Result As New LiChengPoint
        Dim ZHPoint As New LiChengPoint
        Dim HYPoint As New LiChengPoint
        Dim YHPoint As New LiChengPoint
        Dim HZPoint As New LiChengPoint
        ' Shared output buffer for every Pol and Rec call, so each result must be read before the
        ' next call overwrites it.
        Dim DD(1) As Double
        Dim i As Long
        Dim ZhaoDao As Boolean

        ' A straight line needs at least two points; the returned Result keeps its default fields.
        If Me.Count < 2 Then
            RaiseEvent NoJiaoDian("当前线路中无平面交点元素，请输入后再计算")
            Return Result
        End If
        JD0 = Me.Item(1)
        JD1 = Me.Item(Me.Count)
        ' A chainage outside the range of item 1 to the last item has no position, so an empty
        ' Result is returned after LichengOut.
        If Licheng < JD0.Licheng Or Licheng > JD1.Licheng Then
            Dim Content As String
            Content = "所求桩号超出当前线路里程范围，不能求出其坐标"
            RaiseEvent LichengOut(Content)
            Return Result
        End If

        ' With exactly two points there is no curve: the position lies S along the single bearing
        ' from the first point.
        If Me.Count = 2 Then
            Call Pol(JD1.x - JD0.x, JD1.y - JD0.y, DD)
            FangXiang = DD(1)
            FaXianJiao = DD(1) + 90

            X0 = JD0.x
            Y0 = JD0.y
            S = Licheng - JD0.Licheng
            Call Rec(S, FangXiang, DD)
            X = X0 + DD(0)
            Y = Y0 + DD(1)
            ' The angle is FaXianJiao - 90 + JiaJiao in degrees, which equals bearing + JiaJiao.
            ' The default π/2 gives bearing + 90, the normal; JiaJiao = 0 would put the offset
            ' along the bearing.
            Call Rec(JuZhong, FaXianJiao - 90 + (180 / 3.14159265358979 * JiaJiao), DD)
            Result.x = X + DD(0)
            Result.y = Y + DD(1)
            Result.RightFaxian = FaXianJiao * 3.14159265358979 / 180
            Result.Licheng = Licheng
            Result.PianJu = JuZhong
            Return Result
        End If

        JD0 = Me.Item(1)
        Dim ZHListent As Double, ZHx As Double, ZHy As Double
        ' ZHListent, ZHx and ZHy mark the start of the current straight: item 1 at first, then the
        ' HZ point of each curve that has been passed.
        ZHListent = JD0.Licheng
        ZHx = JD0.x
        ZHy = JD0.y
        Dim LS2B As Double
        ZhaoDao = False
        i = 2
        ' Each pass handles interior point i, using i-1 and i+1 for its incoming and outgoing
        ' bearings, and stops as soon as the chainage is located.
        Do Until ZhaoDao Or i > Me.Count - 1
            JD0 = Me.Item(i - 1)
            JD = Me.Item(i)
            JD1 = Me.Item(i + 1)
            Call Pol(JD.x - JD0.x, JD.y - JD0.y, DD)
            FaXian = DD(1)
            Fa1 = DD(1)
            Call Pol(JD1.x - JD.x, JD1.y - JD.y, DD)
            Fa2 = DD(1) - 180
            '-----------------计算缓直或缓圆方向角-----------------
            If Sin((DD(1) - FaXian) * 3.14159265358979 / 180) > 0 Then
                FaXian = DD(1) - FaXian
                If FaXian < 0 Then
                    FaXian = FaXian + 360
                End If
                QHJiaJiao = 1
            Else
                FaXian = FaXian - DD(1)
                If FaXian < 0 Then
                    FaXian = FaXian + 360
                End If
                FaXian = -1 * FaXian
                QHJiaJiao = -1
            End If
            '--------------计算缓直或缓圆进距及加宽值---------------
            Duan1 = JD.Ls1 ^ 2 / 24 / JD.R - JD.Ls1 ^ 4 / 2688 / JD.R ^ 3  '第一缓直距
            Duan2 = JD.Ls2 ^ 2 / 24 / JD.R - JD.Ls2 ^ 4 / 2688 / JD.R ^ 3  '第二缓直距
            Dim J11 As Double, J22 As Double
            ' J11 and J22 are the tangent increments Ls/2 - Ls³/240R², added to each tangent
            ' length below.
            J11 = JD.Ls1 / 2 - JD.Ls1 ^ 3 / (240 * JD.R ^ 2)
            J22 = JD.Ls2 / 2 - JD.Ls2 ^ 3 / (240 * JD.R ^ 2)
            Dim LSJ1 As Double, LSJ2 As Double
            ' Spiral angles Ls/(2R), converted to degrees.
            LSJ1 = JD.Ls1 / 2 / JD.R * 180 / 3.14159265358979
            LSJ2 = JD.Ls2 / 2 / JD.R * 180 / 3.14159265358979
            '-------------------计算切线长--------------------------
            Dim JuLi1 As Double, JuLi2 As Double
            ' Tangent lengths for unequal spirals; when Ls1 = Ls2 the middle term is zero and both
            ' reduce to (R + p)·tan(|α|/2) + q. Sin(|α|) divides, so a deflection of 0° or 180°
            ' cannot be handled.
            JuLi1 = (JD.R + Duan1) * Tan(Abs(FaXian / 2 * 3.14159265358979 / 180)) + (Duan2 - Duan1) / Sin(Abs(FaXian) / 180 * 3.14159265358979)
            JuLi1 = JuLi1 + J11
            JuLi2 = (JD.R + Duan2) * Tan(Abs(FaXian / 2 * 3.14159265358979 / 180)) + (Duan1 - Duan2) / Sin(Abs(FaXian) / 180 * 3.14159265358979)
            JuLi2 = JuLi2 + J22
            '-----------------计算主圆曲线长----------------------
            Dim YuanLiCheng As Double
            ' Circular arc length = (|α| - β1 - β2)·R. Example: |α| = 30°, R = 500, Ls1 = Ls2 =
            ' 100 gives β = 0.1 rad each, so (0.5236 - 0.2)·500 ≈ 161.8.
            YuanLiCheng = (Abs(FaXian) - LSJ1 - LSJ2) * 3.14159265358979 / 180 * JD.R
            '----------------计算交点坐标及里程-------------------
            Call Pol(JD.x - JD0.x, JD.y - JD0.y, DD)
            ' ZH sits JuLi1 before this point's chainage. The HY, YH and HZ chainages below add
            ' Ls1, the arc length and Ls2 in turn.
            ZHPoint.Licheng = JD.Licheng - JuLi1
            Fa1 = DD(1)
            ' Fa2 is the outgoing bearing reversed (Fa1 + FaXian - 180), so the second spiral can
            ' be laid out backwards from HZ.
            Fa2 = DD(1) + FaXian - 180
            ' ZH lies on the straight from JD0 to JD, at distance (straight length - JuLi1) from
            ' JD0.
            Call Rec(DD(0) - JuLi1, Fa1, DD)
            ZHPoint.x = JD0.x + DD(0)
            ZHPoint.y = JD0.y + DD(1)
            ' HZ lies JuLi2 from JD along the outgoing bearing Fa1 + FaXian.
            Call Rec(JuLi2, Fa1 + FaXian, DD)
            HZPoint.x = JD.x + DD(0)
            HZPoint.y = JD.y + DD(1)
            HYPoint.Licheng = ZHPoint.Licheng + JD.Ls1
            YHPoint.Licheng = HYPoint.Licheng + YuanLiCheng
            HZPoint.Licheng = YHPoint.Licheng + JD.Ls2
            '---------------计算曲线要素及里程——------------------
            Dim xm As Double, ym As Double
            Dim FaHY As Double, FaYH As Double
            ' Spiral end coordinates in the local frame at ZH. The chord turns from Fa1 by
            ' atan(ym/xm) toward the curve side given by QHJiaJiao.
            xm = JD.Ls1 - JD.Ls1 ^ 3 / (40 * JD.R ^ 2)
            ym = JD.Ls1 ^ 2 / (6 * JD.R) - JD.Ls1 ^ 4 / (336 * JD.R ^ 3)
            S = Sqrt(xm ^ 2 + ym ^ 2)
            FaHY = Fa1 + Atan(ym / xm) * QHJiaJiao * 180 / 3.14159265358979
            Call Rec(S, FaHY, DD)
            HYPoint.x = ZHPoint.x + DD(0)
            HYPoint.y = ZHPoint.y + DD(1)
            xm = JD.Ls2 - JD.Ls2 ^ 3 / (40 * JD.R ^ 2)
            ym = JD.Ls2 ^ 2 / (6 * JD.R) - JD.Ls2 ^ 4 / (336 * JD.R ^ 3)
            ' Mirror of the HY step: from HZ along the reversed bearing Fa2, the chord turns the
            ' opposite way, hence the minus sign.
            FaYH = Fa2 - Atan(ym / xm) * QHJiaJiao * 180 / 3.14159265358979
            S = Sqrt(xm ^ 2 + ym ^ 2)
            Call Rec(S, FaYH, DD)
            YHPoint.x = HZPoint.x + DD(0)
            YHPoint.y = HZPoint.y + DD(1)
            Call Pol(JD1.x - JD.x, JD1.y - JD.y, DD)
            '----------------确认定线交点下一个交点的位置——-----------------
            LS2B = HZPoint.Licheng + DD(0) - JuLi2

            Dim L As Double, FaQie As Double
            ' The ranges are half-open so each chainage matches one piece. A chainage exactly at
            ' HZ fails the strict < test of the second spiral and is picked up as the start of the
            ' next straight.
            If Licheng >= ZHListent And Licheng <= ZHPoint.Licheng Then
                Call Pol(JD.x - ZHx, JD.y - ZHy, DD)
                FangXiang = DD(1)
                FaXianJiao = DD(1) + 90
                X0 = ZHx
                Y0 = ZHy
                S = Licheng - ZHListent
                Result.WeiZhi = LocationOfWay.QuXianWai
                ZhaoDao = True
                Exit Do
            End If
            If Licheng > ZHPoint.Licheng And Licheng <= HYPoint.Licheng Then
                L = Licheng - ZHPoint.Licheng
                ' Clothoid series coordinates at length L from ZH; at L = Ls1 they equal the xm
                ' and ym used above for HY.
                xm = L - L ^ 5 / (40 * JD.R ^ 2 * JD.Ls1 ^ 2)
                ym = L ^ 3 / (6 * JD.R * JD.Ls1) - L ^ 7 / (336 * JD.R ^ 3 * JD.Ls1 ^ 3)
                S = Sqrt(xm ^ 2 + ym ^ 2)
                FangXiang = Fa1 + QHJiaJiao * Atan(ym / xm) * 180 / 3.14159265358979
                ' The tangent turns by L²/(2·R·Ls1) radians from Fa1; at L = Ls1 this equals LSJ1.
                ' Adding 90 gives the normal.
                FaXianJiao = Fa1 + L ^ 2 / (2 * JD.R * JD.Ls1) * 180 / 3.14159265358979 * QHJiaJiao + 90
                X0 = ZHPoint.x
                Y0 = ZHPoint.y
                Result.WeiZhi = LocationOfWay.DiYiHuanQu
                ZhaoDao = True
                Exit Do
            End If
            If Licheng > HYPoint.Licheng And Licheng <= YHPoint.Licheng Then
                Call Pol(YHPoint.x - HYPoint.x, YHPoint.y - HYPoint.y, DD)
                ' Subtracting half the central angle from the HY→YH chord bearing gives the
                ' tangent bearing at HY. For a 161.8 arc on R = 500 that half angle is about
                ' 9.27°.
                FaQie = DD(1) - (YHPoint.Licheng - HYPoint.Licheng) / JD.R * 180 / 3.14159265358979 * 0.5 * QHJiaJiao
                L = Licheng - HYPoint.Licheng
                FangXiang = FaQie + L / JD.R * 180 / 3.14159265358979 * 0.5 * QHJiaJiao
                FaXianJiao = FangXiang + L / JD.R * 90 / 3.14159265358979 * QHJiaJiao + 90
                ' A chord subtending arc L has length 2R·sin(L/2R); its bearing is the HY tangent
                ' turned by L/2R, as FangXiang above.
                S = 2 * JD.R * Sin(L / JD.R * 90 / 3.14159265358979 * 3.14159265358979 / 180)
                X0 = HYPoint.x
                Y0 = HYPoint.y
                Result.WeiZhi = LocationOfWay.YuanQuXian
                ZhaoDao = True
                Exit Do
            End If
            If Licheng > YHPoint.Licheng And Licheng < HZPoint.Licheng Then
                ' L is measured backwards from HZ, so the mirrored formulas use Fa2. The -90 on a
                ' reversed bearing gives the same side as +90 on the forward bearing.
                L = HZPoint.Licheng - Licheng
                xm = L - L ^ 5 / (40 * JD.R ^ 2 * JD.Ls2 ^ 2)
                ym = L ^ 3 / (6 * JD.R * JD.Ls2) - L ^ 7 / (336 * JD.R ^ 3 * JD.Ls2 ^ 3)
                S = Sqrt(xm ^ 2 + ym ^ 2)
                FangXiang = Fa2 - QHJiaJiao * Atan(ym / xm) * 180 / 3.14159265358979
                FaXianJiao = Fa2 - L ^ 2 / (2 * JD.R * JD.Ls2) * 180 / 3.14159265358979 * QHJiaJiao - 90
                X0 = HZPoint.x
                Y0 = HZPoint.y
                Result.WeiZhi = LocationOfWay.DiErHuanQu
                ZhaoDao = True
                Exit Do
            End If
            ' The chainage is past this curve, so the next straight starts at HZ.
            ZHListent = HZPoint.Licheng
            ZHx = HZPoint.x
            ZHy = HZPoint.y
            i = i + 1
        Loop
        ' Only the final straight is left, from the last HZ to the last point (JD1 holds the last
        ' item after the loop).
        If Not ZhaoDao Then
            If Licheng >= ZHListent And Licheng <= Me.ZhongDianLiCheng Then
                Call Pol(JD1.x - ZHx, JD1.y - ZHy, DD)
                FangXiang = DD(1)
                FaXianJiao = DD(1) + 90
                X0 = ZHx
                Y0 = ZHy
                S = Licheng - ZHListent
                Result.WeiZhi = LocationOfWay.QuXianWai
            End If
        End If
        ' One wrap brings the normal back into 0..360, which is enough because the additions above
        ' exceed a turn by at most one.
        If FaXianJiao > 360 Then
            FaXianJiao = FaXianJiao - 360
        End If
        If FaXianJiao < 0 Then
            FaXianJiao = FaXianJiao + 360
        End If
        ' The shared tail for every piece: walk chord S on FangXiang from (X0, Y0), then apply the
        ' offset as in the two-point case.
        Call Rec(S, FangXiang, DD)
        X = X0 + DD(0)
        Y = Y0 + DD(1)
        Call Rec(JuZhong, FaXianJiao - 90 + (180 / 3.14159265358979 * JiaJiao), DD)
        Result.x = X + DD(0)
        Result.y = Y + DD(1)
        Result.RightFaxian = FaXianJiao * 3.14159265358979 / 180
        Result.Licheng = Licheng
        Result.PianJu = JuZhong
        Return Result
    End Function
    ''' <summary>
    ''' JinShiLiCheng is an optional starting guess for the chainage. The result carries the
    ''' converged chainage, the input X/Y and the signed offset in PianJu.
    ''' </summary>
    Public Function GetLiCheng(ByVal JiShuanDianX As Double, ByVal JiShuanDianY As Double, Optional ByVal JinShiLiCheng As Double = 0) As LiChengPoint
        Dim Juli As Double
        Dim DD(1) As Double
        Dim jiaxishu As Integer

        Dim LiChengPoint As New LiChengPoint
        ' 0 means no guess, so iteration starts mid-route; a real guess of exactly 0 is treated
        ' the same way.
        If JinShiLiCheng = 0 Then
            LiChengPoint.Licheng = 0.5 * (Me.QiShiLiCheng + Me.ZhongDianLiCheng)
        Else
            LiChengPoint.Licheng = JinShiLiCheng
        End If
        Do
            ' The estimate can drift outside the route when the point is far from it; the range
            ' check then ends the search.
            If LiChengPoint.Licheng < Me.QiShiLiCheng Or LiChengPoint.Licheng > Me.ZhongDianLiCheng Then
                Dim Content As String
                Content = "所反算的坐标到线路距离太远，不能求出其里程"
                RaiseEvent LichengOut(Content)
                Return LiChengPoint
            End If
            LiChengPoint = Me.GetCoordinates(LiChengPoint.Licheng, 0, 3.14159265358979 / 2)
            ' Pol_Rad gives the angle in radians so it can be compared with RightFaxian. Juli is
            ' the projection of the point's vector onto the tangent, and it is zero once the point
            ' lies on the normal.
            Pol_Rad(JiShuanDianX - LiChengPoint.x, JiShuanDianY - LiChengPoint.y, DD)
            Juli = DD(0) * (Sin(LiChengPoint.RightFaxian - (DD(1))))
            ' Only half the projection is applied on each step: Juli = 10 moves the chainage by 5.
            ' There is no iteration limit, so the loop ends only on convergence below 0.001 or on
            ' leaving the range.
            LiChengPoint.Licheng = LiChengPoint.Licheng + Juli * 0.5
        Loop Until Abs(Juli) < 0.001
        Pol_Rad(LiChengPoint.x - JiShuanDianX, LiChengPoint.y - JiShuanDianY, DD)
        ' The sign of the offset comes from this sine test on the vector from the point back to
        ' the centerline point.
        If Sin(LiChengPoint.RightFaxian - 90 - (DD(1))) >= 0 Then
            jiaxishu = 1
        Else
            jiaxishu = -1
        End If
        ' x and y are reset to the input point; PianJu is its distance from the centerline point,
        ' carrying the sign found above.
        LiChengPoint.x = JiShuanDianX
        LiChengPoint.y = JiShuanDianY
        LiChengPoint.PianJu = DD(0) * jiaxishu
        Return LiChengPoint

    End Function
    ''' <summary>
    ''' Works out the piece of this point's curve that holds the chainage, the left and right edge
    ''' rises (ZuoGong and YouGong, relative to the centerline H) and the widening, then the
    ''' elevation PianJuH at the point's offset, rotating about the centerline.
    ''' </summary>
    Private Function GetGaoCha(ByVal Lichengdian As LiChengPoint, ByVal JiSuanJiaoDian As PingJiaoDian) As LiChengPoint
        With Lichengdian
            Dim WeiZhi As LocationOfWay
            Dim ZuoGong As Double, YouGong As Double, ZuoJiaKuan As Double, YouJiaKuan As Double
            ' Inside this inner With, "." refers to JiSuanJiaoDian; after its End With, "." refers
            ' to Lichengdian again.
            With JiSuanJiaoDian
                ' The pieces are ≤ZH or >HZ, (ZH,HY], (HY,YH] and (YH,HZ]. These use the chainages
                ' stored on the PingJiaoDian, which GetCoordinates does not write.
                If Lichengdian.Licheng <= .ZHLiCheng Or Lichengdian.Licheng > .HZLiCheng Then WeiZhi = LocationOfWay.QuXianWai
                If Lichengdian.Licheng > .ZHLiCheng And Lichengdian.Licheng <= .HYLiCheng Then WeiZhi = LocationOfWay.DiYiHuanQu
                If Lichengdian.Licheng > .HYLiCheng And Lichengdian.Licheng <= .YHLiCheng Then WeiZhi = LocationOfWay.YuanQuXian
                If Lichengdian.Licheng > .YHLiCheng And Lichengdian.Licheng <= .HZLiCheng Then WeiZhi = LocationOfWay.DiErHuanQu
                ' With no superelevation both sides keep the normal crown. Example: width 7 and
                ' LuMianHenPo 0.02 give edges at -0.07, and an offset of 2 gives -0.04. Beyond the
                ' half-width the LuJianHenPo slope applies, up to LuJianKuan, and the surface
                ' stays level past that.
                If .ChaoGaoHenPo = 0 Then
                    ZuoGong = LuMiangKuanDu / 2 * LuMianHenPo * -1
                    YouGong = LuMiangKuanDu / 2 * LuMianHenPo * -1
                    Dim PianJu As Double
                    PianJu = Abs(Lichengdian.PianJu)
                    If PianJu >= 0 And PianJu <= LuMiangKuanDu * 0.5 Then
                        Lichengdian.PianJuH = -1 * Abs(Lichengdian.PianJu) * LuMianHenPo
                    ElseIf PianJu >= (LuMiangKuanDu * 0.5) And PianJu <= (LuMiangKuanDu * 0.5 + LuJianKuan) Then
                        Lichengdian.PianJuH = ZuoGong - (Abs(Lichengdian.PianJu) - (LuMiangKuanDu * 0.5)) * LuJianHenPo
                    ElseIf PianJu >= LuMiangKuanDu * 0.5 + LuJianKuan Then
                        Lichengdian.PianJuH = ZuoGong - LuJianKuan * LuJianHenPo
                    End If
                    Lichengdian.PianJuH = Lichengdian.PianJuH + Lichengdian.H
                    Lichengdian.ZuoJiaKuan = 0
                    Lichengdian.YouJiaKuan = 0
                    Lichengdian.ZuoGaiH = ZuoGong
                    Lichengdian.YouGaiH = YouGong
                    Lichengdian.WeiZhi = WeiZhi
                    Return Lichengdian
                End If
                ' By their formulas, Case 1 runs from ZHLiCheng over Ls1, Case 2 holds the full
                ' values and Case 3 runs from YHLiCheng over Ls2. Any other WeiZhi falls to Case
                ' Else, which uses the normal crown.
                Select Case WeiZhi
                    Case 1
                        Dim TempLc As Double
                        ' TempLc is where the outer edge reaches +LuMianHenPo. Example: Ls1 = 60,
                        ' crown 0.02, superelevation 0.06 gives 2·0.02/0.08·60 = 30; with width 7,
                        ' ZuoGong there is -0.07 + 0.08/60·3.5·30 = +0.07.
                        TempLc = (2 * LuMianHenPo / (LuMianHenPo + .ChaoGaoHenPo)) * .Ls1
                        ZuoGong = -LuMiangKuanDu * 0.5 * LuMianHenPo + (LuMianHenPo + .ChaoGaoHenPo) / .Ls1 * _
                                            LuMiangKuanDu * 0.5 * (Lichengdian.Licheng - .ZHLiCheng)
                        ' The inner edge holds the crown until TempLc, then drops linearly to
                        ' -width/2·ChaoGaoHenPo at HY, matching Case 2.
                        If Lichengdian.Licheng > (.ZHLiCheng + TempLc) Then
                            YouGong = -0.5 * LuMiangKuanDu * LuMianHenPo + LuMiangKuanDu / 2 * _
                                                             (LuMianHenPo - .ChaoGaoHenPo) / (.Ls1 - TempLc) * _
                                                             (Lichengdian.Licheng - (.ZHLiCheng + TempLc))
                        Else
                            YouGong = -0.5 * LuMiangKuanDu * LuMianHenPo
                        End If
                        ZuoJiaKuan = 0
                        ' Linear widening grows in proportion to distance from ZH. The other
                        ' branch uses 4t³ - 3t⁴ with t = (chainage - ZH)/Ls1, which is 0.3125 of
                        ' full widening at t = 0.5 and exactly full at t = 1.
                        If JiaKuanGuoDu = JiaKuanFangsi.XianXIng Then  '-----------线性加宽计算-------
                            YouJiaKuan = .QuanJiaKuan / .Ls1 * (Lichengdian.Licheng - .ZHLiCheng)
                        Else
                            YouJiaKuan = (4 * ((Lichengdian.Licheng - .ZHLiCheng) / .Ls1) ^ 3 - 3 * ((Lichengdian.Licheng - .ZHLiCheng) / .Ls1) ^ 4) * .QuanJiaKuan '3次抛物线方程——
                        End If
                    Case 2 '----------圆曲线中各加宽值计算
                        ' Full superelevation: one edge is +width/2·ChaoGaoHenPo and the other is
                        ' its negative, with full widening.
                        ZuoGong = LuMiangKuanDu / 2 * .ChaoGaoHenPo
                        YouGong = LuMiangKuanDu / 2 * .ChaoGaoHenPo * -1
                        ZuoJiaKuan = 0
                        YouJiaKuan = .QuanJiaKuan
                    Case 3  '-----------第二缓和曲线加宽值计算
                        Dim TempLc As Double
                        ' Mirror of Case 1: ZuoGong falls from full superelevation at YH, and the
                        ' inner edge returns to the crown over the last TempLc before HZ. Widening
                        ' uses the distance back from HZ.
                        TempLc = (2 * LuMianHenPo / (LuMianHenPo + .ChaoGaoHenPo)) * .Ls2
                        ZuoGong = 0.5 * LuMiangKuanDu * .ChaoGaoHenPo - _
                             0.5 * LuMiangKuanDu * (.ChaoGaoHenPo + LuMianHenPo) / .Ls2 * (Lichengdian.Licheng - .YHLiCheng)
                        If Lichengdian.Licheng > (.HZLiCheng - TempLc) Then
                            YouGong = -0.5 * LuMiangKuanDu * LuMianHenPo
                        Else
                            YouGong = -0.5 * LuMiangKuanDu * .ChaoGaoHenPo + LuMiangKuanDu * 0.5 * _
                                                (.ChaoGaoHenPo - LuMianHenPo) / (.Ls2 - TempLc) * (Lichengdian.Licheng - .YHLiCheng)
                        End If
                        If JiaKuanGuoDu = JiaKuanFangsi.XianXIng Then
                            YouJiaKuan = .QuanJiaKuan / .Ls2 * (.HZLiCheng - Lichengdian.Licheng)
                        Else
                            YouJiaKuan = (4 * ((.HZLiCheng - Lichengdian.Licheng) / .Ls2) ^ 3 - 3 * ((.HZLiCheng - Lichengdian.Licheng) / .Ls2) ^ 4) * .QuanJiaKuan
                        End If

                    Case Else
                        ZuoGong = -0.5 * LuMiangKuanDu * LuMianHenPo
                        YouGong = -0.5 * LuMiangKuanDu * LuMianHenPo
                        Dim PianJu As Double
                        PianJu = Abs(Lichengdian.PianJu)
                        If PianJu >= 0 And PianJu <= LuMiangKuanDu * 0.5 Then
                            Lichengdian.PianJuH = -1 * Abs(Lichengdian.PianJu) * LuMianHenPo
                        ElseIf PianJu >= (LuMiangKuanDu * 0.5) And PianJu <= (LuMiangKuanDu * 0.5 + LuJianKuan) Then
                            Lichengdian.PianJuH = ZuoGong - (Abs(Lichengdian.PianJu) - (LuMiangKuanDu * 0.5)) * LuJianHenPo
                        ElseIf PianJu >= LuMiangKuanDu * 0.5 + LuJianKuan Then
                            Lichengdian.PianJuH = ZuoGong - LuJianKuan * LuJianHenPo
                        End If
                        Lichengdian.PianJuH = Lichengdian.PianJuH + Lichengdian.H
                        Lichengdian.ZuoJiaKuan = 0
                        Lichengdian.YouJiaKuan = 0
                        Lichengdian.ZuoGaiH = ZuoGong
                        Lichengdian.YouGaiH = YouGong
                        Lichengdian.WeiZhi = WeiZhi
                        Return Lichengdian
                End Select
                ' The sides were computed for a non-negative ZhuanXianJiao; a negative one mirrors
                ' the edge rises and widening between left and right.
                If .ZhuanXianJiao >= 0 Then
                Else
                    Dim temp As Double
                    temp = ZuoGong
                    ZuoGong = YouGong
                    YouGong = temp
                    temp = ZuoJiaKuan
                    ZuoJiaKuan = YouJiaKuan
                    YouJiaKuan = temp
                End If

            End With
            ' A non-negative offset uses the right side. The edge slope (rise ÷ half-width) is
            ' applied across the pavement, widening and LuJianKuan, and is capped at that total
            ' width. Example: YouGong = -0.21 on width 7 at offset 2 gives 2·(-0.21/3.5) = -0.12.
            If .PianJu >= 0 Then
                Dim GetPianJu As Double
                GetPianJu = Abs(.PianJu)
                If GetPianJu <= 0.5 * LuMiangKuanDu + YouJiaKuan + LuJianKuan Then
                    .PianJuH = Abs(.PianJu) * (YouGong / LuMiangKuanDu * 2)
                ElseIf GetPianJu > 0.5 * LuMiangKuanDu + YouJiaKuan + LuJianKuan Then
                    .PianJuH = (0.5 * LuMiangKuanDu + YouJiaKuan + LuJianKuan) * (YouGong / LuMiangKuanDu * 2)
                End If
            Else
                Dim GetPianJu As Double
                GetPianJu = Abs(.PianJu)
                If GetPianJu <= 0.5 * LuMiangKuanDu + ZuoJiaKuan + LuJianKuan Then
                    .PianJuH = Abs(.PianJu) * (ZuoGong / LuMiangKuanDu * 2)
                ElseIf GetPianJu > 0.5 * LuMiangKuanDu + ZuoJiaKuan + LuJianKuan Then
                    .PianJuH = (0.5 * LuMiangKuanDu + ZuoJiaKuan + LuJianKuan) * (ZuoGong / LuMiangKuanDu * 2)
                End If
            End If
            ' The cross-fall is relative to the centerline, so H is added to get an absolute
            ' elevation.
            .PianJuH = .PianJuH + .H
            .ZuoJiaKuan = ZuoJiaKuan
            .YouJiaKuan = YouJiaKuan
            .ZuoGaiH = ZuoGong
            .YouGaiH = YouGong
            .WeiZhi = WeiZhi
            Return Lichengdian
        End With
    End Function
    ''' <summary>
    ''' The Boolean only selects this overload. Here the inner edge stays at the crown height and
    ''' the centerline rises by ZhongGong, so every side value is measured from the original
    ''' centerline.
    ''' </summary>
    Private Function GetGaoCha(ByVal Lichengdian As LiChengPoint, ByVal JiSuanJiaoDian As PingJiaoDian, ByVal YouXuanZhuan As Boolean) As LiChengPoint
        With Lichengdian
            Dim WeiZhi As LocationOfWay
            Dim ZuoGong As Double, YouGong As Double, ZhongGong As Double, ZuoJiaKuan As Double, YouJiaKuan As Double
            With JiSuanJiaoDian
                If Lichengdian.Licheng <= .ZHLiCheng Or Lichengdian.Licheng > .HZLiCheng Then WeiZhi = LocationOfWay.QuXianWai
                If Lichengdian.Licheng > .ZHLiCheng And Lichengdian.Licheng <= .HYLiCheng Then WeiZhi = LocationOfWay.DiYiHuanQu
                If Lichengdian.Licheng > .HYLiCheng And Lichengdian.Licheng <= .YHLiCheng Then WeiZhi = LocationOfWay.YuanQuXian
                If Lichengdian.Licheng > .YHLiCheng And Lichengdian.Licheng <= .HZLiCheng Then WeiZhi = LocationOfWay.DiErHuanQu
                ' Same crown handling as the other overload, with ZhongGaiH set to 0.
                If .ChaoGaoHenPo = 0 Then
                    ZuoGong = -0.5 * LuMiangKuanDu * LuMianHenPo
                    YouGong = -0.5 * LuMiangKuanDu * LuMianHenPo
                    Dim PianJu As Double
                    PianJu = Abs(Lichengdian.PianJu)
                    If PianJu >= 0 And PianJu <= LuMiangKuanDu * 0.5 Then
                        Lichengdian.PianJuH = -1 * Abs(Lichengdian.PianJu) * LuMianHenPo
                    ElseIf PianJu >= (LuMiangKuanDu * 0.5) And PianJu <= (LuMiangKuanDu * 0.5 + LuJianKuan) Then
                        Lichengdian.PianJuH = ZuoGong - (Abs(Lichengdian.PianJu) - (LuMiangKuanDu * 0.5)) * LuJianHenPo
                    ElseIf PianJu >= LuMiangKuanDu * 0.5 + LuJianKuan Then
                        Lichengdian.PianJuH = ZuoGong - LuJianKuan * LuJianHenPo
                    End If
                    Lichengdian.PianJuH = Lichengdian.PianJuH + Lichengdian.H
                    Lichengdian.ZuoJiaKuan = 0
                    Lichengdian.YouJiaKuan = 0
                    Lichengdian.ZuoGaiH = ZuoGong
                    Lichengdian.YouGaiH = YouGong
                    Lichengdian.ZhongGaiH = 0
                    Lichengdian.WeiZhi = WeiZhi
                    Return Lichengdian
                End If
                Select Case WeiZhi
                    Case 1
                        Dim TempLc As Double
                        ' TempLc is the length from ZH before the centerline starts to rise.
                        ' Example: crown 0.02, superelevation 0.06, Ls1 = 60 give 20. ZhongGong
                        ' then grows linearly to width/2·(0.06 - 0.02) = 0.14 at HY for width 7.
                        TempLc = (LuMianHenPo / .ChaoGaoHenPo) * .Ls1
                        If Lichengdian.Licheng > (.ZHLiCheng + TempLc) And Lichengdian.Licheng <= (.HYLiCheng) Then
                            ZhongGong = 0.5 * LuMiangKuanDu * (.ChaoGaoHenPo - LuMianHenPo) / (.Ls1 - TempLc) * _
                                                             (Lichengdian.Licheng - (.ZHLiCheng + TempLc))

                        Else
                            ZhongGong = 0
                        End If
                        ' The outer edge rises at width·ChaoGaoHenPo/Ls1 per unit length. For the
                        ' example it reaches -0.07 + 0.42 = 0.35 at HY, while the inner edge stays
                        ' at -0.07.
                        ZuoGong = -0.5 * LuMiangKuanDu * LuMianHenPo + LuMiangKuanDu * .ChaoGaoHenPo / .Ls1 * _
                                            (Lichengdian.Licheng - .ZHLiCheng)
                        YouGong = -0.5 * LuMiangKuanDu * LuMianHenPo
                        ZuoJiaKuan = 0
                        If JiaKuanGuoDu = JiaKuanFangsi.XianXIng Then  '-----------线性加宽计算-------
                            YouJiaKuan = .QuanJiaKuan / .Ls1 * (Lichengdian.Licheng - .ZHLiCheng)
                        Else
                            YouJiaKuan = (4 * ((Lichengdian.Licheng - .ZHLiCheng) / .Ls1) ^ 3 - 3 * ((Lichengdian.Licheng - .ZHLiCheng) / .Ls1) ^ 4) * _
                                                              .QuanJiaKuan '3次抛物线方程——
                        End If
                    Case 2 '----------圆曲线中各加宽值计算
                        ' Full values: the centerline is raised width/2·(superelevation - crown)
                        ' and the outer edge sits width·ChaoGaoHenPo above the inner edge.
                        ZhongGong = (0.5 * LuMiangKuanDu) * (.ChaoGaoHenPo - LuMianHenPo)
                        ZuoGong = -0.5 * LuMiangKuanDu * LuMianHenPo + LuMiangKuanDu * .ChaoGaoHenPo
                        YouGong = -0.5 * LuMiangKuanDu * LuMianHenPo
                        ZuoJiaKuan = 0
                        YouJiaKuan = .QuanJiaKuan
                    Case 3  '-----------第二缓和曲线加宽值计算
                        Dim TempLc As Double
                        ' Mirror of Case 1: ZhongGong falls from its full value at YH to 0 at HZ -
                        ' TempLc, and the outer edge falls back to the crown at HZ.
                        TempLc = (LuMianHenPo / .ChaoGaoHenPo) * .Ls2
                        If Lichengdian.Licheng < (.HZLiCheng - TempLc) Then
                            ZhongGong = 0.5 * LuMiangKuanDu * (.ChaoGaoHenPo - LuMianHenPo) - _
                                                0.5 * LuMiangKuanDu * (.ChaoGaoHenPo - LuMianHenPo) / (.Ls2 - TempLc) * _
                                                (Lichengdian.Licheng - .YHLiCheng)
                        Else
                            ZhongGong = 0
                        End If
                        ZuoGong = -0.5 * LuMiangKuanDu * LuMianHenPo + LuMiangKuanDu * .ChaoGaoHenPo - _
                                             LuMiangKuanDu * .ChaoGaoHenPo / .Ls2 * (Lichengdian.Licheng - .YHLiCheng)
                        YouGong = -0.5 * LuMiangKuanDu * LuMianHenPo
                        ZuoJiaKuan = 0
                        If JiaKuanGuoDu = JiaKuanFangsi.XianXIng Then
                            YouJiaKuan = .QuanJiaKuan / .Ls2 * (.HZLiCheng - Lichengdian.Licheng)
                        Else
                            YouJiaKuan = (4 * ((.HZLiCheng - Lichengdian.Licheng) / .Ls2) ^ 3 - 3 * ((.HZLiCheng - Lichengdian.Licheng) / .Ls2) ^ 4) * .QuanJiaKuan
                        End If
                    Case Else
                        ZuoGong = -0.5 * LuMiangKuanDu * LuMianHenPo
                        YouGong = -0.5 * LuMiangKuanDu * LuMianHenPo
                        Dim PianJu As Double
                        PianJu = Abs(Lichengdian.PianJu)
                        If PianJu >= 0 And PianJu <= LuMiangKuanDu * 0.5 Then
                            Lichengdian.PianJuH = -1 * Abs(Lichengdian.PianJu) * LuMianHenPo
                        ElseIf PianJu >= (LuMiangKuanDu * 0.5) And PianJu <= (LuMiangKuanDu * 0.5 + LuJianKuan) Then
                            Lichengdian.PianJuH = ZuoGong - (Abs(Lichengdian.PianJu) - (LuMiangKuanDu * 0.5)) * LuJianHenPo
                        ElseIf PianJu >= LuMiangKuanDu * 0.5 + LuJianKuan Then
                            Lichengdian.PianJuH = ZuoGong - LuJianKuan * LuJianHenPo
                        End If
                        Lichengdian.PianJuH = Lichengdian.PianJuH + Lichengdian.H
                        Lichengdian.ZuoJiaKuan = 0
                        Lichengdian.YouJiaKuan = 0
                        Lichengdian.ZuoGaiH = ZuoGong
                        Lichengdian.YouGaiH = YouGong
                        Lichengdian.ZhongGaiH = ZhongGong
                        Lichengdian.WeiZhi = WeiZhi
                        Return Lichengdian
                End Select
            End With
            ' Only the edges and widening are swapped for a negative ZhuanXianJiao; ZhongGong is
            ' the same on both sides.
            If JiSuanJiaoDian.ZhuanXianJiao >= 0 Then
            Else
                Dim temp As Double
                temp = ZuoGong
                ZuoGong = YouGong
                YouGong = temp
                temp = ZuoJiaKuan
                ZuoJiaKuan = YouJiaKuan
                YouJiaKuan = temp
            End If
            If .PianJu >= 0 Then
                Dim GetPianJu As Double
                GetPianJu = Abs(.PianJu)
                If GetPianJu <= 0.5 * LuMiangKuanDu + YouJiaKuan + LuJianKuan Then
                    ' The slope uses the side rise minus ZhongGong, so it is taken from the raised
                    ' centerline. Example: YouGong = -0.07 and ZhongGong = 0.14 at offset 3.5 give
                    ' -0.21, and adding ZhongGong back gives -0.07.
                    .PianJuH = Abs(.PianJu) * ((YouGong - ZhongGong) / LuMiangKuanDu * 2)
                ElseIf GetPianJu > 0.5 * LuMiangKuanDu + YouJiaKuan + LuJianKuan Then
                    .PianJuH = (0.5 * LuMiangKuanDu + YouJiaKuan + LuJianKuan) * ((YouGong - ZhongGong) / LuMiangKuanDu * 2)
                End If
            Else
                Dim GetPianJu As Double
                GetPianJu = Abs(.PianJu)
                If GetPianJu <= 0.5 * LuMiangKuanDu + ZuoJiaKuan + LuJianKuan Then
                    .PianJuH = Abs(.PianJu) * ((ZuoGong - ZhongGong) / LuMiangKuanDu * 2)
                ElseIf GetPianJu > 0.5 * LuMiangKuanDu + ZuoJiaKuan + LuJianKuan Then
                    .PianJuH = (0.5 * LuMiangKuanDu + ZuoJiaKuan + LuJianKuan) * ((ZuoGong - ZhongGong) / LuMiangKuanDu * 2)
                End If
            End If
            ' Both H and the centerline rise are added to get the absolute elevation.
            .PianJuH = .PianJuH + .H + ZhongGong
            .ZuoJiaKuan = ZuoJiaKuan
            .YouJiaKuan = YouJiaKuan
            .ZuoGaiH = ZuoGong
            .YouGaiH = YouGong
            .ZhongGaiH = ZhongGong
            .WeiZhi = WeiZhi
            Return Lichengdian
        End With
    End Function
    ''' <summary>
    ''' Returns the first position whose [ZHLiCheng, HZLiCheng) span holds the chainage, or 0 when
    ''' none matches or the collection is empty.
    ''' </summary>
    Private Function FindJiaoDian(ByVal licheng As Double) As Long
        Dim Jiaodian As New PingJiaoDian
        Dim i As Long
        If Me.Count <> 0 Then   '-----为防出现错误，有交点才计算----------
            For i = 1 To Me.Count
                Jiaodian = Me.Item(i)
                If licheng >= Jiaodian.ZHLiCheng And licheng < Jiaodian.HZLiCheng Then
                    FindJiaoDian = i
                    Exit For
                End If
            Next i
        Else
            FindJiaoDian = 0
        End If
    End Function
    ''' <summary>
    ''' An empty collection returns the input unchanged.
    ''' </summary>
    Public Function GetGaoCaFromZhongXian(ByVal LichengDian As LiChengPoint) As LiChengPoint
        If Me.Count = 0 Then
            Return LichengDian
        End If
        Dim JiaoDianHao As Long
        Dim JiaoDian As New PingJiaoDian
        JiaoDianHao = Me.FindJiaoDian(LichengDian.Licheng)
        ' With no matching curve, item 1 is used. Its curve chainages usually place the chainage
        ' outside the curve, giving the normal crown.
        If JiaoDianHao = 0 Then
            JiaoDianHao = 1
        End If
        JiaoDian = Me.Item(JiaoDianHao)
        ' XuanZhuanZhou 0 selects the centerline overload and 1 the raised-centerline overload;
        ' any other value returns the point unchanged.
        Select Case Me.XuanZhuanZhou
            Case 0
                LichengDian = GetGaoCha(LichengDian, JiaoDian)
            Case 1
                LichengDian = GetGaoCha(LichengDian, JiaoDian, True)
        End Select
        Return LichengDian
    End Function

End Class
End Namespace
