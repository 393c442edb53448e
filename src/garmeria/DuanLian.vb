' Holds one record of two station values, an ID and a mileage field, and derives the signed
' difference between the two stations; DuanLianWay walks collections of these records to convert
' stations to mileage and back.
Namespace garmeria
Public Class DuanLian

    Private mvID As Long
    Private mvLaiZhongHao As Object
    Private mvLicheng As Double
    Private mvQuZhongHao As Double

    Public Property ID() As Integer
        Get
            ID = mvID
        End Get
        Set(ByVal Value As Integer)
            mvID = Value
        End Set
    End Property
    ''' <summary>
    ''' Overwritten by DuanLianWay.LiChengToZhuangHao on each record it walks.
    ''' </summary>
    Public Property LiCheng() As Double
        Get
            LiCheng = mvLicheng
        End Get
        Set(ByVal Value As Double)
            mvLicheng = Value
        End Set
    End Property
    Public Property LaiZhuangHao() As Double
        Get
            LaiZhuangHao = mvLaiZhongHao
        End Get
        Set(ByVal Value As Double)
            mvLaiZhongHao = Value
        End Set
    End Property

    Public Property QuZhuangHao() As Double
        Get
            QuZhuangHao = mvQuZhongHao
        End Get
        Set(ByVal Value As Double)
            mvQuZhongHao = Value
        End Set
    End Property

    ''' <summary>
    ''' In DuanLianWay, zero or more marks an overlap and a negative value marks a gap; for example,
    ''' 1050 - 1000 = 50.
    ''' </summary>
    Public ReadOnly Property DuanLianZhi() As Double
        Get
            Return LaiZhuangHao - QuZhuangHao
        End Get
    End Property

End Class
End Namespace
