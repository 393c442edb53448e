' Keeps the vertical intersection points of the profile in chainage order and computes the design
' elevation at a chainage. GetGaoCheng treats two points as one straight grade. With more points
' it walks the interior ones in turn, building each one's symmetric vertical curve from the grades
' on either side and its radius. Each curve's end point and elevation become the start of the next
' tangent. UpDate converts each point's station to a chainage through
' MainProgram.CurrentWay.DuanLian and must run before GetGaoCheng, which reads SuJiaoDianLiCheng.
' Empty or out-of-range requests raise NoJiaoDian or LichengOut and yield 0.
Namespace 公路计算程序
Public Class SuQuXianLineWay
    Private Mcol As New Collection
    Public Event NoJiaoDian(ByVal EventDescription As String)
    Public Event LichengOut(ByVal EventDescription As String)
    Private mvarLiCheng As Double
    Private mvarLinSiSuQuXian As New SuQuXian
    Private mvarZongdian As New SuQuXian
    Public Sub Clear()
        Mcol.Clear()
    End Sub
    ''' <summary>
    ''' Same placement as the other lists: append when the ID exceeds Count or the list is empty,
    ''' otherwise replace the point at position ID.
    ''' </summary>
    Public Function Add(ByRef newJiaodian As SuQuXian) As SuQuXian
        If Mcol.Count = 0 Or newJiaodian.ID > Mcol.Count Then
            Mcol.Add(newJiaodian)
        Else
            Mcol.Add(newJiaodian, , , newJiaodian.ID)
            Mcol.Remove(newJiaodian.ID)
        End If
        Add = newJiaodian
    End Function

    Public Function Count() As Long
        'used when retrieving the number of objects in the
        'collection.
        Count = Mcol.Count()
    End Function

    Public Sub Delete(ByVal Index As Integer)
        'used when removing an element from the collection
        Mcol.Remove(Index)
    End Sub

    Default Public ReadOnly Property Item(ByVal Index) As SuQuXian
        'used when referencing an element in the collection
        Get
            Item = Mcol.Item(Index)
        End Get
    End Property
    ''' <summary>
    ''' With no points the event is raised and Exit Property returns the Double default of 0.
    ''' </summary>
    Public ReadOnly Property SuQiDianLiCheng() As Double
        Get
            If Mcol.Count = 0 Then
                RaiseEvent NoJiaoDian("当前线路中还无竖曲线交点元素")
                Exit Property
            End If
            mvarLinSiSuQuXian = Mcol.Item(1)
            Return mvarLinSiSuQuXian.SuJiaoDianLiCheng
        End Get
    End Property
    Public ReadOnly Property SuQiDianZhuangHao() As Double
        Get
            If Mcol.Count = 0 Then
                RaiseEvent NoJiaoDian("当前线路中还无竖曲线交点元素")
                Exit Property
            End If
            mvarLinSiSuQuXian = Mcol.Item(1)
            Return mvarLinSiSuQuXian.ZhuangHao
        End Get
    End Property
    Public ReadOnly Property SuZhongDianLiCheng() As Double
        Get
            If Mcol.Count = 0 Then
                RaiseEvent NoJiaoDian("当前线路中还无竖曲线交点元素")
                Exit Property
            End If
            mvarZongdian = Mcol.Item(Mcol.Count)
            Return mvarZongdian.SuJiaoDianLiCheng
        End Get
    End Property
    Public ReadOnly Property SuZhongDianZhuangHao() As Double
        Get
            If Mcol.Count = 0 Then
                RaiseEvent NoJiaoDian("当前线路中还无竖曲线交点元素")
                Exit Property
            End If
            mvarZongdian = Mcol.Item(Mcol.Count)
            Return mvarZongdian.ZhuangHao
        End Get
    End Property
    Public Function GetGaoCheng(ByVal LiCheng As Double) As Double
        Dim TiDu2 As Double
        Dim PiPo As Double
        Dim Qianxuang As SuQuXian
        Dim Houxuan As SuQuXian
        Dim Zhongxuan As SuQuXian
        Dim ZuihouDianID As Long
        Dim IsFind As Long
        Dim DelPo As Double
        Dim MismasamaDianLichengQian As Double
        Dim MisamaDianGaochengQian As Double
        Dim MisamaDianGaochengWai As Double
        Dim YuanJIaoDianGaocheng As Double
        Dim YuanJIaoDianLichengHou As Double
        Dim DanQianDianLinagce As Double
        Dim UerFunction As Long
        Dim DayuZhuangHao As SuQuXian


        If Mcol.Count < 2 Then
            RaiseEvent NoJiaoDian("线路中还无竖曲线交点")
            Return 0
        End If
        ' The valid range runs from the first to the last point's chainage.
        If LiCheng < Me.SuQiDianLiCheng Or LiCheng > Me.SuZhongDianLiCheng Then
            RaiseEvent LichengOut("所求里程超出当前竖曲线范围")
            Return 0
        End If

        Qianxuang = New SuQuXian
        Houxuan = New SuQuXian
        Zhongxuan = New SuQuXian

        ZuihouDianID = 2
        IsFind = 0

        If Mcol.Count = 2 Then
            Qianxuang = Mcol.Item(1)
            Houxuan = Mcol.Item(2)
            ' Grades here are ratios of elevation change to chainage change. Two points at the
            ' same chainage make this a division by zero, which in Double arithmetic gives
            ' infinity or NaN rather than an error.
            TiDu2 = (Houxuan.SuJiaoDianGaoCheng - Qianxuang.SuJiaoDianGaoCheng) / (Houxuan.SuJiaoDianLiCheng - Qianxuang.SuJiaoDianLiCheng)
            GetGaoCheng = Qianxuang.SuJiaoDianGaoCheng + TiDu2 * (LiCheng - Qianxuang.SuJiaoDianLiCheng)
            Exit Function
        End If
        DayuZhuangHao = New SuQuXian
        DayuZhuangHao = Mcol.Item(1)

        ' Tracks where the current tangent starts and its elevation; it begins at the first point
        ' and moves to each curve's end as the loop advances.
        MismasamaDianLichengQian = DayuZhuangHao.SuJiaoDianLiCheng
        MisamaDianGaochengQian = DayuZhuangHao.SuJiaoDianGaoCheng

        Do
            Qianxuang = Mcol.Item(ZuihouDianID - 1)
            Zhongxuan = Mcol.Item(ZuihouDianID)
            Houxuan = Mcol.Item(ZuihouDianID + 1)

            TiDu2 = (Zhongxuan.SuJiaoDianGaoCheng - Qianxuang.SuJiaoDianGaoCheng) / (Zhongxuan.SuJiaoDianLiCheng - Qianxuang.SuJiaoDianLiCheng)
            PiPo = (Houxuan.SuJiaoDianGaoCheng - Zhongxuan.SuJiaoDianGaoCheng) / (Houxuan.SuJiaoDianLiCheng - Zhongxuan.SuJiaoDianLiCheng)
            ' Curve length is the radius times the grade change, and the curve runs from half a
            ' length before the point to half a length after it. Example: points (0, 100), (100,
            ' 102) and (200, 100) with R 2000 give grades 0.02 and -0.02 and a length of 80. The
            ' curve then runs from 60 to 140, with both ends at 101.2.
            DelPo = Zhongxuan.SuQuXianR * Math.Abs(TiDu2 - PiPo)
            YuanJIaoDianLichengHou = Zhongxuan.SuJiaoDianLiCheng - 0.5 * DelPo
            DanQianDianLinagce = Zhongxuan.SuJiaoDianLiCheng + 0.5 * DelPo
            YuanJIaoDianGaocheng = Zhongxuan.SuJiaoDianGaoCheng - 0.5 * DelPo * TiDu2
            MisamaDianGaochengWai = Zhongxuan.SuJiaoDianGaoCheng + 0.5 * DelPo * PiPo
            ' A grade that falls across the point is a crest, and its curve bends down; otherwise
            ' the curve bends up.
            If TiDu2 - PiPo > 0 Then
                UerFunction = -1
            Else
                UerFunction = 1
            End If
            If LiCheng >= MismasamaDianLichengQian And LiCheng <= DanQianDianLinagce Then '如果所求里程与上一凸出点里程靠近提及去上一个交点和此交点进行计算
                If LiCheng >= MismasamaDianLichengQian And LiCheng <= YuanJIaoDianLichengHou Then '计算过前一交点的切线R
                    GetGaoCheng = MisamaDianGaochengQian + TiDu2 * (LiCheng - MismasamaDianLichengQian)
                    Exit Function
                ElseIf LiCheng > YuanJIaoDianLichengHou And LiCheng <= Zhongxuan.SuJiaoDianLiCheng Then  '计算竖曲线内部
                    ' From the curve start up to the point, the elevation is the incoming tangent
                    ' plus or minus x^2/2R. In the example, chainage 100 gives 101.2 + 0.8 - 0.4 =
                    ' 101.6.
                    GetGaoCheng = YuanJIaoDianGaocheng + TiDu2 * (LiCheng - YuanJIaoDianLichengHou) + UerFunction * (LiCheng - YuanJIaoDianLichengHou) ^ 2 / (2 * Zhongxuan.SuQuXianR)
                    Exit Function
                ElseIf LiCheng > Zhongxuan.SuJiaoDianLiCheng And LiCheng <= DanQianDianLinagce Then '计算外
                    ' Past the point, the outgoing tangent from the point is used, with the curve
                    ' term measured back from the curve end so it falls to zero there; chainage
                    ' 100 again gives 101.6.
                    GetGaoCheng = Zhongxuan.SuJiaoDianGaoCheng + PiPo * (LiCheng - Zhongxuan.SuJiaoDianLiCheng) + UerFunction * (DanQianDianLinagce - LiCheng) ^ 2 / (2 * Zhongxuan.SuQuXianR)
                    Exit Function
                End If
            Else  '如果不满足，则继续程序循环直到满足条件。
                ' The chainage lies beyond this curve's end, so the next interior point is tried,
                ' starting from this curve's end and elevation.
                ZuihouDianID = ZuihouDianID + 1
                IsFind = 0
                MismasamaDianLichengQian = DanQianDianLinagce
                MisamaDianGaochengQian = MisamaDianGaochengWai
            End If
        Loop Until ZuihouDianID = Mcol.Count Or IsFind = 1
        ' Chainages after the last curve's end lie on the final outgoing grade. In the example,
        ' 180 gives 101.2 - 0.02 * 40 = 100.4.
        If LiCheng > MismasamaDianLichengQian And LiCheng <= Houxuan.SuJiaoDianLiCheng Then
            GetGaoCheng = MisamaDianGaochengQian + PiPo * (LiCheng - DanQianDianLinagce)
            Exit Function
        End If
        GetGaoCheng = 0
    End Function

    Public Sub UpDate()
        Dim EachSuQuXian As New SuQuXian
        Dim longindex As Long
        For longindex = 1 To Count()
            EachSuQuXian = Item(longindex)
            ' Passes a label naming the point's position, and re-adding puts the point back at its
            ' ID's position.
            EachSuQuXian.SuJiaoDianLiCheng = MainProgram.CurrentWay.DuanLian.ZhuangHaoToLiCheng(EachSuQuXian.ZhuangHao, "竖交点中第" & longindex & "个交点")
            Add(EachSuQuXian)
        Next


    End Sub

End Class
End Namespace
