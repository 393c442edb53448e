' Keeps the horizontal alignment as an ordered, 1-based collection of XianYuan elements and
' converts between chainage and plane coordinates. GetCoordinates finds the element containing a
' chainage and passes the distance into that element to MainFunctionAndSub.Gaus to get the
' centre-line point, then shifts the point sideways by the offset. GetLiCheng inverts this: it
' repeatedly calls GetCoordinates and adjusts the chainage until the remaining difference is
' small. Both use QiShiLiCheng and ZhongDianLiCheng, taken from the first and last elements, so
' elements must be stored in chainage order. A chainage in a gap between elements matches none of
' them.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Namespace garmeria
    Public Class XianYuanLineWay
        Inherits garmeria.GongLuCanSu

        '该类可以包括当前工点的所有线元的集合
        Private Mcol As Collection
        Sub New()
            Mcol = New Collection
        End Sub
        ''' <summary>
        '首次进入计算时该线中无线元事件
        ''' </summary>
        ''' <param name="EventDescription"></param>
        ''' <remarks></remarks>
        Public Event NoJiaoDian(ByVal EventDescription As String)
        Public Event LichengOut(ByVal EventDescription As String)
        Public Sub Clear()
            Mcol.Clear()
        End Sub

        ''' <summary>
        ''' 起始线元里程
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property QiShiLiCheng() As Double
            Get
                Dim mvarsuface As XianYuan
               
                If Mcol.Count = 0 Then
                    RaiseEvent NoJiaoDian("当前线路中无线元元素")
                    Return 0
                End If
                mvarsuface = Mcol.Item(1)

                Return mvarsuface.QiDianLiCheng

            End Get
        End Property
        ''' <summary>
        ''' 终点线元里程
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ZhongDianLiCheng() As Double
            Get
                Dim mvarsuface As XianYuan
               
                If Mcol.Count = 0 Then
                    RaiseEvent NoJiaoDian("当前线路中无线元元素")
                    Return 0
                End If
                mvarsuface = Mcol.Item(Mcol.Count)
                ' The end chainage is the last element's start plus its length.
                ZhongDianLiCheng = mvarsuface.QiDianLiCheng + mvarsuface.XianYuanChang
            End Get
        End Property
        ''' <summary>
        ''' Append when ID exceeds Count, otherwise replace the element at position ID.
        ''' </summary>
        Public Function Add(ByRef newXianYuan As XianYuan) As XianYuan
            If Mcol.Count = 0 Or newXianYuan.ID > Mcol.Count Then
                Mcol.Add(Item:=newXianYuan)
            Else
                Mcol.Add(Item:=newXianYuan, after:=newXianYuan.ID)
                Mcol.Remove(newXianYuan.ID)
            End If

            Return newXianYuan
        End Function
        Public Function Count() As Long

            Count = Mcol.Count

        End Function

        Public Sub Delete(ByVal Index As Integer)

            Mcol.Remove(Index)

        End Sub

        Default Public Property Item(ByVal Index As Object) As XianYuan
            Get

                Return Mcol.Item(Index)

            End Get
            Set(ByVal value As XianYuan)

            End Set
        End Property
        ''' <summary>
        ''' 求线路某一里程的坐标,
        ''' </summary>
        ''' <param name="Licheng">欲求坐标的里程,</param>
        ''' <param name="JuZhong">计算点距中线的距离，左负右正,不按距中的则为0</param>
        ''' <param name="JiaJiao">中点法线方向与线元方法的交线</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetCoordinates(ByVal Licheng As Double, ByVal JuZhong As Double, Optional ByVal JiaJiao As Double = Math.PI / 2) As LiChengPoint
            Dim returnpoint As New LiChengPoint
            Dim mvarpart, mvarpart1 As garmeria.XianYuan

            Dim mvarmessage As String
            If Mcol.Count < 1 Then
                RaiseEvent NoJiaoDian("当前线路中无线元数据。请添加后再计算")

                Return returnpoint
            End If
            mvarpart = Mcol.Item(1)
            mvarpart1 = Mcol.Item(Mcol.Count)
            ' An out-of-range chainage raises LichengOut and returns the empty point, without the
            ' offset applied.
            If Licheng < Me.QiShiLiCheng Or Licheng > Me.ZhongDianLiCheng Then
                mvarmessage = "所计算的里程" & Licheng & "不在当前线路范围内"
                RaiseEvent LichengOut(mvarmessage)
                Return returnpoint
            End If
            ' At a boundary shared by two elements the earlier element is used, because the loop
            ' stops at the first match.
            For Each mvarpart In Mcol
                If Licheng >= mvarpart.QiDianLiCheng And Licheng <= mvarpart.QiDianLiCheng + mvarpart.XianYuanChang Then
                    returnpoint = MainFunctionAndSub.Gaus(mvarpart.QiDianX, mvarpart.QiDianY, mvarpart.QiDianFangWeiHuDu, mvarpart.XianYuanChang, mvarpart.QiDianQuLvBanJing, mvarpart.ZhongDianQulvBanJing, Licheng - mvarpart.QiDianLiCheng)
                    Exit For
                End If
            Next


            ' With the default JiaJiao of π/2 the angle reduces to RightFaxian, so a positive
            ' JuZhong moves along that direction and a negative one moves opposite. For example,
            ' RightFaxian 0 and JuZhong 3 move x by 3 and leave y unchanged. Any other JiaJiao
            ' rotates the offset direction away from that line.
            returnpoint.x = returnpoint.x + JuZhong * Math.Cos(returnpoint.RightFaxian - Math.PI / 2 + JiaJiao)
            returnpoint.y = returnpoint.y + JuZhong * Math.Sin(returnpoint.RightFaxian - Math.PI / 2 + JiaJiao)
            returnpoint.Licheng = Licheng
            returnpoint.PianJu = JuZhong
            GetCoordinates = returnpoint
        End Function
        ''' <summary>
        ''' 根据已知点反算里程,
        ''' </summary>
        ''' <param name="JiShuanDianX">用于反算的已知X</param>
        ''' <param name="JiShuanDianY">用于反算的已知Y</param>
        ''' <param name="JinShiLiCheng">用于反算的已知里程，不取实际线路中点时也可以解算当地里程,默认值为0，在不填的情况下按实际里程中点求，决定了反算的精度和身下次数，最终，里程越精确解算次数越少</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetLiCheng(ByVal JiShuanDianX As Double, ByVal JiShuanDianY As Double, Optional ByVal JinShiLiCheng As Double = 0) As LiChengPoint
            Dim returnpoint As New LiChengPoint
            Dim mvarcha As Double
            Dim Spol(1) As Double
            Dim Mvarsign As Integer
            ' 0 means no estimate and the midpoint of the line is used instead, so an actual
            ' estimate of chainage 0 cannot be passed.
            If JinShiLiCheng = 0 Then
                returnpoint.Licheng = 0.5 * (Me.QiShiLiCheng + Me.ZhongDianLiCheng)
            Else
                returnpoint.Licheng = JinShiLiCheng
            End If
            Do
                ' The range check repeats on every pass because the update below can step outside
                ' the line.
                If returnpoint.Licheng < Me.QiShiLiCheng Or returnpoint.Licheng > Me.ZhongDianLiCheng Then
                    RaiseEvent LichengOut("所反算的点距线路范围太远，不能求出其里程")
                    Return returnpoint
                End If
                returnpoint = Me.GetCoordinates(returnpoint.Licheng, 0)
                MainFunctionAndSub.Pol_rad(returnpoint.x - JiShuanDianX, returnpoint.y - JiShuanDianY, Spol)
                ' mvarcha is Spol(0) times the sine of Spol(1) minus RightFaxian. Only half of it
                ' is added each pass, which damps the step, and the loop ends once its size falls
                ' below 0.001.
                mvarcha = Spol(0) * Math.Sin(Spol(1) - returnpoint.RightFaxian)
                returnpoint.Licheng = returnpoint.Licheng + mvarcha * 0.5
            Loop While Math.Abs(mvarcha) >= 0.001

            ' After the loop, returnpoint still holds the coordinates for the station before the
            ' last half-step, which is less than 0.0005 away.
            MainFunctionAndSub.Pol_rad(returnpoint.x - JiShuanDianX, returnpoint.y - JiShuanDianY, Spol)
            ' The sign of this sine picks the side: a non-negative value gives a positive PianJu,
            ' so a point lying exactly on the line gets +Spol(0).
            If Math.Sin(returnpoint.RightFaxian - Math.PI / 2 - Spol(1)) >= 0 Then
                Mvarsign = 1
            Else
                Mvarsign = -1
            End If
            returnpoint.PianJu = Spol(0) * Mvarsign
            GetLiCheng = returnpoint
        End Function
    End Class
End Namespace
