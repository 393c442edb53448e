' Holds the horizontal alignment as an ordered list of XianYuan elements and converts between
' chainage plus offset and plane coordinates. Update must run first. It lays continuous chainages
' along the elements and rebuilds DuanLian with every place where one element's end station
' differs from the next one's start station, raising YouDuanLian if there are any. GetCoordinates
' finds the element spanning a chainage, passes its start point, azimuth, length and radii to
' Calculate.Gaus, and then shifts the result sideways. GetLiCheng inverts this by calling
' GetCoordinates repeatedly until the given point projects onto the line.
Namespace 公路计算程序
Public Class XianYuanLineWay
    Inherits GongLuCanSu
    Public WithEvents DuanLian As New DuanLianWay
    Public Event YouDuanLian()
    Private Mcol As New Collection
    Public Event NoJiaoDian(ByVal EventDescription As String)
    Public Event LichengOut(ByVal EventDescription As String)
    Public Sub Clear()
        Mcol.Clear()
    End Sub
    Public ReadOnly Property QiShiLiCheng() As Double
        Get
            Dim Eachline2 As XianYuan
            If Mcol.Count = 0 Then
                Return 0
            Else
                Eachline2 = Mcol.Item(1)
                Return Eachline2.QiDianLiCheng
            End If
        End Get
    End Property
    ''' <summary>
    ''' Relies on QiDianLiCheng set by Update: the end is the last element's start plus its length,
    ''' and an empty list gives 0.
    ''' </summary>
    Public ReadOnly Property ZhongDianLiCheng() As Double
        Get
            Dim Eachline2 As XianYuan
            If Mcol.Count = 0 Then
                Return 0
            Else
                Eachline2 = Mcol.Item(Mcol.Count)
                Return Eachline2.QiDianLiCheng + Eachline2.XianYuanChang
            End If
        End Get
    End Property
    Public ReadOnly Property QiShiZhuangHao()
        Get
            Dim Eachline2 As XianYuan
            If Mcol.Count = 0 Then
                Return 0
            Else
                Eachline2 = Mcol.Item(1)
                Return Eachline2.QiDianZhuangHao
            End If
        End Get
    End Property
    ''' <summary>
    ''' Built from stations, so it is the last element's start station plus its length, with no
    ''' breaks counted in.
    ''' </summary>
    Public ReadOnly Property ZhongDianZhuangHao()
        Get
            Dim Eachline2 As XianYuan
            If Mcol.Count = 0 Then
                Return 0
            Else
                Eachline2 = Mcol.Item(Mcol.Count)
                Return Eachline2.QiDianZhuangHao + Eachline2.XianYuanChang
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same placement rule as the other lists: append when the ID exceeds Count or the list is
    ''' empty, otherwise replace the element at position ID.
    ''' </summary>
    Public Function Add(ByRef newXianYuan As XianYuan) As XianYuan
        If Mcol.Count = 0 Or newXianYuan.ID > Mcol.Count Then
            Mcol.Add(newXianYuan)
        Else
            Mcol.Add(newXianYuan, , , newXianYuan.ID)
            Mcol.Remove(newXianYuan.ID)
        End If
        Add = newXianYuan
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

    Default Public Property Item(ByVal Index) As XianYuan
        'used when referencing an element in the collection
        Get
            Item = Mcol.Item(Index)
        End Get
        Set(ByVal Value As XianYuan)
        End Set
    End Property
    Public Function GetCoordinates(ByVal Licheng As Double, ByVal JuZhong As Double, Optional ByVal JiaJiao As Double = 1.570796326794895) As LiChengPoint
        Dim CoordinateLiCheng As New LiChengPoint
        Dim Xiangyuan1 As XianYuan
        Dim Xiangyuan2 As XianYuan
        Dim DescriptionText As String

        If Mcol.Count < 1 Then
            RaiseEvent NoJiaoDian("当前线路中无平面交点元素。请添加后再计算")
            Return CoordinateLiCheng
        End If
        Xiangyuan1 = Mcol.Item(1)
        Xiangyuan2 = Mcol.Item(Mcol.Count)
        If Licheng < Me.QiShiLiCheng Or Licheng > Me.ZhongDianLiCheng Then
            DescriptionText = "所反算的坐标到线路距离太远，不能求出其里程"
            RaiseEvent LichengOut(DescriptionText)
            Return CoordinateLiCheng
        End If
        
        ' The first element whose span holds the chainage is used, so at a shared boundary the
        ' earlier element wins.
        For Each Xiangyuan1 In Mcol
            If Licheng >= Xiangyuan1.QiDianLiCheng And Licheng <= Xiangyuan1.QiDianLiCheng + Xiangyuan1.XianYuanChang Then
                CoordinateLiCheng = Calculate.Gaus(Xiangyuan1.QiDianX, Xiangyuan1.QiDianY, Xiangyuan1.QiDianFangWeiHuDu, Xiangyuan1.XianYuanChang, Xiangyuan1.QiDianQuLvBanJing, Xiangyuan1.ZhongDianQulvBanJing, Licheng - Xiangyuan1.QiDianLiCheng)
                Exit For
            End If
        Next
        
        ' With the default JiaJiao of π/2 the two angle terms cancel and the offset is laid along
        ' RightFaxian; other values rotate it from there.
        CoordinateLiCheng.x = CoordinateLiCheng.x + JuZhong * Math.Cos(CoordinateLiCheng.RightFaxian - 1.570796326794895 + JiaJiao)
        CoordinateLiCheng.y = CoordinateLiCheng.y + JuZhong * Math.Sin(CoordinateLiCheng.RightFaxian - 1.570796326794895 + JiaJiao)
        CoordinateLiCheng.Licheng = Licheng
        CoordinateLiCheng.PianJu = JuZhong
        GetCoordinates = CoordinateLiCheng
    End Function
    Public Function GetLiCheng(ByVal JiShuanDianX As Double, ByVal JiShuanDianY As Double, Optional ByVal JinShiLiCheng As Double = 0) As LiChengPoint
        Dim BiaoGao As New LiChengPoint
        Dim S(1) As Double
        Dim LiChaFare As Double
        Dim FuShengCandidate As Integer
        ' A guess of exactly 0 means no guess, and the middle of the line is used instead; for
        ' example, a line from 1000 to 3000 starts at 2000.
        If JinShiLiCheng = 0 Then
            BiaoGao.Licheng = 0.5 * (QiShiLiCheng + ZhongDianLiCheng)
        Else
            BiaoGao.Licheng = JinShiLiCheng
        End If

        Do
            If BiaoGao.Licheng < Me.QiShiLiCheng Or BiaoGao.Licheng > Me.ZhongDianLiCheng Then
                RaiseEvent LichengOut("所求里程超出线路范围")
                Return BiaoGao
            End If
            ' Each pass computes the centreline point at the current chainage. The code takes S(0)
            ' as the length and S(1) as the direction of the vector from the given point to that
            ' centreline point, and the vector's component along the line is the chainage error.
            BiaoGao = GetCoordinates(BiaoGao.Licheng, 0, 1.570796326794895)
            Pol_rad(BiaoGao.x - JiShuanDianX, BiaoGao.y - JiShuanDianY, S)
            LiChaFare = S(0) * Math.Sin(S(1) - BiaoGao.RightFaxian)
            ' Only half the error is applied per pass, and the loop ends once the error is under
            ' 0.001. Leaving the line's range ends it early, raising LichengOut and returning the
            ' point reached so far.
            BiaoGao.Licheng = BiaoGao.Licheng + LiChaFare * 0.5
        Loop Until Math.Abs(LiChaFare) < 0.001
        Pol_rad(BiaoGao.x - JiShuanDianX, BiaoGao.y - JiShuanDianY, S)
        ' A sine of exactly zero counts as positive, and the offset's size is the final distance
        ' S(0).
        If Math.Sin(BiaoGao.RightFaxian - 1.570796326794895 - S(1)) >= 0 Then
            FuShengCandidate = 1
        Else
            FuShengCandidate = -1
        End If
        BiaoGao.PianJu = S(0) * FuShengCandidate

        GetLiCheng = BiaoGao
    End Function
    Public Sub Update()
        Dim Eachline As XianYuan
        Dim Duanline As DuanLian
        Dim Yichang As Double
        Dim delcount As Integer
        Dim LicgShuidu As Integer
        ' Cleared first so that repeated Update calls do not pile up old breaks.
        DuanLian.Clear()
        delcount = 1
        Eachline = New XianYuan
        For LicgShuidu = 1 To Count()
            Eachline = Item(LicgShuidu)
            If LicgShuidu = 1 Then
                ' The first element's chainage is its station, and each later one starts where the
                ' previous element ends in chainage.
                Eachline.QiDianLiCheng = CDbl(Eachline.QiDianZhuangHao)
            Else
                Eachline.QiDianLiCheng = Item(LicgShuidu - 1).QiDianLiCheng + Item(LicgShuidu - 1).XianYuanChang
                ' This is the gap between where the previous element ends by station and where
                ' this one starts. Example: a previous element at 1000 with length 500 ends at
                ' 1500, so a start of 1520 gives -20 and records a break from 1500 to 1520 at
                ' chainage 1500.
                Yichang = CDbl(Item(LicgShuidu - 1).QiDianZhuangHao + Item(LicgShuidu - 1).XianYuanChang - Eachline.QiDianZhuangHao)
                If Math.Abs(Yichang) > 0.001 Then
                    Duanline = New DuanLian()
                    Duanline.ID = delcount
                    Duanline.LaiZhuangHao = CDbl(Item(LicgShuidu - 1).QiDianZhuangHao + Item(LicgShuidu - 1).XianYuanChang)
                    Duanline.QuZhuangHao = CDbl(Eachline.QiDianZhuangHao)
                    Duanline.LiCheng = Eachline.QiDianLiCheng
                    DuanLian.Add(Duanline)
                    delcount = delcount + 1
                End If
            End If

        Next

        If DuanLian.Count() <> 0 Then
            RaiseEvent YouDuanLian()
        End If

    End Sub
End Class
End Namespace
