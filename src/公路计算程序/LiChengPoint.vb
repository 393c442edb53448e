Namespace 公路计算程序
''' <summary>
''' One computed point of the road: coordinates, elevation, running distance, station and
''' cross-section values. Setters store values unchanged, so Licheng and ZhuangHao match only if the
''' caller derives one from the other through DuanLianWay.
''' </summary>
Public Class LiChengPoint
    ''' <summary>
    ''' Every backing field starts at 0 until its setter runs, so a point built without setting a
    ''' value reads as 0 there rather than as missing.
    ''' </summary>
    Private mvarH As Double
    Private mvarX As Double
    Private mvarY As Double
    Private mvarJu As Double
    Private mvlicheng As Double
    ''' <summary>
    ''' Backs RightFaxian; the field name and the property name differ, so search for the property
    ''' when tracing where this value is used.
    ''' </summary>
    Private mvFanxian As Double
    Private mvZuoJiakuan As Double
    Private mvYoujiakuan As Double
    ''' <summary>
    ''' One As clause makes all four names Double. Each backs its own property, so ZuoGaiH, YouGaiH,
    ''' ZhongGaiH and PianJuH change independently of H and of one another.
    ''' </summary>
    Private mvzuogaiH, mvyougaih, mvzhonggaih, mvPianJuH As Double
    ''' <summary>
    ''' Holds the default value of LocationOfWay until WeiZhi is assigned.
    ''' </summary>
    Private mvlocation As LocationOfWay
    ''' <summary>
    ''' Kept apart from mvlicheng, so assigning Licheng leaves this value as it was, and the
    ''' reverse.
    ''' </summary>
    Private mvarZuanghao As Double
    ''' <summary>
    ''' Printed station. It can differ from Licheng by the sum of the breaks before this point.
    ''' </summary>
    Public Property ZhuangHao() As Double
        Get
            Return mvarZuanghao
        End Get
        Set(ByVal Value As Double)
            mvarZuanghao = Value
        End Set
    End Property
    Public Property x() As Double
        Get
            ' Assigning to the property name sets the getter's return value. It has the same
            ' effect as the Return form used by ZhuangHao and the later properties.
            x = mvarX
        End Get
        Set(ByVal Value As Double)
            mvarX = Value
        End Set
    End Property
    Public Property y() As Double
        Get
            y = mvarY
        End Get
        Set(ByVal Value As Double)
            mvarY = Value
        End Set
    End Property
    Public Property H() As Double
        Get
            H = mvarH
        End Get
        Set(ByVal Value As Double)
            mvarH = Value
        End Set
    End Property
    Public Property Licheng() As Double
        Get
            Licheng = mvlicheng
        End Get
        Set(ByVal Value As Double)
            mvlicheng = Value
        End Set
    End Property
    Public Property RightFaxian() As Double
        Get
            RightFaxian = mvFanxian
        End Get
        Set(ByVal Value As Double)
            mvFanxian = Value
        End Set
    End Property

    ''' <summary>
    ''' PianJu and PianJuH use separate fields, so setting one does not update the other.
    ''' </summary>
    Public Property PianJu() As Double
        Get
            Return mvarJu
        End Get
        Set(ByVal Value As Double)
            mvarJu = Value
        End Set
    End Property

    Public Property ZuoGaiH() As Double
        Get
            Return mvzuogaiH
        End Get
        Set(ByVal Value As Double)
            mvzuogaiH = Value
        End Set
    End Property
    Public Property YouGaiH() As Double
        Get
            Return mvyougaih
        End Get
        Set(ByVal Value As Double)
            mvyougaih = Value
        End Set
    End Property

    Public Property ZhongGaiH() As Double
        Get
            Return mvzhonggaih
        End Get
        Set(ByVal Value As Double)
            mvzhonggaih = Value
        End Set
    End Property

    ''' <summary>
    ''' No range check: zero or negative widths are stored as given, and ZuoJiaKuan and YouJiaKuan
    ''' are not tied to each other.
    ''' </summary>
    Public Property ZuoJiaKuan() As Double
        Get
            Return mvZuoJiakuan
        End Get
        Set(ByVal Value As Double)
            mvZuoJiakuan = Value
        End Set
    End Property

    Public Property YouJiaKuan() As Double
        Get
            Return mvYoujiakuan
        End Get
        Set(ByVal Value As Double)
            mvYoujiakuan = Value
        End Set
    End Property
    Public Property PianJuH() As Double
        Get
            Return mvPianJuH
        End Get
        Set(ByVal Value As Double)
            mvPianJuH = Value
        End Set
    End Property
    Public Property WeiZhi() As LocationOfWay
        Get
            Return mvlocation
        End Get
        Set(ByVal Value As LocationOfWay)
            mvlocation = Value
        End Set
    End Property

End Class
End Namespace
