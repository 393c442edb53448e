' Keeps a route's plane intersection points in order and turns them into geometry. GetCoordinates
' walks the points in threes, builds a spiral–circle–spiral curve at each interior point, and
' finds where a mileage falls on a straight, spiral or arc to give coordinates, an offset point
' and the normal direction. GetLiCheng inverts this by calling GetCoordinates until the target
' lies on the normal. GetGaoCaFromZhongXian picks a curve by its ZH/HZ mileages and chooses a
' GetGaoCha overload by the inherited XuanZhuanZhou. UpDate fills each point's Licheng and
' ZhuanXianJiao, which the range checks and side swaps read. Problems raise NoJiaoDian or
' LichengOut and return an empty or default result.
Imports 公路计算程序.LiChengPoint
Namespace 公路计算程序
    Public Class JiaoDianLineWay
        Inherits GongLuCanSu

        ''' <summary>
        ''' Intersection points in route order, addressed by 1-based position. Every calculation
        ''' treats item 1 as the start and the last item as the end, with mileage rising with
        ''' position.
        ''' </summary>
        Private Mcol As New Collection

        Public Sub Clear()
            Mcol.Clear()
        End Sub

        ''' <summary>
        ''' Appends when the list is empty or ID is past the end. Otherwise it inserts after
        ''' position ID and then removes position ID, which swaps the new object into slot ID.
        ''' Example: with five points and ID 3, the new point first lands at 4, the old third point
        ''' is removed, and the new one ends at 3 with the count still five. This works only while
        ''' IDs match positions.
        ''' </summary>
        Public Function Add(ByRef newJiaodian As PingJiaoDian) As PingJiaoDian
            If Mcol.Count = 0 Or newJiaodian.ID > Mcol.Count Then
                Mcol.Add(newJiaodian)
            Else
                Mcol.Add(newJiaodian, After:=newJiaodian.ID)
                Mcol.Remove(newJiaodian.ID)
            End If

            Return newJiaodian
        End Function

        Public Function Count() As Long
            Count = Mcol.Count
        End Function

        ''' <summary>
        ''' Removes by 1-based position, and later points move down one place. Nothing here
        ''' renumbers their ID values, which Add relies on.
        ''' </summary>
        Public Sub Delete(ByVal Index As Integer)
            Mcol.Remove(Index:=Index)
        End Sub

        ''' <summary>
        ''' The untyped Index goes straight to Collection.Item, so a number selects a 1-based
        ''' position.
        ''' </summary>
        Default Public Property Item(ByVal Index) As PingJiaoDian
            Get
                Item = Mcol.Item(Index)
            End Get
            Set(ByVal value As PingJiaoDian)
            End Set
        End Property

        ''' <summary>
        ''' Mileage of the first point. On an empty list it raises NoJiaoDian and returns 0, so a
        ''' caller cannot tell that from a real 0 without handling the event. QiShiZhuangHao below
        ''' follows the same pattern with ZhuangHao.
        ''' </summary>
        Public ReadOnly Property QiShiLiCheng() As Double
            Get
                Dim myJiaodian As PingJiaoDian
                If Mcol.Count = 0 Then
                    RaiseEvent NoJiaoDian("当前线路中无平面交点元素")
                    QiShiLiCheng = 0
                    Exit Property
                Else
                    myJiaodian = Mcol.Item(1)
                    QiShiLiCheng = myJiaodian.Licheng
                End If

            End Get
        End Property

        Public ReadOnly Property QiShiZhuangHao() As Double
            Get
                Dim myJiaodian As PingJiaoDian
                If Mcol.Count = 0 Then
                    RaiseEvent NoJiaoDian("当前线路中无平面交点元素")
                    QiShiZhuangHao = 0
                    Exit Property
                Else
                    myJiaodian = Mcol.Item(1)
                    QiShiZhuangHao = myJiaodian.ZhuangHao
                End If

            End Get
        End Property

        ''' <summary>
        ''' Mileage of the last point, with the same empty-list behaviour; ZhongDianZhuangHao below
        ''' does the same for ZhuangHao.
        ''' </summary>
        Public ReadOnly Property ZhongDianLiCheng() As Double
            Get
                Dim myJiaodian As PingJiaoDian
                If Mcol.Count = 0 Then
                    RaiseEvent NoJiaoDian("当前线路中无平面交点元素")
                    ZhongDianLiCheng = 0
                    Exit Property
                Else
                    myJiaodian = Mcol.Item(Mcol.Count)
                    ZhongDianLiCheng = myJiaodian.Licheng
                End If

            End Get
        End Property

        Public ReadOnly Property ZhongDianZhuangHao() As Double
            Get
                Dim myJiaodian As PingJiaoDian
                If Mcol.Count = 0 Then
                    RaiseEvent NoJiaoDian("当前线路中无平面交点元素")
                    ZhongDianZhuangHao = 0
                    Exit Property
                Else
                    myJiaodian = Mcol.Item(Mcol.Count)
                    ZhongDianZhuangHao = myJiaodian.ZhuangHao
                End If

            End Get
        End Property

        ''' <summary>
        ''' Raised with a message when there are too few points. LichengOut is raised when a
        ''' mileage, or a step of the reverse search, falls outside the first-to-last mileage range.
        ''' </summary>
        Public Event NoJiaoDian(ByVal EventDescription As String)

        Public Event LichengOut(ByVal EventDescription As String)

        ''' <summary>
        ''' Returns the point at mileage Licheng moved JuZhong in a direction JiaJiao radians from
        ''' the tangent, with the normal in RightFaxian (radians) and, past two points, the piece it
        ''' lies on in WeiZhi. Calculate.Pol is used here to give a distance in element 0 and a
        ''' direction in degrees in element 1. Calculate.Rec turns a distance and direction back
        ''' into x and y increments. Angle arithmetic below is therefore in degrees until the result
        ''' is stored.
        ''' </summary>
        Public Function GetCoordinates(ByVal Licheng As Double, ByVal JuZhong As Double, Optional ByVal JiaJiao As Double = Math.PI / 2) As LiChengPoint

            ' Fewer than two points give no line to walk, and the empty LiChengPoint returned
            ' carries no computed position.
            If Count() < 2 Then
                RaiseEvent NoJiaoDian("当前线路无交点，请输入后再计算")
                Return New LiChengPoint
            End If

            Dim yuanLiCheng(1) As Double

            Dim Last_QieXian_faXian_orientation As Double
            Dim Last_QieXian_x, Last_QieXian_y As Double
            Dim HuanJianJu(2) As Double
            Dim ZhuangHuanDian_oriantaion(2) As Double
            Dim ZhuangHuanDian_x, ZhuangHuanDian_y As Double
            Dim StartZhuangHuanDian_x, EndZhuangHuanDian_x As Double
            Dim JiaoDian1 As PingJiaoDian
            Dim JiaoDian2 As PingJiaoDian
            Dim JiaoDian_i1 As PingJiaoDian
            Dim Last_zhongdian As New LiChengPoint
            Dim Endzhongdian As New LiChengPoint
            Dim LastQiEndian As New LiChengPoint
            Dim Zhongdian As New LiChengPoint

            Dim IsFound As Boolean

            Dim zhihuanqianJiao_orientation, zhihuanhouJiao_orientation, zhengzuobian_faxian As Double
            Dim jd_qianhousign As Long
            Dim HuanJianDistance, HuanJianDistance1 As Double
            Dim H, QiheT, QiheL, QieXian_faXian_orientation, QieXian_faXian_orientation_last, HuanQu2Licheng As Double
            Dim HuanQu1Zhi_lu, ZhuangHuanJiao_orientation1, HuanQu2Angel, YuanQu_L, EndlastQiedian_faXian_orientation, LastQiEndian_faXian_orientation As Double
            Dim Linshidistance As Double
            Dim last_zhongdian_licheng, last_zhongdian_x, last_zhongdian_y As Double
            Dim XianxiaFaxiandian_x As Double

            JiaoDian1 = Item(1)
            JiaoDian_i1 = Item(Count())
            ' The bounds come from the stored Licheng of the first and last points, so those must
            ' already be filled; UpDate does this from ZhuangHao.
            If Licheng < JiaoDian1.Licheng Or Licheng > JiaoDian_i1.Licheng Then
                RaiseEvent LichengOut("所求里程超出当前线路里程范围，不能求出其坐标")
                Return New LiChengPoint
            End If

            Dim Result_LCDN As New LiChengPoint

            ' With only two points there is no curve. The line runs straight from the first point,
            ' H is the distance along it, and the normal is the bearing plus 90 degrees.
            If Count() = 2 Then
                Calculate.Pol(JiaoDian_i1.x - JiaoDian1.x, JiaoDian_i1.y - JiaoDian1.y, yuanLiCheng)
                QieXian_faXian_orientation = yuanLiCheng(1)
                Last_QieXian_faXian_orientation = yuanLiCheng(1) + 90
                Last_QieXian_x = JiaoDian1.x
                Last_QieXian_y = JiaoDian1.y
                H = Licheng - JiaoDian1.Licheng
                Calculate.Rec(H, QieXian_faXian_orientation, yuanLiCheng)
                ZhuangHuanDian_x = Last_QieXian_x + yuanLiCheng(0)
                ZhuangHuanDian_y = Last_QieXian_y + yuanLiCheng(1)
                ' The offset direction is the normal minus 90 plus JiaJiao in degrees, which
                ' equals the tangent plus JiaJiao. With the default π/2 the offset lies along the
                ' stored normal; with 0 it would run forward along the tangent.
                Calculate.Rec(JuZhong, Last_QieXian_faXian_orientation - 90 + 180 / Math.PI * JiaJiao, yuanLiCheng)
                Result_LCDN.x = ZhuangHuanDian_x + yuanLiCheng(0)
                Result_LCDN.y = ZhuangHuanDian_y + yuanLiCheng(1)
                Result_LCDN.RightFaxian = Last_QieXian_faXian_orientation * Math.PI / 180
                Result_LCDN.Licheng = Licheng
                Result_LCDN.PianJu = JuZhong
                Return Result_LCDN
            End If

            Dim i As Long

            JiaoDian1 = Item(1)
            ' These track where the previous curve ended (its HZ point). Before any curve they are
            ' the first point, so the first straight starts there.
            last_zhongdian_licheng = JiaoDian1.Licheng
            last_zhongdian_x = JiaoDian1.x
            last_zhongdian_y = JiaoDian1.y

            IsFound = False
            ' Each interior point carries one curve built from its neighbours. The loop builds
            ' that curve, then tests the straight before it and its three pieces in mileage order,
            ' and leaves at the first piece that holds Licheng.
            For i = 2 To Count() - 1
                If IsFound Then Exit For
                JiaoDian1 = Item(i - 1)
                JiaoDian2 = Item(i)
                JiaoDian_i1 = Item(i + 1)

                Calculate.Pol(JiaoDian2.x - JiaoDian1.x, JiaoDian2.y - JiaoDian1.y, yuanLiCheng)
                zhihuanqianJiao_orientation = yuanLiCheng(1)
                zhengzuobian_faxian = yuanLiCheng(1)

                Calculate.Pol(JiaoDian_i1.x - JiaoDian2.x, JiaoDian_i1.y - JiaoDian2.y, yuanLiCheng)
                zhihuanhouJiao_orientation = (yuanLiCheng(1) - 180) '以上为相互垂直为0，角度叠加得出总偏角
                ' The deflection comes from the sign of the sine of the bearing change, which
                ' copes with wrap-around. Example: in 350°, out 10° gives 10 − 350 = −340;
                ' sin(−340°) > 0, so the deflection is 20 with sign +1. In 50°, out 30° gives a
                ' negative sine; 50 − 30 = 20, so the deflection is −20 with sign −1.
                If Math.Sin((yuanLiCheng(1) - zhihuanqianJiao_orientation) * Math.PI / 180) > 0 Then   '若为正，则为左偏角。
                    zhihuanqianJiao_orientation = (yuanLiCheng(1) - zhihuanqianJiao_orientation)
                    If zhihuanqianJiao_orientation < 0 Then
                        zhihuanqianJiao_orientation = zhihuanqianJiao_orientation + 360
                    End If
                    jd_qianhousign = 1
                Else
                    zhihuanqianJiao_orientation = zhihuanqianJiao_orientation - yuanLiCheng(1)
                    If zhihuanqianJiao_orientation < 0 Then
                        zhihuanqianJiao_orientation = zhihuanqianJiao_orientation + 360
                    End If
                    zhihuanqianJiao_orientation = -1 * zhihuanqianJiao_orientation
                    jd_qianhousign = -1
                End If

                HuanQu1Zhi_lu = JiaoDian2.Ls1 ^ 2 / 24 / JiaoDian2.R - JiaoDian2.Ls1 ^ 4 / 2688 / JiaoDian2.R ^ 3  '回旋线的内移量，并不是总的内移量，及h
                HuanQu2Licheng = JiaoDian2.Ls2 ^ 2 / 24 / JiaoDian2.R - JiaoDian2.Ls2 ^ 4 / 2688 / JiaoDian2.R ^ 3

                StartZhuangHuanDian_x = JiaoDian2.Ls1 / 2 - JiaoDian2.Ls1 ^ 3 / (240 * JiaoDian2.R ^ 2) '回旋线的切垂距，及m
                EndZhuangHuanDian_x = JiaoDian2.Ls2 / 2 - JiaoDian2.Ls2 ^ 3 / (240 * JiaoDian2.R ^ 2)

                ' Spiral end angles in degrees, Ls/(2R) converted from radians.
                ZhuangHuanJiao_orientation1 = JiaoDian2.Ls1 / 2 / JiaoDian2.R * 180 / Math.PI
                HuanQu2Angel = JiaoDian2.Ls2 / 2 / JiaoDian2.R * 180 / Math.PI

                ' Tangent lengths from this point back to ZH (HuanJianDistance) and forward to HZ
                ' (HuanJianDistance1) for spirals of unequal length. Each is (R + own
                ' shift)·tan(|α|/2), plus the shift difference over sin|α|, plus the own tangent
                ' offset. With Ls1 = Ls2 the middle term is zero and both lengths are equal.
                HuanJianDistance = (JiaoDian2.R + HuanQu1Zhi_lu) * Math.Tan(Math.Abs(zhihuanqianJiao_orientation / 2 * Math.PI / 180)) + (HuanQu2Licheng - HuanQu1Zhi_lu) / Math.Sin(Math.Abs(zhihuanqianJiao_orientation) / 180 * Math.PI)
                HuanJianDistance = HuanJianDistance + StartZhuangHuanDian_x
                HuanJianDistance1 = (JiaoDian2.R + HuanQu2Licheng) * Math.Tan(Math.Abs(zhihuanqianJiao_orientation / 2 * Math.PI / 180)) + (HuanQu1Zhi_lu - HuanQu2Licheng) / Math.Sin(Math.Abs(zhihuanqianJiao_orientation) / 180 * Math.PI)
                HuanJianDistance1 = HuanJianDistance1 + EndZhuangHuanDian_x

                ' The arc length is what remains of |α| after both spiral angles. Example: R =
                ' 500, Ls1 = Ls2 = 100, α = 30°; each spiral angle is 0.1 rad, so the arc is
                ' (0.5236 − 0.2)·500 ≈ 161.8.
                YuanQu_L = (Math.Abs(zhihuanqianJiao_orientation) - ZhuangHuanJiao_orientation1 - HuanQu2Angel) * Math.PI / 180 * JiaoDian2.R

                Calculate.Pol(JiaoDian2.x - JiaoDian1.x, JiaoDian2.y - JiaoDian1.y, yuanLiCheng)
                ' ZH lies HuanJianDistance back from this point along the incoming straight. Its
                ' mileage is this point's Licheng minus that length, and its coordinates come from
                ' running the rest of the incoming leg from the previous point.
                Last_zhongdian.Licheng = JiaoDian2.Licheng - HuanJianDistance
                zhengzuobian_faxian = yuanLiCheng(1)
                ' This is the outgoing bearing turned by 180°, pointing from HZ back toward this
                ' point; the second spiral is laid out from HZ in this reversed direction.
                zhihuanhouJiao_orientation = yuanLiCheng(1) + zhihuanqianJiao_orientation - 180
                Calculate.Rec(yuanLiCheng(0) - HuanJianDistance, zhengzuobian_faxian, yuanLiCheng)
                Last_zhongdian.x = JiaoDian1.x + yuanLiCheng(0)
                Last_zhongdian.y = JiaoDian1.y + yuanLiCheng(1)
                ' HZ lies HuanJianDistance1 ahead of this point along the outgoing bearing.
                Calculate.Rec(HuanJianDistance1, zhengzuobian_faxian + zhihuanqianJiao_orientation, yuanLiCheng)
                Endzhongdian.x = JiaoDian2.x + yuanLiCheng(0)
                Endzhongdian.y = JiaoDian2.y + yuanLiCheng(1)

                ' HY, YH and HZ mileages follow ZH by the spiral and arc lengths, so mileage past
                ' a curve runs along the curve rather than through the intersection point.
                LastQiEndian.Licheng = Last_zhongdian.Licheng + JiaoDian2.Ls1
                Zhongdian.Licheng = LastQiEndian.Licheng + YuanQu_L
                Endzhongdian.Licheng = Zhongdian.Licheng + JiaoDian2.Ls2
                ' These are the spiral-end offsets along and across the tangent. HY is placed from
                ' ZH by the chord of that pair, turned by its angle toward the deflection side.
                QiheT = JiaoDian2.Ls1 - JiaoDian2.Ls1 ^ 3 / (40 * JiaoDian2.R ^ 2)
                QiheL = JiaoDian2.Ls1 ^ 2 / (6 * JiaoDian2.R) - JiaoDian2.Ls1 ^ 4 / (336 * JiaoDian2.R ^ 3)
                H = Math.Sqrt(QiheT ^ 2 + QiheL ^ 2)
                LastQiEndian_faXian_orientation = zhengzuobian_faxian + Math.Atan(QiheL / QiheT) * jd_qianhousign * 180 / Math.PI
                Calculate.Rec(H, LastQiEndian_faXian_orientation, yuanLiCheng)
                LastQiEndian.x = Last_zhongdian.x + yuanLiCheng(0)
                LastQiEndian.y = Last_zhongdian.y + yuanLiCheng(1)
                ' YH is placed the same way from HZ using Ls2, turning from the reversed outgoing
                ' bearing the opposite way.
                QiheT = JiaoDian2.Ls2 - JiaoDian2.Ls2 ^ 3 / (40 * JiaoDian2.R ^ 2)
                QiheL = JiaoDian2.Ls2 ^ 2 / (6 * JiaoDian2.R) - JiaoDian2.Ls2 ^ 4 / (336 * JiaoDian2.R ^ 3)
                EndlastQiedian_faXian_orientation = zhihuanhouJiao_orientation - Math.Atan(QiheL / QiheT) * jd_qianhousign * 180 / Math.PI
                H = Math.Sqrt(QiheT ^ 2 + QiheL ^ 2)
                Calculate.Rec(H, EndlastQiedian_faXian_orientation, yuanLiCheng)
                Zhongdian.x = Endzhongdian.x + yuanLiCheng(0)
                Zhongdian.y = Endzhongdian.y + yuanLiCheng(1)
                Calculate.Pol(JiaoDian_i1.x - JiaoDian2.x, JiaoDian_i1.y - JiaoDian2.y, yuanLiCheng)
                XianxiaFaxiandian_x = Endzhongdian.Licheng + yuanLiCheng(0) - HuanJianDistance1

                ' Straight between the previous HZ and this ZH. The chord runs from that HZ
                ' straight toward this point, so H is simply the mileage gained since that HZ.
                If Licheng >= last_zhongdian_licheng And Licheng <= Last_zhongdian.Licheng Then   '凡是在曲线外的都可用原来的算法。
                    Calculate.Pol(JiaoDian2.x - last_zhongdian_x, JiaoDian2.y - last_zhongdian_y, yuanLiCheng)   '求出上一曲线终点到交点的方向角，切线的起点到这一曲线上的点的方向角，必定已知第一曲线的起点到这一交点的方向角靠不住
                    QieXian_faXian_orientation = yuanLiCheng(1)
                    Last_QieXian_faXian_orientation = yuanLiCheng(1) + 90
                    Last_QieXian_x = last_zhongdian_x
                    Last_QieXian_y = last_zhongdian_y
                    H = Licheng - last_zhongdian_licheng
                    Result_LCDN.WeiZhi = LocationOfWay.QuXianWai
                    IsFound = True
                    Exit For
                End If
                ' First spiral: l is measured from ZH, and the point's offsets along and across
                ' the incoming tangent come from the clothoid series. H is their chord, and the
                ' chord bearing turns by atan(offset ratio) toward the deflection side.
                If Licheng > Last_zhongdian.Licheng And Licheng <= LastQiEndian.Licheng Then   '一缓曲线上的平曲线为一元三次抛物线
                    Linshidistance = Licheng - Last_zhongdian.Licheng
                    QiheT = Linshidistance - Linshidistance ^ 5 / (40 * JiaoDian2.R ^ 2 * JiaoDian2.Ls1 ^ 2)
                    QiheL = Linshidistance ^ 3 / (6 * JiaoDian2.R * JiaoDian2.Ls1) - Linshidistance ^ 7 / (336 * JiaoDian2.R ^ 3 * JiaoDian2.Ls1 ^ 3)
                    H = Math.Sqrt(QiheT ^ 2 + QiheL ^ 2)
                    QieXian_faXian_orientation = zhengzuobian_faxian + jd_qianhousign * Math.Atan(QiheL / QiheT) * 180 / Math.PI  '缓和曲线上的切线角
                    ' The normal turns by the spiral's tangent angle l²/(2·R·Ls1), converted to
                    ' degrees. Example: R = 500, Ls1 = 100, l = 50 gives 0.025 rad ≈ 1.43°.
                    Last_QieXian_faXian_orientation = zhengzuobian_faxian + Linshidistance ^ 2 / (2 * JiaoDian2.R * JiaoDian2.Ls1) * 180 / Math.PI * jd_qianhousign + 90
                    Last_QieXian_x = Last_zhongdian.x
                    Last_QieXian_y = Last_zhongdian.y
                    Result_LCDN.WeiZhi = LocationOfWay.DiYiHuanQu
                    IsFound = True
                    Exit For
                End If
                ' Arc: taking half the arc's central angle off the bearing of the chord HY→YH
                ' gives the tangent at HY. A chord from HY to the point then lies half of l/R
                ' further round.
                If Licheng > LastQiEndian.Licheng And Licheng <= Zhongdian.Licheng Then    '由于圆曲线的特殊性，应单独列一项。
                    Calculate.Pol(Zhongdian.x - LastQiEndian.x, Zhongdian.y - LastQiEndian.y, yuanLiCheng)
                    QieXian_faXian_orientation_last = yuanLiCheng(1) - (Zhongdian.Licheng - LastQiEndian.Licheng) / JiaoDian2.R * 180 / Math.PI / 2 * jd_qianhousign
                    Linshidistance = Licheng - LastQiEndian.Licheng
                    QieXian_faXian_orientation = QieXian_faXian_orientation_last + Linshidistance / JiaoDian2.R * 180 / Math.PI / 2 * jd_qianhousign
                    ' The normal ends up as the HY tangent plus the full central angle l/R plus
                    ' 90, built as two half-angle steps.
                    Last_QieXian_faXian_orientation = QieXian_faXian_orientation + Linshidistance / JiaoDian2.R * 90 / Math.PI * jd_qianhousign + 90
                    ' Chord length is 2R·sin(l/(2R)), since the argument works out to l/(2R)
                    ' radians. Example: R = 500, l = 100 gives ≈ 99.83.
                    H = 2 * JiaoDian2.R * Math.Sin(Linshidistance / JiaoDian2.R * 90 / Math.PI * Math.PI / 180)
                    Last_QieXian_x = LastQiEndian.x
                    Last_QieXian_y = LastQiEndian.y
                    Result_LCDN.WeiZhi = LocationOfWay.YuanQuXian
                    IsFound = True
                    Exit For
                End If
                ' Second spiral: l is measured back from HZ, so the series and chord are laid out
                ' from HZ along the reversed outgoing bearing. The upper bound is strict, so a
                ' mileage exactly at HZ falls to the next straight test.
                If Licheng > Zhongdian.Licheng And Licheng < Endzhongdian.Licheng Then     '第二缓和曲线
                    Linshidistance = Endzhongdian.Licheng - Licheng
                    QiheT = Linshidistance - Linshidistance ^ 5 / (40 * JiaoDian2.R ^ 2 * JiaoDian2.Ls2 ^ 2)
                    QiheL = Linshidistance ^ 3 / (6 * JiaoDian2.R * JiaoDian2.Ls2) - Linshidistance ^ 7 / (336 * JiaoDian2.R ^ 3 * JiaoDian2.Ls2 ^ 3)
                    QieXian_faXian_orientation = zhihuanhouJiao_orientation - Math.Atan(QiheL / QiheT) * jd_qianhousign * 180 / Math.PI
                    ' Subtracting 90 from the reversed bearing gives the same line as adding 90 to
                    ' the forward tangent, so the normal stays on the same side as on the other
                    ' pieces.
                    Last_QieXian_faXian_orientation = zhihuanhouJiao_orientation - Linshidistance ^ 2 / (2 * JiaoDian2.R * JiaoDian2.Ls2) * 180 / Math.PI * jd_qianhousign - 90
                    H = Math.Sqrt(QiheT ^ 2 + QiheL ^ 2)
                    Last_QieXian_x = Endzhongdian.x
                    Last_QieXian_y = Endzhongdian.y
                    Result_LCDN.WeiZhi = LocationOfWay.DiErHuanQu
                    IsFound = True
                    Exit For
                End If

                ' No piece matched, so this curve's HZ becomes the start of the next straight.
                last_zhongdian_licheng = Endzhongdian.Licheng
                last_zhongdian_x = Endzhongdian.x
                last_zhongdian_y = Endzhongdian.y

            Next

            ' After the loop JiaoDian_i1 is the last point, so this test covers the straight from
            ' the final HZ to the route end.
            If Not IsFound Then   '如果里程超出最后一个线元,最后再判断
                If Licheng >= last_zhongdian_licheng And Licheng <= ZhongDianLiCheng Then    '凡是在曲线外的都可用原来的算法。
                    Calculate.Pol(JiaoDian_i1.x - last_zhongdian_x, JiaoDian_i1.y - last_zhongdian_y, yuanLiCheng)   '求出上一曲线终点到交点的方向角，切线的起点到这一曲线上的点的方向角，必定已知第一曲线的起点到这一交点的方向角靠不住
                    QieXian_faXian_orientation = yuanLiCheng(1)
                    Last_QieXian_faXian_orientation = yuanLiCheng(1) + 90
                    Last_QieXian_x = last_zhongdian_x
                    Last_QieXian_y = last_zhongdian_y
                    H = Licheng - last_zhongdian_licheng
                    Result_LCDN.WeiZhi = LocationOfWay.QuXianWai
                End If
            End If

            ' Brings the normal back into 0–360 degrees by a single turn either way.
            If Last_QieXian_faXian_orientation > 360 Then Last_QieXian_faXian_orientation = Last_QieXian_faXian_orientation - 360
            If Last_QieXian_faXian_orientation < 0 Then Last_QieXian_faXian_orientation = Last_QieXian_faXian_orientation + 360

            ' Common finish: step H along the chord bearing from the piece's start to reach the
            ' centre-line point, then step JuZhong in the offset direction.
            Calculate.Rec(H, QieXian_faXian_orientation, yuanLiCheng)
            ZhuangHuanDian_x = Last_QieXian_x + yuanLiCheng(0)
            ZhuangHuanDian_y = Last_QieXian_y + yuanLiCheng(1)
            Calculate.Rec(JuZhong, Last_QieXian_faXian_orientation - 90 + 180 / Math.PI * JiaJiao, yuanLiCheng)
            Result_LCDN.x = ZhuangHuanDian_x + yuanLiCheng(0)
            Result_LCDN.y = ZhuangHuanDian_y + yuanLiCheng(1)
            Result_LCDN.RightFaxian = Last_QieXian_faXian_orientation * Math.PI / 180
            Result_LCDN.Licheng = Licheng
            Result_LCDN.PianJu = JuZhong
            Return Result_LCDN
        End Function

        ''' <summary>
        ''' Finds the mileage whose normal passes through (JiShuanDianX, JiShuanDianY) and returns
        ''' it with those coordinates and the signed distance in PianJu.
        ''' </summary>
        Public Function GetLiCheng(ByVal JiShuanDianX As Double, ByVal JiShuanDianY As Double, Optional ByVal JinShiLiCheng As Double = 0) As LiChengPoint
            '这个算法一定要精细化，预计1万m的路精度在0.001内。
            Dim I As Double
            Dim YuanZu(1) As Double
            Dim sign As Integer
            Dim Result As New LiChengPoint

            ' A guess of exactly 0 counts as no guess, and the search then starts at the middle of
            ' the route's mileage range.
            If JinShiLiCheng = 0 Then
                Result.Licheng = 0.5 * (QiShiLiCheng + ZhongDianLiCheng)
            Else
                Result.Licheng = JinShiLiCheng
            End If

            Do
                ' If a step leaves the route, the search stops and returns the last result with
                ' its out-of-range Licheng.
                If Result.Licheng < QiShiLiCheng Or Result.Licheng > ZhongDianLiCheng Then
                    RaiseEvent LichengOut("所反算的坐标到线路距离太远，不能求出其里程")
                    Return Result
                End If

                Result = GetCoordinates(Result.Licheng, 0)

                Calculate.Pol_rad(JiShuanDianX - Result.x, JiShuanDianY - Result.y, YuanZu)

                I = YuanZu(0) * Math.Sin(Result.RightFaxian - YuanZu(1))

                Result.Licheng = Result.Licheng + I * 0.5
            Loop Until Math.Abs(I) < 0.001

            ' The direction is now taken from the target back to the line. RightFaxian − π/2 is
            ' the tangent. A target on the RightFaxian side sees the line at tangent + 3π/2, where
            ' the sine is 1, so it gets a positive offset.
            Calculate.Pol_rad(Result.x - JiShuanDianX, Result.y - JiShuanDianY, YuanZu)

            If Math.Sin(Result.RightFaxian - Math.PI / 2 - YuanZu(1)) >= 0 Then sign = 1 Else sign = -1

            ' The result keeps the converged Licheng and RightFaxian but carries the input
            ' coordinates, not the centre-line point.
            Result.x = JiShuanDianX
            Result.y = JiShuanDianY
            Result.PianJu = YuanZu(0) * sign


            Return Result

        End Function

        ''' <summary>
        ''' Cross-section heights for a point with Licheng, PianJu and height H, where the section
        ''' turns about the centre line. The curve's ZH, HY, YH and HZ mileages place the point. The
        ''' heights of both edges and the widening are worked out for that piece, and the point's
        ''' height is read off the side its PianJu falls on.
        ''' </summary>
        Private Function GetGaoCha(ByVal Lichengdian As LiChengPoint, ByVal JiSuanJiaoDian As PingJiaoDian) As LiChengPoint

            Dim Lichengdianqiedian As LiChengPoint
            Dim myJiaoDian As PingJiaoDian
            Dim myWeiZhi As LocationOfWay
            Dim StartQiao_R, EndQiao_L, Start_QieXian_x1, EndQiao_QieXian_x1 As Double
            Dim chaortilcheng, fugll, fugLs As Double

            Lichengdianqiedian = Lichengdian
            myJiaoDian = JiSuanJiaoDian
            ' The bounds are half-open: (ZH, HY], (HY, YH] and (YH, HZ]. Anything at or before ZH,
            ' or after HZ, is outside the curve.
            If Lichengdianqiedian.Licheng <= myJiaoDian.ZHLiCheng Or Lichengdianqiedian.Licheng > myJiaoDian.HZLiCheng Then
                myWeiZhi = LocationOfWay.QuXianWai
            End If
            If Lichengdianqiedian.Licheng > myJiaoDian.ZHLiCheng And Lichengdianqiedian.Licheng <= myJiaoDian.HYLiCheng Then
                myWeiZhi = LocationOfWay.DiYiHuanQu
            End If
            If Lichengdianqiedian.Licheng > myJiaoDian.HYLiCheng And Lichengdianqiedian.Licheng <= myJiaoDian.YHLiCheng Then
                myWeiZhi = LocationOfWay.YuanQuXian
            End If
            If Lichengdianqiedian.Licheng > myJiaoDian.YHLiCheng And Lichengdianqiedian.Licheng <= myJiaoDian.HZLiCheng Then
                myWeiZhi = LocationOfWay.DiErHuanQu
            End If

            ' With zero ChaoGaoHenPo the section keeps its normal crown whatever the piece.
            ' Example: LuMiangKuanDu 7, LuMianHenPo 0.02, LuJianKuan 0.75, LuJianHenPo 0.04. Then
            ' |PianJu| 3 gives −0.06, 4 gives −0.07 − 0.5·0.04 = −0.09, and 10 stays at −0.10.
            ' Overlapping Case bounds go to the first match.
            If myJiaoDian.ChaoGaoHenPo = 0 Then    '当发生跨路面超高时，高差的算法很复杂，应单独写出来
                Start_QieXian_x1 = LuMiangKuanDu / 2 * LuMianHenPo * -1
                EndQiao_QieXian_x1 = LuMiangKuanDu / 2 * LuMianHenPo * -1
                Select Case Math.Abs(Lichengdianqiedian.PianJu)
                    Case 0 To LuMiangKuanDu * 0.5
                        Lichengdianqiedian.PianJuH = -1 * Math.Abs(Lichengdianqiedian.PianJu) * LuMianHenPo
                    Case LuMiangKuanDu * 0.5 To (LuMiangKuanDu * 0.5 + LuJianKuan)
                        Lichengdianqiedian.PianJuH = Start_QieXian_x1 - (Math.Abs(Lichengdianqiedian.PianJu) - LuMiangKuanDu * 0.5) * LuJianHenPo
                    Case Is >= (LuMiangKuanDu * 0.5 + LuJianKuan)
                        Lichengdianqiedian.PianJuH = Start_QieXian_x1 - LuJianKuan * LuJianHenPo
                End Select
                Lichengdianqiedian.PianJuH = Lichengdianqiedian.PianJuH + Lichengdianqiedian.H
                Lichengdianqiedian.ZuoJiaKuan = 0
                Lichengdianqiedian.YouJiaKuan = 0
                Lichengdianqiedian.ZuoGaiH = Start_QieXian_x1
                Lichengdianqiedian.YouGaiH = EndQiao_QieXian_x1
                Lichengdianqiedian.WeiZhi = myWeiZhi
                Return Lichengdianqiedian
            End If

            Select Case myWeiZhi

                Case LocationOfWay.DiYiHuanQu

                    ' On the first spiral one edge climbs linearly from −LuMianHenPo to
                    ' +ChaoGaoHenPo over Ls1. chaortilcheng is where it reaches +LuMianHenPo; only
                    ' after that does the other edge tilt toward −ChaoGaoHenPo. Example: slopes
                    ' 0.02 and 0.06, Ls1 80, width 7 give chaortilcheng 40; at 20 m past ZH the
                    ' climbing edge is −0.07 + 0.07 = 0.
                    chaortilcheng = 2 * LuMianHenPo / (LuMianHenPo + myJiaoDian.ChaoGaoHenPo) * myJiaoDian.Ls1
                    Start_QieXian_x1 = -LuMiangKuanDu * 0.5 * LuMianHenPo + (LuMianHenPo + myJiaoDian.ChaoGaoHenPo) / myJiaoDian.Ls1 * LuMiangKuanDu * 0.5 * (Lichengdianqiedian.Licheng - myJiaoDian.ZHLiCheng)

                    If Lichengdianqiedian.Licheng > myJiaoDian.ZHLiCheng + chaortilcheng Then
                        EndQiao_QieXian_x1 = -0.5 * LuMiangKuanDu * LuMianHenPo + LuMiangKuanDu / 2 * (LuMianHenPo - myJiaoDian.ChaoGaoHenPo) / (myJiaoDian.Ls1 - chaortilcheng) * (Lichengdianqiedian.Licheng - (myJiaoDian.ZHLiCheng + chaortilcheng))
                    Else
                        EndQiao_QieXian_x1 = -0.5 * LuMiangKuanDu * LuMianHenPo
                    End If

                    StartQiao_R = 0

                    ' Widening grows from 0 at ZH to QuanJiaKuan at HY. It is linear for XianXIng,
                    ' otherwise 4k³ − 3k⁴ with k the fraction of Ls1 travelled; at k = 0.5 that is
                    ' 0.3125 of the full widening.
                    If JiaKuanGuoDu = JiaKuanFangsi.XianXIng Then
                        EndQiao_L = myJiaoDian.QuanJiaKuan / myJiaoDian.Ls1 * (Lichengdianqiedian.Licheng - myJiaoDian.ZHLiCheng)
                    Else
                        EndQiao_L = (4 * ((Lichengdianqiedian.Licheng - myJiaoDian.ZHLiCheng) / myJiaoDian.Ls1) ^ 3 - 3 * ((Lichengdianqiedian.Licheng - myJiaoDian.ZHLiCheng) / myJiaoDian.Ls1) ^ 4) * myJiaoDian.QuanJiaKuan
                    End If

                ' On the arc both edges hold the full ChaoGaoHenPo, one up and one down, with full
                ' widening on the EndQiao_L side.
                Case LocationOfWay.YuanQuXian
                    Start_QieXian_x1 = LuMiangKuanDu / 2 * myJiaoDian.ChaoGaoHenPo
                    EndQiao_QieXian_x1 = LuMiangKuanDu / 2 * myJiaoDian.ChaoGaoHenPo * -1
                    StartQiao_R = 0
                    EndQiao_L = myJiaoDian.QuanJiaKuan

                ' The second spiral mirrors the first. The climbing edge comes back down from YH
                ' to HZ, the other edge regains −LuMianHenPo by chaortilcheng before HZ, and
                ' widening shrinks with the distance still left to HZ.
                Case LocationOfWay.DiErHuanQu
                    chaortilcheng = 2 * LuMianHenPo / (LuMianHenPo + myJiaoDian.ChaoGaoHenPo) * myJiaoDian.Ls2

                    Start_QieXian_x1 = 0.5 * LuMiangKuanDu * myJiaoDian.ChaoGaoHenPo - 0.5 * LuMiangKuanDu * (myJiaoDian.ChaoGaoHenPo + LuMianHenPo) / myJiaoDian.Ls2 * (Lichengdianqiedian.Licheng - myJiaoDian.YHLiCheng)

                    If Lichengdianqiedian.Licheng > (myJiaoDian.HZLiCheng - chaortilcheng) Then
                        EndQiao_QieXian_x1 = -0.5 * LuMiangKuanDu * LuMianHenPo
                    Else
                        EndQiao_QieXian_x1 = -0.5 * LuMiangKuanDu * myJiaoDian.ChaoGaoHenPo + LuMiangKuanDu * 0.5 * (myJiaoDian.ChaoGaoHenPo - LuMianHenPo) / (myJiaoDian.Ls2 - chaortilcheng) * (Lichengdianqiedian.Licheng - myJiaoDian.YHLiCheng)
                    End If



                    If JiaKuanGuoDu = JiaKuanFangsi.XianXIng Then
                        EndQiao_L = myJiaoDian.QuanJiaKuan / myJiaoDian.Ls2 * (myJiaoDian.HZLiCheng - Lichengdianqiedian.Licheng)
                    Else
                        EndQiao_L = (4 * ((myJiaoDian.HZLiCheng - Lichengdianqiedian.Licheng) / myJiaoDian.Ls2) ^ 3 - 3 * ((myJiaoDian.HZLiCheng - Lichengdianqiedian.Licheng) / myJiaoDian.Ls2) ^ 4) * myJiaoDian.QuanJiaKuan
                    End If
                ' Outside the curve the normal crown is returned at once, the same as in the
                ' zero-ChaoGaoHenPo branch.
                Case Else
                    Start_QieXian_x1 = -0.5 * LuMiangKuanDu * LuMianHenPo
                    EndQiao_QieXian_x1 = -0.5 * LuMiangKuanDu * LuMianHenPo

                    Select Case Math.Abs(Lichengdianqiedian.PianJu)
                        Case 0 To LuMiangKuanDu * 0.5
                            Lichengdianqiedian.PianJuH = -1 * Math.Abs(Lichengdianqiedian.PianJu) * LuMianHenPo
                        Case LuMiangKuanDu * 0.5 To (LuMiangKuanDu * 0.5 + LuJianKuan)
                            Lichengdianqiedian.PianJuH = Start_QieXian_x1 - (Math.Abs(Lichengdianqiedian.PianJu) - LuMiangKuanDu * 0.5) * LuJianHenPo
                        Case Is >= (LuMiangKuanDu * 0.5 + LuJianKuan)
                            Lichengdianqiedian.PianJuH = Start_QieXian_x1 - LuJianKuan * LuJianHenPo
                    End Select


                    Lichengdianqiedian.PianJuH = Lichengdianqiedian.PianJuH + Lichengdianqiedian.H
                    Lichengdianqiedian.ZuoJiaKuan = 0
                    Lichengdianqiedian.YouJiaKuan = 0
                    Lichengdianqiedian.ZuoGaiH = Start_QieXian_x1
                    Lichengdianqiedian.YouGaiH = EndQiao_QieXian_x1
                    Lichengdianqiedian.WeiZhi = myWeiZhi
                    Return Lichengdianqiedian

            End Select

            ' A non-negative ZhuanXianJiao keeps the values as computed; a negative one swaps the
            ' two edges and the two widenings, moving the raised side across. This test reads
            ' myJiaoDian, so it must come before myJiaoDian is cleared below.
            If myJiaoDian.ZhuanXianJiao >= 0 Then

            Else
                fugll = Start_QieXian_x1
                Start_QieXian_x1 = EndQiao_QieXian_x1
                EndQiao_QieXian_x1 = fugll
                fugLs = StartQiao_R
                StartQiao_R = EndQiao_L
                EndQiao_L = fugLs
            End If

            myJiaoDian = Nothing

            ' Non-negative PianJu reads the EndQiao side, negative PianJu the Start side. The
            ' height is |PianJu| times the edge height over half the width, so the edge slope
            ' continues across widening and shoulder. It is held flat past half width plus
            ' widening plus LuJianKuan.
            If Lichengdianqiedian.PianJu >= 0 Then '当跨路面的坡面与原来的路面倾向相同时，
                Select Case Math.Abs(Lichengdianqiedian.PianJu)
                    Case Is <= 0.5 * LuMiangKuanDu + EndQiao_L + LuJianKuan
                        Lichengdianqiedian.PianJuH = Math.Abs(Lichengdianqiedian.PianJu) * (EndQiao_QieXian_x1 / LuMiangKuanDu * 2)
                    Case Is > (0.5 * LuMiangKuanDu + EndQiao_L + LuJianKuan)
                        Lichengdianqiedian.PianJuH = (0.5 * LuMiangKuanDu + EndQiao_L + LuJianKuan) * (EndQiao_QieXian_x1 / LuMiangKuanDu * 2)
                End Select


            Else
                Select Case Math.Abs(Lichengdianqiedian.PianJu)
                    Case Is <= 0.5 * LuMiangKuanDu + StartQiao_R + LuJianKuan
                        Lichengdianqiedian.PianJuH = Math.Abs(Lichengdianqiedian.PianJu) * (Start_QieXian_x1 / LuMiangKuanDu * 2)
                    Case Is > (0.5 * LuMiangKuanDu + StartQiao_R + LuJianKuan)
                        Lichengdianqiedian.PianJuH = (0.5 * LuMiangKuanDu + StartQiao_R + LuJianKuan) * (Start_QieXian_x1 / LuMiangKuanDu * 2)
                End Select
            End If
            Lichengdianqiedian.PianJuH = Lichengdianqiedian.PianJuH + Lichengdianqiedian.H
            Lichengdianqiedian.ZuoJiaKuan = StartQiao_R
            Lichengdianqiedian.YouJiaKuan = EndQiao_L
            Lichengdianqiedian.ZuoGaiH = Start_QieXian_x1
            Lichengdianqiedian.YouGaiH = EndQiao_QieXian_x1
            Lichengdianqiedian.WeiZhi = myWeiZhi

            Return Lichengdianqiedian

        End Function

        ''' <summary>
        ''' Same inputs and location rules as the other overload, for a section that turns about an
        ''' edge; the Boolean only selects this overload. StartQiao_R here is a rise of the centre
        ''' line, stored in ZhongGaiH and added to the point's height.
        ''' </summary>
        Private Function GetGaoCha(ByVal Lichengdian As LiChengPoint, ByVal JiSuanJiaoDian As PingJiaoDian, ByVal YouXuanZhuan As Boolean) As LiChengPoint

            Dim StartQiao_R_last, chaortilcheng, fugll, fugLs, StartQiao_R, EndQiao_L, StartQiao_L As Double
            Dim EndQiao_QieXian_x2 As Double

            Dim Lichengdianqiedian As LiChengPoint
            Dim myJiaoDian As PingJiaoDian
            Dim myWeiZhi As LocationOfWay

            Lichengdianqiedian = Lichengdian

            myJiaoDian = JiSuanJiaoDian
            If Lichengdianqiedian.Licheng <= myJiaoDian.ZHLiCheng Or Lichengdianqiedian.Licheng > myJiaoDian.HZLiCheng Then
                myWeiZhi = LocationOfWay.QuXianWai
            End If
            If Lichengdianqiedian.Licheng > myJiaoDian.ZHLiCheng And Lichengdianqiedian.Licheng <= myJiaoDian.HYLiCheng Then
                myWeiZhi = LocationOfWay.DiYiHuanQu
            End If
            If Lichengdianqiedian.Licheng > myJiaoDian.HYLiCheng And Lichengdianqiedian.Licheng <= myJiaoDian.YHLiCheng Then
                myWeiZhi = LocationOfWay.YuanQuXian
            End If
            If Lichengdianqiedian.Licheng > myJiaoDian.YHLiCheng And Lichengdianqiedian.Licheng <= myJiaoDian.HZLiCheng Then
                myWeiZhi = LocationOfWay.DiErHuanQu
            End If

            If myJiaoDian.ChaoGaoHenPo = 0 Then    '当发生跨路面超高时，高差的算法很复杂，应单独写出来
                StartQiao_R_last = -0.5 * LuMiangKuanDu * LuMianHenPo
                EndQiao_QieXian_x2 = -0.5 * LuMiangKuanDu * LuMianHenPo
                Select Case Math.Abs(Lichengdianqiedian.PianJu)
                    Case 0 To LuMiangKuanDu * 0.5
                        Lichengdianqiedian.PianJuH = -1 * Math.Abs(Lichengdianqiedian.PianJu) * LuMianHenPo
                    Case LuMiangKuanDu * 0.5 To (LuMiangKuanDu * 0.5 + LuJianKuan)
                        Lichengdianqiedian.PianJuH = StartQiao_R_last - (Math.Abs(Lichengdianqiedian.PianJu) - LuMiangKuanDu * 0.5) * LuJianHenPo
                    Case Is >= (LuMiangKuanDu * 0.5 + LuJianKuan)
                        Lichengdianqiedian.PianJuH = StartQiao_R_last - LuJianKuan * LuJianHenPo
                End Select
                Lichengdianqiedian.PianJuH = Lichengdianqiedian.PianJuH + Lichengdianqiedian.H
                Lichengdianqiedian.ZuoJiaKuan = 0
                Lichengdianqiedian.YouJiaKuan = 0
                Lichengdianqiedian.ZuoGaiH = StartQiao_R_last
                Lichengdianqiedian.YouGaiH = EndQiao_QieXian_x2
                Lichengdianqiedian.ZhongGaiH = 0
                Lichengdianqiedian.WeiZhi = myWeiZhi
                Return Lichengdianqiedian
            End If


            Select Case myWeiZhi

                Case LocationOfWay.DiYiHuanQu
                    ' chaortilcheng is where the climbing edge has risen by
                    ' LuMiangKuanDu·LuMianHenPo and the section has become one plane. The centre
                    ' only starts rising after that, reaching half the width times (ChaoGaoHenPo −
                    ' LuMianHenPo) at HY.
                    chaortilcheng = LuMianHenPo / myJiaoDian.ChaoGaoHenPo * myJiaoDian.Ls1

                    If Lichengdianqiedian.Licheng > (myJiaoDian.ZHLiCheng + chaortilcheng) And Lichengdianqiedian.Licheng <= myJiaoDian.HYLiCheng Then
                        StartQiao_R = 0.5 * LuMiangKuanDu * (myJiaoDian.ChaoGaoHenPo - LuMianHenPo) / (myJiaoDian.Ls1 - chaortilcheng) * (Lichengdianqiedian.Licheng - (myJiaoDian.ZHLiCheng + chaortilcheng))
                    Else
                        StartQiao_R = 0
                    End If

                    ' The raised edge climbs by LuMiangKuanDu·ChaoGaoHenPo over Ls1, while the
                    ' other edge stays at −half width·LuMianHenPo.
                    StartQiao_R_last = -0.5 * LuMiangKuanDu * LuMianHenPo + LuMiangKuanDu * myJiaoDian.ChaoGaoHenPo / myJiaoDian.Ls1 * (Lichengdianqiedian.Licheng - myJiaoDian.ZHLiCheng)  '一缓

                    EndQiao_QieXian_x2 = -0.5 * LuMiangKuanDu * LuMianHenPo
                    EndQiao_L = 0

                    If JiaKuanGuoDu = JiaKuanFangsi.XianXIng Then
                        StartQiao_L = myJiaoDian.QuanJiaKuan / myJiaoDian.Ls1 * (Lichengdianqiedian.Licheng - myJiaoDian.ZHLiCheng)
                    Else
                        StartQiao_L = (4 * ((Lichengdianqiedian.Licheng - myJiaoDian.ZHLiCheng) / myJiaoDian.Ls1) ^ 3 - 3 * ((Lichengdianqiedian.Licheng - myJiaoDian.ZHLiCheng) / myJiaoDian.Ls1) ^ 4) * myJiaoDian.QuanJiaKuan
                    End If

                Case LocationOfWay.YuanQuXian
                    ' Example on the arc with width 7, LuMianHenPo 0.02 and ChaoGaoHenPo 0.06: the
                    ' centre sits at 3.5·0.04 = 0.14, the raised edge at −0.07 + 0.42 = 0.35 and
                    ' the fixed edge at −0.07.
                    StartQiao_R = 0.5 * LuMiangKuanDu * (myJiaoDian.ChaoGaoHenPo - LuMianHenPo)
                    StartQiao_R_last = -0.5 * LuMiangKuanDu * LuMianHenPo + LuMiangKuanDu * myJiaoDian.ChaoGaoHenPo
                    EndQiao_QieXian_x2 = -0.5 * LuMiangKuanDu * LuMianHenPo
                    EndQiao_L = 0
                    StartQiao_L = myJiaoDian.QuanJiaKuan

                Case LocationOfWay.DiErHuanQu

                    ' The second spiral runs the first backwards. The centre falls back to 0 at
                    ' chaortilcheng before HZ, the raised edge returns to −half width·LuMianHenPo
                    ' at HZ, and widening shrinks with the distance left to HZ.
                    chaortilcheng = LuMianHenPo / myJiaoDian.ChaoGaoHenPo * myJiaoDian.Ls2

                    If Lichengdianqiedian.Licheng < (myJiaoDian.HZLiCheng - chaortilcheng) Then
                        StartQiao_R = 0.5 * LuMiangKuanDu * (myJiaoDian.ChaoGaoHenPo - LuMianHenPo) - 0.5 * LuMiangKuanDu * (myJiaoDian.ChaoGaoHenPo - LuMianHenPo) / (myJiaoDian.Ls2 - chaortilcheng) * (Lichengdianqiedian.Licheng - myJiaoDian.YHLiCheng)
                    Else
                        StartQiao_R = 0
                    End If

                    StartQiao_R_last = -0.5 * LuMiangKuanDu * LuMianHenPo + LuMiangKuanDu * myJiaoDian.ChaoGaoHenPo - LuMiangKuanDu * myJiaoDian.ChaoGaoHenPo / myJiaoDian.Ls2 * (Lichengdianqiedian.Licheng - myJiaoDian.YHLiCheng)
                    EndQiao_QieXian_x2 = -0.5 * LuMiangKuanDu * LuMianHenPo
                    EndQiao_L = 0
                    If JiaKuanGuoDu = JiaKuanFangsi.XianXIng Then
                        StartQiao_L = myJiaoDian.QuanJiaKuan / myJiaoDian.Ls2 * (myJiaoDian.HZLiCheng - Lichengdianqiedian.Licheng)
                    Else
                        StartQiao_L = (4 * ((myJiaoDian.HZLiCheng - Lichengdianqiedian.Licheng) / myJiaoDian.Ls2) ^ 3 - 3 * ((myJiaoDian.HZLiCheng - Lichengdianqiedian.Licheng) / myJiaoDian.Ls2) ^ 4) * myJiaoDian.QuanJiaKuan
                    End If

                ' Normal crown outside the curve. StartQiao_R is still 0 here, so ZhongGaiH
                ' reports no centre rise.
                Case Else
                    StartQiao_R_last = -0.5 * LuMiangKuanDu * LuMianHenPo
                    EndQiao_QieXian_x2 = -0.5 * LuMiangKuanDu * LuMianHenPo

                    Select Case Math.Abs(Lichengdianqiedian.PianJu)
                        Case 0 To LuMiangKuanDu * 0.5
                            Lichengdianqiedian.PianJuH = -1 * Math.Abs(Lichengdianqiedian.PianJu) * LuMianHenPo
                        Case LuMiangKuanDu * 0.5 To (LuMiangKuanDu * 0.5 + LuJianKuan)
                            Lichengdianqiedian.PianJuH = StartQiao_R_last - (Math.Abs(Lichengdianqiedian.PianJu) - LuMiangKuanDu * 0.5) * LuJianHenPo
                        Case Is >= (LuMiangKuanDu * 0.5 + LuJianKuan)
                            Lichengdianqiedian.PianJuH = StartQiao_R_last - LuJianKuan * LuJianHenPo
                    End Select
                    Lichengdianqiedian.PianJuH = Lichengdianqiedian.PianJuH + Lichengdianqiedian.H
                    Lichengdianqiedian.ZuoJiaKuan = 0
                    Lichengdianqiedian.YouJiaKuan = 0
                    Lichengdianqiedian.ZuoGaiH = StartQiao_R_last
                    Lichengdianqiedian.YouGaiH = EndQiao_QieXian_x2
                    Lichengdianqiedian.ZhongGaiH = StartQiao_R
                    Lichengdianqiedian.WeiZhi = myWeiZhi
                    Return Lichengdianqiedian
            End Select

            myJiaoDian = Nothing    '保证原来的交点对象不受影响

            ' The sign is read through the parameter because myJiaoDian has just been cleared. A
            ' negative ZhuanXianJiao swaps the two edges and the two widenings, while the centre
            ' rise stays.
            If JiSuanJiaoDian.ZhuanXianJiao >= 0 Then

            Else
                fugll = StartQiao_R_last
                StartQiao_R_last = EndQiao_QieXian_x2
                EndQiao_QieXian_x2 = fugll
                fugLs = EndQiao_L
                EndQiao_L = StartQiao_L
                StartQiao_L = fugLs
            End If

            ' Slopes are taken from the raised centre to each edge, and StartQiao_R is added back
            ' below. Example with the arc values above and PianJu +2 on the fixed-edge side:
            ' (−0.07 − 0.14)/3.5 = −0.06, so 2·−0.06 + 0.14 = 0.02 above H.
            If Lichengdianqiedian.PianJu >= 0 Then '当跨路面的坡面与原来的路面倾向相同时，间距只有一个受超高和转弯半径影响
                Select Case Math.Abs(Lichengdianqiedian.PianJu)
                    Case Is <= 0.5 * LuMiangKuanDu + StartQiao_L + LuJianKuan
                        Lichengdianqiedian.PianJuH = Math.Abs(Lichengdianqiedian.PianJu) * ((EndQiao_QieXian_x2 - StartQiao_R) / LuMiangKuanDu * 2)
                    Case Is > (0.5 * LuMiangKuanDu + StartQiao_L + LuJianKuan)
                        Lichengdianqiedian.PianJuH = (0.5 * LuMiangKuanDu + StartQiao_L + LuJianKuan) * ((EndQiao_QieXian_x2 - StartQiao_R) / LuMiangKuanDu * 2)
                End Select

            Else
                Select Case Math.Abs(Lichengdianqiedian.PianJu)
                    Case Is <= 0.5 * LuMiangKuanDu + EndQiao_L + LuJianKuan
                        Lichengdianqiedian.PianJuH = Math.Abs(Lichengdianqiedian.PianJu) * ((StartQiao_R_last - StartQiao_R) / LuMiangKuanDu * 2)
                    Case Is > (0.5 * LuMiangKuanDu + EndQiao_L + LuJianKuan)
                        Lichengdianqiedian.PianJuH = (0.5 * LuMiangKuanDu + EndQiao_L + LuJianKuan) * ((StartQiao_R_last - StartQiao_R) / LuMiangKuanDu * 2)
                End Select
            End If
            Lichengdianqiedian.PianJuH = Lichengdianqiedian.PianJuH + Lichengdianqiedian.H + StartQiao_R
            Lichengdianqiedian.ZuoJiaKuan = EndQiao_L
            Lichengdianqiedian.YouJiaKuan = StartQiao_L
            Lichengdianqiedian.ZuoGaiH = StartQiao_R_last
            Lichengdianqiedian.YouGaiH = EndQiao_QieXian_x2
            Lichengdianqiedian.ZhongGaiH = StartQiao_R
            Lichengdianqiedian.WeiZhi = myWeiZhi

            Return Lichengdianqiedian

        End Function

        ''' <summary>
        ''' Returns the 1-based position of the first point whose curve holds licheng with ZH ≤
        ''' licheng &lt; HZ. It returns 0 for an empty list, and also when no curve matches, since a
        ''' Function that ends without Return gives the default Long.
        ''' </summary>
        Private Function FindJiaoDian(ByVal licheng As Double) As Long
            Dim I As Long
            Dim jiaodian As New PingJiaoDian
            If Count() <> 0 Then
                For I = 1 To Count()
                    jiaodian = Item(I)
                    If licheng >= jiaodian.ZHLiCheng And licheng < jiaodian.HZLiCheng Then
                        Return I
                    End If
                Next
            Else
                Return 0
            End If
        End Function

        ''' <summary>
        ''' Adds cross-section heights to a centre-line result; an empty list returns the input
        ''' untouched.
        ''' </summary>
        Public Function GetGaoCaFromZhongXian(ByVal LichengDian As LiChengPoint) As LiChengPoint
            If Count() = 0 Then
                Return LichengDian
            End If

            Dim jiaodian As New PingJiaoDian
            Dim IAm As Long
            IAm = FindJiaoDian(LichengDian.Licheng)
            ' Mileages on no curve fall back to the first point, and GetGaoCha then classifies
            ' them against that point's ZH and HZ.
            If IAm = 0 Then IAm = 1
            jiaodian = Item(IAm)

            ' ZhongXing picks the centre-turning overload and NenBian the edge-turning one; any
            ' other XuanZhuanZhou returns the point without heights.
            Select Case XuanZhuanZhou
                Case XuanZhuanFangSi.ZhongXing
                    LichengDian = GetGaoCha(LichengDian, jiaodian)
                Case XuanZhuanFangSi.NenBian
                    LichengDian = GetGaoCha(LichengDian, jiaodian, True)
            End Select

            Return LichengDian
        End Function

        ''' <summary>
        ''' Refreshes each point's Licheng from its ZhuangHao through DuanLian. For interior points
        ''' it also stores the signed deflection in ZhuanXianJiao, using the same sine test as
        ''' GetCoordinates. Each point is handed back through Add, which puts it at position ID.
        ''' </summary>
        Public Sub UpDate()
            Dim I As Long              '计数
            Dim yuanLiCheng(1) As Double      '原来的里程
            Dim JdFaXianFangXiang_last, JdFaXianFangXiang, whjd As Double
            Dim NowQieDian As New LiChengPoint    '当前切点的平面坐标。

            Dim JiaodianI1, BeforJiaodian, ThisJiaoDian As PingJiaoDian    '一个主要交点，中间临时交点，后部交点

            If Count() = 0 Then         '如没有交点则返回。
                RaiseEvent NoJiaoDian("当前平面线路中无交点，请输入后再计算")
                Exit Sub
            End If

            ' The first point has no deflection; only its mileage is set.
            ThisJiaoDian = Item(1)
            ThisJiaoDian.Licheng = MainProgram.CurrentWay.DuanLian.ZhuangHaoToLiCheng(ThisJiaoDian.ZhuangHao, "平面线路交点中")  '将起点设置为桩号所对应的里程
            Call Me.Add(ThisJiaoDian)

            ' With one point this loop is skipped, and that point is handled again as the last one
            ' below.
            For I = 2 To Count() - 1      '计算所有交点的偏角
                BeforJiaodian = Item(I - 1)
                ThisJiaoDian = Item(I)
                JiaodianI1 = Item(I + 1)

                Calculate.Pol(ThisJiaoDian.x - BeforJiaodian.x, ThisJiaoDian.y - BeforJiaodian.y, yuanLiCheng)
                JdFaXianFangXiang_last = yuanLiCheng(1)
                JdFaXianFangXiang = yuanLiCheng(1)

                Calculate.Pol(JiaodianI1.x - ThisJiaoDian.x, JiaodianI1.y - ThisJiaoDian.y, yuanLiCheng)
                whjd = (yuanLiCheng(1) - 180) '以上为相互垂直为0，角度叠加得出总偏角
                If Math.Sin((yuanLiCheng(1) - JdFaXianFangXiang_last) * Math.PI / 180) > 0 Then   '若为正，则为左偏角。
                    JdFaXianFangXiang_last = (yuanLiCheng(1) - JdFaXianFangXiang_last)
                    If JdFaXianFangXiang_last < 0 Then
                        JdFaXianFangXiang_last = JdFaXianFangXiang_last + 360
                    End If
                Else
                    JdFaXianFangXiang_last = JdFaXianFangXiang_last - yuanLiCheng(1)
                    If JdFaXianFangXiang_last < 0 Then
                        JdFaXianFangXiang_last = JdFaXianFangXiang_last + 360
                    End If
                    JdFaXianFangXiang_last = -1 * JdFaXianFangXiang_last
                End If

                ' Positive for one turning direction and negative for the other; GetGaoCha uses
                ' the sign to choose which side is raised.
                ThisJiaoDian.ZhuanXianJiao = JdFaXianFangXiang_last

                ThisJiaoDian.Licheng = MainProgram.CurrentWay.DuanLian.ZhuangHaoToLiCheng(ThisJiaoDian.ZhuangHao, "平面线路交点中第" & I & "个交点")  '将起点设置为桩号所对应的里程
                Call Me.Add(ThisJiaoDian)
            Next I

            ThisJiaoDian = Me.Item(Count())
            ThisJiaoDian.Licheng = MainProgram.CurrentWay.DuanLian.ZhuangHaoToLiCheng(ThisJiaoDian.ZhuangHao, "平面线路交点中")  '将起点设置为桩号所对应的里程
            Call Me.Add(ThisJiaoDian)
        End Sub

    End Class

End Namespace
