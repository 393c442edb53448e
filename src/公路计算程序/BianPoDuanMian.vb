' Describes one slope cross-section at a chainage, with its station, ID, input format and an
' ordered list of section points in DuanMianDian. WaOrTian reads that list to classify the slope.
' ZhongXingGaoCheng asks the current road in MainProgram for the centreline elevation at this
' section's chainage, so licheng must be set before it is read.
Namespace 公路计算程序
Public Class BianPoDuanMian
    Private mvlicheng As Double
    Private mvgeshi As DuanMianGeShi
    Private mvID As Integer
    Private mvarZuanghao As Double
    Private mvzhongGhao As Double
    Private mvduanmianwatian As BianPoWaTian
    Public Property ZhuangHao() As Double
        Get
            ZhuangHao = mvarZuanghao
        End Get
        Set(ByVal value As Double)
            mvarZuanghao = value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            ID = mvID
        End Get
        Set(ByVal value As Integer)
            mvID = value
        End Set
    End Property
    Public Property licheng() As Double
        Get
            licheng = mvlicheng
        End Get
        Set(ByVal value As Double)
            mvlicheng = value
        End Set
    End Property
    Public Property ShuRuGeShi() As DuanMianGeShi
        Get
            ShuRuGeShi = mvgeshi
        End Get
        Set(ByVal value As DuanMianGeShi)
            mvgeshi = value
        End Set
    End Property
    Public ReadOnly Property WaOrTian() As BianPoWaTian
        Get
            ' With zero or one point there is nothing to compare, so the section counts as
            ' FengJieBianPo.
            If DuanMianDian.Count <= 1 Then
                WaOrTian = BianPoWaTian.FengJieBianPo
            Else
                Dim Yichang As Double
                Dim count As Long
                For count = 1 To DuanMianDian.Count()
                    Yichang = Yichang + DuanMianDian.Item(count).GaoCha
                Next
                ' The sum includes the first point, so this holds only when the other points'
                ' height differences add up to more than zero. For example, 1 then 2 gives 3 > 1
                ' and a cut slope, while 1 then -0.5 gives 0.5 and a fill slope.
                If Yichang > DuanMianDian.Item(1).GaoCha Then
                    WaOrTian = BianPoWaTian.WaFangBianPo
                Else
                    WaOrTian = BianPoWaTian.TianFangBianPo
                End If

            End If
        End Get
    End Property
    Public ReadOnly Property ZhongXingGaoCheng() As Double
        Get
            Dim NewMainLicheng As New LiChengPoint
            NewMainLicheng.Licheng = licheng
            ' The returned point replaces the local one, and only its H is read.
            NewMainLicheng = MainProgram.CurrentWay.GetWayCoordinates(NewMainLicheng, 0)
            ZhongXingGaoCheng = NewMainLicheng.H
        End Get
    End Property
    Public DuanMianDian As New DuanMian
End Class
End Namespace
