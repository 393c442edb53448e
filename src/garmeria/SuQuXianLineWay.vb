' Computes design elevation at a chainage from a list of SuQuXian intersection points, each with a
' chainage, an elevation and a radius. GetGaoCheng walks the points in stored order. It treats
' each interior point as a parabolic curve of length radius times change of grade, centred on the
' point, and joins curves with straight grades. The start and end properties bound the valid
' range. The properties and GetGaoCheng report an empty list or an out-of-range chainage through
' the NoJiaoDian and LichengOut events and return 0 instead of throwing. Because of this walk,
' points must be stored in ascending chainage.
Namespace garmeria
Public Class SuQuXianLineWay

    Private Mcol As Collection
    Dim mvarLiCheng As Double

    Sub New()

        Mcol = New Collection
        ' These fields are overwritten by the start and end properties, which GetGaoCheng calls,
        ' so they hold whichever point was read last.
        mvarLinSiSuQuXian = New SuQuXian
        mvarZongdian = New SuQuXian
    End Sub

    Public Event NoJiaoDian(ByVal EventDescription As String)
    Public Event LichengOut(ByVal EventDescription As String)
    Public Sub Clear()
        Mcol.Clear()
    End Sub
    ''' <summary>
    ''' Same append-or-replace-at-position-ID rule as the other line collections.
    ''' </summary>
    Public Function Add(ByRef newJiaodian As SuQuXian) As SuQuXian
        If Mcol.Count = 0 Or newJiaodian.ID > Mcol.Count Then
            Mcol.Add(Item:=newJiaodian)
        Else
            Mcol.Add(Item:=newJiaodian, after:=newJiaodian.ID)
            Mcol.Remove(newJiaodian.ID)
        End If
        Add = newJiaodian
    End Function

    Public Function Count() As Long

        Count = Mcol.Count

    End Function

    Public Sub Delete(ByVal Index As Integer)

        Mcol.Remove(Index)

    End Sub
    Default Public ReadOnly Property Item(ByVal Index As Object) As SuQuXian

        Get
            Item = Mcol.Item(Index)

        End Get
     
    End Property
    Dim mvarLinSiSuQuXian As SuQuXian
    ''' <summary>
    ''' 起始竖曲线交点里程
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>在绑定坡度线路计算中线路竖曲线起始坡度时使用</remarks>
    Public ReadOnly Property SuQiDianLiCheng() As Double
        Get
            ' On an empty list the event fires and the property returns 0, the Double default,
            ' because the return value is never assigned on that path.
            If Mcol.Count = 0 Then
                RaiseEvent NoJiaoDian("当前线路中还无竖曲线交点元素")

            Else
                mvarLinSiSuQuXian = Mcol.Item(1)
                SuQiDianLiCheng = mvarLinSiSuQuXian.SuJiaoDianLiCheng

            End If
        End Get
    End Property
    Public ReadOnly Property SuQiDianZhuangHao() As Double
        Get
            If Mcol.Count = 0 Then
                RaiseEvent NoJiaoDian("当前线路中还无竖曲线交点元素")

            Else
                mvarLinSiSuQuXian = Mcol.Item(1)
                SuQiDianZhuangHao = mvarLinSiSuQuXian.ZhuangHao

            End If
        End Get
    End Property
    Dim mvarZongdian As SuQuXian
    ''' <summary>
    ''' 终点竖曲线交点里程
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SuZhongDianLiCheng() As Double
        Get
            If Mcol.Count = 0 Then
                RaiseEvent NoJiaoDian("当前线路中还无竖曲线交点元素")

            Else
                mvarZongdian = Mcol.Item(Mcol.Count)
                SuZhongDianLiCheng = mvarZongdian.SuJiaoDianLiCheng

            End If
        End Get
    End Property
    Public ReadOnly Property SuZhongDianZhuangHao() As Double
        Get
            If Mcol.Count = 0 Then
                RaiseEvent NoJiaoDian("当前线路中还无竖曲线交点元素")

            Else
                mvarZongdian = Mcol.Item(Mcol.Count)
                SuZhongDianZhuangHao = mvarZongdian.ZhuangHao

            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 after raising an event when fewer than two points exist or the chainage lies
    ''' outside the first..last range.
    ''' </summary>
    Public Function GetGaoCheng(ByVal LiCheng As Double) As Double
        Dim index As Long
        Dim mvargpart As garmeria.SuQuXian
        Dim mvarirgg, mvarIrgch, qd, qdgc As Double
        Dim mvarsucurvepart, mvarsucurvepart1, mvarsucurvepart2 As SuQuXian
        Dim mvarI As Long
        Dim mvarjieshu As Long
        Dim mvarLlst, mvarLst1, mvarQst, mvargst1, mvargst2 As Double
        If Mcol.Count < 2 Then
            RaiseEvent NoJiaoDian("线路中还无竖曲线交点")
            GetGaoCheng = 0
        ElseIf LiCheng < Me.SuQiDianLiCheng Or LiCheng > Me.SuZhongDianLiCheng Then
            RaiseEvent LichengOut("所求里程" & LiCheng & "超出当前竖曲线范围")
            GetGaoCheng = 0
        Else
            mvarsucurvepart1 = New SuQuXian
            mvarsucurvepart = New SuQuXian
            mvarsucurvepart2 = New SuQuXian
            mvarI = 2
            mvarjieshu = 0

            ' Two points give a single straight grade. Points at chainage 100, elevation 50 and
            ' chainage 300, elevation 54 give a grade of 0.02, so chainage 200 yields 52.
            If Mcol.Count = 2 Then
                mvarsucurvepart1 = Mcol.Item(1)
                mvarsucurvepart = Mcol.Item(2)
                mvarIrgch = (mvarsucurvepart.SuJiaoDianGaoCheng - mvarsucurvepart1.SuJiaoDianGaoCheng) / (mvarsucurvepart.SuJiaoDianLiCheng - mvarsucurvepart1.SuJiaoDianLiCheng)
                GetGaoCheng = mvarsucurvepart1.SuJiaoDianGaoCheng + mvarIrgch * (LiCheng - mvarsucurvepart1.SuJiaoDianLiCheng)
                GetGaoCheng = GetGaoCheng
            Else
                mvargpart = New SuQuXian
                mvargpart = Mcol.Item(1)
                qd = mvargpart.SuJiaoDianLiCheng
                qdgc = mvargpart.SuJiaoDianGaoCheng

                ' qd and qdgc mark the start of the current straight grade: the first point at
                ' first, then the end of each curve already passed.
                Do
                    mvarsucurvepart1 = Mcol.Item(mvarI - 1)
                    mvarsucurvepart = Mcol.Item(mvarI)
                    mvarsucurvepart2 = Mcol.Item(mvarI + 1)
                    ' irgg is the grade into the middle point and Irgch the grade out of it. The
                    ' curve length is R times their difference, split evenly on either side of the
                    ' point.
                    mvarirgg = (mvarsucurvepart.SuJiaoDianGaoCheng - mvarsucurvepart1.SuJiaoDianGaoCheng) / (mvarsucurvepart.SuJiaoDianLiCheng - mvarsucurvepart1.SuJiaoDianLiCheng)
                    mvarIrgch = (mvarsucurvepart2.SuJiaoDianGaoCheng - mvarsucurvepart.SuJiaoDianGaoCheng) / (mvarsucurvepart2.SuJiaoDianLiCheng - mvarsucurvepart.SuJiaoDianLiCheng)
                    ' With R = 0 the length is zero and Qst and Llst both equal the point's
                    ' chainage. Both parabola branches are then unreachable, so the grade simply
                    ' breaks at the point.
                    mvarLst1 = mvarsucurvepart.SuQuXianR * Math.Abs(mvarirgg - mvarIrgch)
                    mvarQst = mvarsucurvepart.SuJiaoDianLiCheng - 0.5 * mvarLst1
                    mvarLlst = mvarsucurvepart.SuJiaoDianLiCheng + 0.5 * mvarLst1
                    mvargst1 = mvarsucurvepart.SuJiaoDianGaoCheng - 0.5 * mvarLst1 * mvarirgg
                    mvargst2 = mvarsucurvepart.SuJiaoDianGaoCheng + 0.5 * mvarLst1 * mvarIrgch
                    ' A falling change of grade, such as +0.02 to -0.02, gives -1 so the parabola
                    ' term is subtracted; otherwise the term is added.
                    If mvarirgg - mvarIrgch > 0 Then
                        index = -1
                    Else
                        index = 1
                    End If
                    ' Example with points (0, 100), (200, 104), (400, 100) and R 5000: the grades
                    ' are 0.02 and -0.02, the length is 200, Qst is 100, Llst is 300, gst1 is 102
                    ' and index is -1. Chainage 50 is on the straight grade: 100 + 0.02·50 = 101.
                    ' Chainage 150 is on the curve: 102 + 0.02·50 − 50²/10000 = 102.75.
                    If LiCheng >= qd And LiCheng <= mvarLlst Then
                        If LiCheng >= qd And LiCheng <= mvarQst Then
                            GetGaoCheng = qdgc + mvarirgg * (LiCheng - qd)
                            GetGaoCheng = GetGaoCheng
                            Exit Function
                        ElseIf LiCheng > mvarQst And LiCheng <= mvarsucurvepart.SuJiaoDianLiCheng Then
                            GetGaoCheng = mvargst1 + mvarirgg * (LiCheng - mvarQst) + index * ((LiCheng - mvarQst) ^ 2 / (2 * mvarsucurvepart.SuQuXianR))
                            GetGaoCheng = GetGaoCheng
                            Exit Function
                        ElseIf LiCheng > mvarsucurvepart.SuJiaoDianLiCheng And LiCheng <= mvarLlst Then
                            GetGaoCheng = mvarsucurvepart.SuJiaoDianGaoCheng + mvarIrgch * (LiCheng - mvarsucurvepart.SuJiaoDianLiCheng) + index * ((mvarLlst - LiCheng) ^ 2 / (2 * mvarsucurvepart.SuQuXianR))
                            GetGaoCheng = GetGaoCheng
                            Exit Function
                        End If
                    Else
                        ' The chainage is past this curve, so move to the next point and start the
                        ' next straight grade at this curve's end, with elevation gst2.
                        mvarI = mvarI + 1
                        mvarjieshu = 0
                        qd = mvarLlst
                        qdgc = mvargst2
                    End If


                Loop While Not (mvarI = Mcol.Count Or mvarjieshu = 1)
                ' Beyond the last curve, the final straight grade runs from that curve's end to
                ' the last point. qd equals mvarLlst here, so the result is qdgc plus the outgoing
                ' grade times the distance from the curve end.
                If LiCheng > qd And LiCheng <= mvarsucurvepart2.SuJiaoDianLiCheng Then
                    GetGaoCheng = qdgc + mvarIrgch * (LiCheng - mvarLlst)
                    GetGaoCheng = GetGaoCheng
                Else
                    GetGaoCheng = 0
                End If
            End If
        End If

    End Function
End Class
End Namespace
