' Plain data holder for one element: start coordinates, mileage, an angle value and a radius, end
' coordinates and a radius, a length and an ID. Each is exposed through a read-write property with
' no validation and no derived values.
Namespace garmeria
Public Class XianYuan
    Private mvarF As Double
    Private mvarX As Double
    Private mvarY As Double
    Private mvlicheng As Double
    Private mvZX As Double
    Private mvZY As Double
    Private mvR As Double
    Private mvLs As Double
    Private mvRn As Object
    Private mvID As Long

    ''' <summary>
    ''' The ID is kept in a Long field but exposed as Integer, so reads narrow it back.
    ''' </summary>
    Public Property ID() As Integer
        Get
            ID = mvID
        End Get
        Set(ByVal Value As Integer)
            mvID = Value
        End Set
    End Property
    '起点X
    Public Property QiDianX() As Double
        Get
            QiDianX = mvarX
        End Get
        Set(ByVal Value As Double)
            mvarX = Value
        End Set
    End Property
    Public Property QiDianY() As Double
        Get
            QiDianY = mvarY
        End Get
        Set(ByVal Value As Double)
            mvarY = Value
        End Set
    End Property
    Public Property QiDianLiCheng() As Double
        Get
            QiDianLiCheng = mvlicheng
        End Get
        Set(ByVal Value As Double)
            mvlicheng = Value
        End Set
    End Property
    Public Property QiDianFangWeiHuDu() As Double
        Get
            QiDianFangWeiHuDu = mvarF
        End Get
        Set(ByVal Value As Double)
            mvarF = Value
        End Set
    End Property
    Public Property QiDianQuLvBanJing() As Double
        Get
            QiDianQuLvBanJing = mvR
        End Get
        Set(ByVal Value As Double)
            mvR = Value
        End Set
    End Property
    ''' <summary>
    ''' Backed by an Object field. The setter stores a boxed Double and the getter converts it back,
    ''' and an unset value reads as 0 because Nothing converts to 0.
    ''' </summary>
    Public Property ZhongDianQulvBanJing() As Double
        Get
            ZhongDianQulvBanJing = mvRn
        End Get
        Set(ByVal Value As Double)
            mvRn = Value
        End Set
    End Property
    Public Property XianYuanChang() As Double
        Get
            XianYuanChang = mvLs
        End Get
        Set(ByVal Value As Double)
            mvLs = Value
        End Set
    End Property
    ''' <summary>
    ''' End coordinates are set independently, and changing the start values, length or radii never
    ''' updates them.
    ''' </summary>
    Public Property ZhongDianX() As Double
        Get
            ZhongDianX = mvZX
        End Get
        Set(ByVal Value As Double)
            mvZX = Value
        End Set
    End Property
    Public Property ZhongDianY() As Double
        Get
            ZhongDianY = mvZY
        End Get
        Set(ByVal Value As Double)
            mvZY = Value
        End Set
    End Property
End Class
End Namespace
