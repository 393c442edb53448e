' Holds grade-change section data. DuanMiaoDian is one point record, DuanMian is a 1-based
' collection of those points, BianPoDuanMian is a section with a station, an ID and its own
' DuanMian, and BianPoLineWay is the list of sections along the line. DuanMian.Add and
' BianPoLineWay.add1 either append an item or replace the item at the position given by its ID.
' BianPoLineWay.Add instead keeps sections sorted by ZhuangHao. It uses each section's WaOrTian,
' which is computed from that section's points, to decide whether two sections may share a
' station, so a section's points should be loaded before the section is added.
Namespace garmeria
''' <summary>
''' Plain value holder: each property reads or writes its own private field with no checks.
''' </summary>
Public Class DuanMiaoDian
    Private mvpingju As Double
    Private mvH As Double
    Private mvID As Integer
    Private mvGaoCheng As Double
    Private mvJuZhong As Double
    Public Property ID() As Integer

        Get
            ID = mvID
        End Get
        Set(ByVal value As Integer)
            mvID = value
        End Set
    End Property
    Public Property PingJu() As Double

        Get
            PingJu = mvpingju
        End Get
        Set(ByVal value As Double)
            mvpingju = value
        End Set
    End Property
    ''' <summary>
    ''' GaoCha is backed by mvH, and WaOrTian sums this value over a section's points.
    ''' </summary>
    Public Property GaoCha() As Double

        Get
            GaoCha = mvH
        End Get
        Set(ByVal value As Double)
            mvH = value
        End Set
    End Property
    Public Property GaoCheng() As Double

        Get
            GaoCheng = mvGaoCheng
        End Get
        Set(ByVal value As Double)
            mvGaoCheng = value
        End Set
    End Property
    Public Property JuZhong() As Double

        Get
            JuZhong = mvJuZhong
        End Get
        Set(ByVal value As Double)
            mvJuZhong = value
        End Set
    End Property
End Class
''' <summary>
''' Wraps a VB Collection, so the positions used by Add, Delete and Item start at 1.
''' </summary>
Public Class DuanMian

    Private Mcol As Collection

    Sub New()
        Mcol = New Collection
    End Sub

    ''' <summary>
    ''' When ID is within 1..Count the new item replaces the one at that position: for [a,b,c] and
    ''' ID 2, adding after 2 gives [a,b,new,c], and removing position 2 leaves [a,new,c]. An ID
    ''' above Count appends at the end whatever its value, so ID 10 on three items becomes position
    ''' 4.
    ''' </summary>
    Public Function Add(ByRef newXianYuan As DuanMiaoDian) As DuanMiaoDian
        If Mcol.Count = 0 Or newXianYuan.ID > Mcol.Count Then
            Mcol.Add(Item:=newXianYuan)
        Else
            Mcol.Add(Item:=newXianYuan, after:=newXianYuan.ID)
            Mcol.Remove(newXianYuan.ID)
        End If
        Add = newXianYuan
    End Function
    Public Function Count() As Long

        Count = Mcol.Count

    End Function

    Public Sub Delete(ByVal Index As Integer)

        Mcol.Remove(Index)

    End Sub
    ''' <summary>
    ''' Index goes straight to Collection.Item, so it can be a position or a key; Add never supplies
    ''' keys, so only 1-based positions find anything.
    ''' </summary>
    Default Public Property Item(ByVal Index As Object) As DuanMiaoDian
        Get

            Item = Mcol.Item(Index)

        End Get
        Set(ByVal value As DuanMiaoDian)

        End Set
    End Property

    Public Sub Clear()
        Mcol.Clear()
    End Sub


End Class
''' <summary>
''' One grade-change section: the station and ID that BianPoLineWay uses for ordering, plus the
''' points in DuanMianDian from which WaOrTian is derived.
''' </summary>
Public Class BianPoDuanMian
    Private mvlicheng As Double
    Private mvgeshi As DuanMianGeShi
    Private mvID As Integer
    Private mvarZuanghao As Double
    Private mvzhongGhao As Double
    Private mvduanmianwatian As BianPoWaTian
    Public DuanMianDian As New DuanMian()
    Public Property ZhuangHao() As Double

        Get
            Return mvarZuanghao
        End Get
        Set(ByVal value As Double)
            mvarZuanghao = value
        End Set
    End Property
    ''' <summary>
    ''' 编号
    ''' </summary>
   Public Property ID() As Integer

        Get
            Return mvID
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
    ''' <summary>
    ''' 求变坡点处的 是凸还是凹形竖曲线
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property WaOrTian() As BianPoWaTian
        Get
            Dim mvarpartgaocha As Double
            Dim mvarpart As Long
            Dim mvarcount As Long
            ' With zero or one point there is nothing to compare, so FengJieBianPo is returned
            ' before the loop.
            If DuanMianDian.Count <= 1 Then
                Return BianPoWaTian.FengJieBianPo
            End If
            ' The sum includes point 1, so the test below asks whether points 2..Count add up to
            ' more than zero. GaoCha values 1.2, -0.5, 0.8 sum to 1.5, which exceeds 1.2 and gives
            ' WaFangBianPo. Values 1.2, -0.5, 0.3 sum to 1.0 and give TianFangBianPo, as does a
            ' remainder of exactly zero.
            For mvarpart = 1 To DuanMianDian.Count
                mvarpartgaocha = mvarpartgaocha + DuanMianDian.Item(mvarpart).GaoCha
            Next

            If mvarpartgaocha > DuanMianDian.Item(1).GaoCha Then
                Return BianPoWaTian.WaFangBianPo

            Else

                Return BianPoWaTian.TianFangBianPo
            End If


        End Get

    End Property
