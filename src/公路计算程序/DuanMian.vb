' Defines a cross-section point with height-difference, elevation and distance fields, and
' DuanMian, the ordered list of such points that BianPoDuanMian keeps in DuanMianDian. The list's
' Add places a point by its ID. BianPoDuanMian.WaOrTian walks the list by position from 1 to
' Count, so the position order is what its sum and its first-point comparison see.
Namespace 公路计算程序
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
    ''' Summed over all points by BianPoDuanMian.WaOrTian to choose between cut and fill.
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
Public Class DuanMian
    Private Mcol As New Collection
    ''' <summary>
    ''' An ID greater than Count, or any ID on an empty list, appends. Otherwise the point is
    ''' inserted after position ID and the old point there is removed, so the new point takes over
    ''' position ID.
    ''' </summary>
    Public Function Add(ByRef newXianYuan As DuanMiaoDian) As DuanMiaoDian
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

    ''' <summary>
    ''' Removes by 1-based position, and the points after it move up by one.
    ''' </summary>
    Public Sub Delete(ByVal Index As Integer)
        'used when removing an element from the collection
        Mcol.Remove(Index)


    End Sub

    Default Public Property Item(ByVal Index) As DuanMiaoDian
        'used when referencing an element in the collection
        Get
            Item = Mcol.Item(Index)
        End Get
        Set(ByVal Value As DuanMiaoDian)
        End Set
    End Property
    Public Sub Clear()
        Mcol.Clear()
    End Sub

End Class
End Namespace
