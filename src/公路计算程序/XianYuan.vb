' Stores the data of one line element as plain properties. QiDian values cover its start point,
' direction, LiCheng, ZhuangHao and radius; ZhongDian values cover a second radius and
' coordinates; XianYuanChang holds its length. It computes and checks nothing, so the caller must
' fill in ZhongDianX and ZhongDianY.
Namespace 公路计算程序

Public Class XianYuan

    Private mvarF As Double   'F/地物，定义方向弧度制
    Private mvarX As Double  '定义起点x
    Private mvarY As Double   '定义起点y
    Private mvLicheng As Double '起点处于主线的里程
    Private mvZhuangHao As Double  '起点处于主线的桩号
    Private mvZX As Double
    Private mvZY As Double  '求出中点的坐标
    Private mvR As Double  ' 线元的曲率半径
    Private mvLs As Double  '线元的曲率长度
    Private mvRn As Object '中点线元的曲率半径
    Private mvID As Long
    Public Property ID() As Integer
        Get
            Return mvID
        End Get
        Set(ByVal Value As Integer)
            mvID = Value
        End Set
    End Property

    Public Property QiDianX() As Double
        Get
            Return mvarX
        End Get
        Set(ByVal Value As Double)
            mvarX = Value
        End Set
    End Property
    Public Property QiDianY() As Double
        Get
            Return mvarY
        End Get
        Set(ByVal Value As Double)
            mvarY = Value
        End Set
    End Property

    Public Property QiDianLiCheng() As Double
        Get
            Return mvLicheng
        End Get
        Set(ByVal Value As Double)
            mvLicheng = Value
        End Set
    End Property

    ''' <summary>
    ''' Typed Object over a Double field, so any assigned value is converted to Double on set; a
    ''' non-numeric string throws InvalidCastException.
    ''' </summary>
    Public Property QiDianZhuangHao() As Object
        Get
            Return mvZhuangHao
        End Get
        Set(ByVal Value As Object)
            mvZhuangHao = Value
        End Set
    End Property

    ''' <summary>
    ''' Held in radians, so degree inputs must be converted before setting.
    ''' </summary>
    Public Property QiDianFangWeiHuDu() As Double
        Get
            Return mvarF
        End Get
        Set(ByVal Value As Double)
            mvarF = Value
        End Set
    End Property


    Public Property QiDianQuLvBanJing() As Double
        Get
            Return mvR
        End Get
        Set(ByVal Value As Double)
            mvR = Value
        End Set
    End Property

    Public Property ZhongDianQulvBanJing() As Double
        Get
            ' The backing field is declared Object. A value that was never set is Nothing and
            ' reads back as 0.
            Return mvRn
        End Get
        Set(ByVal Value As Double)
            mvRn = Value
        End Set
    End Property

    Public Property XianYuanChang() As Double
        Get
            Return mvLs
        End Get
        Set(ByVal Value As Double)
            mvLs = Value
        End Set
    End Property

    Public Property ZhongDianX() As Double
        Get
            Return mvZX
        End Get
        Set(ByVal Value As Double)
            mvZX = Value
        End Set
    End Property

    Public Property ZhongDianY() As Double
        Get
            Return mvZY
        End Get
        Set(ByVal Value As Double)
            mvZY = Value
        End Set
    End Property
End Class
End Namespace