End Class
''' <summary>
''' Ordered list of sections along the line; add1 and Add are two different insertion rules applied
''' to the same collection.
''' </summary>
Public Class BianPoLineWay
  
    Private Mcol As Collection

    Sub New()

        Mcol = New Collection

    End Sub

    Public Event NoJiaoDian(ByVal EventDescription As String)

    Public Sub Clear()
        Mcol.Clear()
    End Sub
    ''' <summary>
    ''' Same append-or-replace-at-ID rule as DuanMian.Add. It ignores ZhuangHao, so using it
    ''' alongside Add can break the station order that Add's scan relies on.
    ''' </summary>
    Public Sub add1(ByRef newDuanMian As BianPoDuanMian)

        If Mcol.Count = 0 Or newDuanMian.ID > Mcol.Count Then

            Mcol.Add(Item:=newDuanMian)

        Else

            Mcol.Add(Item:=newDuanMian, after:=newDuanMian.ID)
            Mcol.Remove(newDuanMian.ID)

        End If
    End Sub
    Public Sub Add(ByRef newDuanMian As BianPoDuanMian)
        Dim mvarcount, index As Integer
        Dim mvarsucurvepart1, mvarsucurvepart2 As BianPoDuanMian
        If Count() = 0 Then
            Mcol.Add(Item:=newDuanMian)
        Else

            ' A section whose ID is already present is ignored, not replaced.
            For mvarcount = 1 To Count()
                mvarsucurvepart1 = Item(mvarcount)
                If newDuanMian.ID = mvarsucurvepart1.ID Then
                    Exit Sub
                End If
            Next

            index = 0
            mvarsucurvepart1 = Item(1)
            ' A station before the first section goes to position 1. A station equal to the first
            ' goes right after it, but only when WaOrTian differs.
            If newDuanMian.ZhuangHao < mvarsucurvepart1.ZhuangHao Then
                index = 1
                Mcol.Add(Item:=newDuanMian, before:=index)
            ElseIf newDuanMian.ZhuangHao = mvarsucurvepart1.ZhuangHao And newDuanMian.WaOrTian <> mvarsucurvepart1.WaOrTian Then
                index = 1
                Mcol.Add(Item:=newDuanMian, after:=index)

            Else
                ' Scans neighbouring pairs. With stations 10, 20, 30, a new 25 is placed after
                ' position 2, between 20 and 30. A new 20 whose WaOrTian differs from the existing
                ' 20 goes just after that section.
                For mvarcount = 1 To Count() - 1
                    index = mvarcount + 1
                    mvarsucurvepart1 = Item(mvarcount)
                    mvarsucurvepart2 = Item(index)
                    If mvarsucurvepart1.ZhuangHao < newDuanMian.ZhuangHao And newDuanMian.ZhuangHao < mvarsucurvepart2.ZhuangHao Then
                        index = mvarcount
                        Mcol.Add(Item:=newDuanMian, after:=index)
                        Exit Sub
                    ElseIf newDuanMian.ZhuangHao = mvarsucurvepart2.ZhuangHao And newDuanMian.WaOrTian <> mvarsucurvepart2.WaOrTian Then
                        index = mvarcount + 1
                        Mcol.Add(Item:=newDuanMian, after:=index)
                        Exit Sub
                    End If
                Next
                ' Only a station beyond the last is appended. A station equal to an existing one
                ' with the same WaOrTian matches no branch, so that section is not added and no
                ' event is raised.
                mvarsucurvepart2 = Item(Count)
                index = Count()
                If newDuanMian.ZhuangHao > mvarsucurvepart2.ZhuangHao Then
                    Mcol.Add(Item:=newDuanMian, after:=index)
                End If
            End If
        End If
    End Sub
    Public Function Count() As Long

        Count = Mcol.Count

    End Function

    Public Sub Delete(ByVal Index As Integer)

        Mcol.Remove(Index)

    End Sub

    Default Public Property Item(ByVal Index As Object) As BianPoDuanMian
        Get

            Item = Mcol.Item(Index)

        End Get
        Set(ByVal value As BianPoDuanMian)

        End Set
    End Property

End Class
End Namespace
