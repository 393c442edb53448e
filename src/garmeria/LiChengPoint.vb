' Holds two data classes. LiChengPoint keeps Double values and a LocationOfWay behind plain
' get/set properties. PingJiaoDian keeps similar values plus R, Ls1, Ls2 and ZhuanXianJiao, and
' derives four chained read-only values from them. ZHLiCheng subtracts a length t1 from Licheng,
' HYLiCheng adds Ls1, YHLiCheng adds an arc length and HZLiCheng adds Ls2. Nothing is cached, so
' each read recomputes the chain from the current property values.
Namespace garmeria
''' <summary>
''' Every property stores and returns its backing field unchanged, with no range checks or derived
''' values, so callers must fill each one themselves.
''' </summary>
Public Class LiChengPoint
#Region "私有字段"
    Private mvarH As Double
    Private mvarX As Double
    Private mvarY As Double
    Private mvarJu As Double
    Private mvlicheng As Double
    Private mvFanxian As Double
    Private mvZuoJiakuan As Double
    Private mvYoujiakuan As Double
    Private mvzuogaiH As Double
    Private mvyougaih As Double
    Private mvzhonggaih As Double
    Private mvPianJuH As Double
    Private mvlocation As LocationOfWay
    Private mvarZuanghao As Double
#End Region
    Public Property ZhuangHao As Double
        Get
            Return mvarZuanghao
        End Get
        Set(value As Double)
            mvarZuanghao = value
        End Set
    End Property
    Public Property x() As Double
        Get
            Return mvarX
        End Get
        Set(ByVal Value As Double)
            mvarX = Value
        End Set
    End Property
    Public Property y() As Double
        Get
            Return mvarY
        End Get
        Set(ByVal Value As Double)
            mvarY = Value
        End Set
    End Property
    Public Property H() As Double
        Get
            Return mvarH
        End Get
        Set(ByVal Value As Double)
            mvarH = Value
        End Set
    End Property
    Public Property Licheng() As Double
        Get
            Return mvlicheng
        End Get
        Set(ByVal Value As Double)
            mvlicheng = Value
        End Set
    End Property
    Public Property RightFaxian() As Double
        Get
            Return mvFanxian
        End Get
        Set(ByVal Value As Double)
            mvFanxian = Value
        End Set
    End Property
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
        Set(ByVal value As Double)
            mvPianJuH = value
        End Set
    End Property
    Public Property WeiZhi() As LocationOfWay
        Get
            Return mvlocation
        End Get
        Set(ByVal value As LocationOfWay)
            mvlocation = value
        End Set
    End Property


End Class
''' <summary>
''' Only the R, Ls1 and Ls2 setters alter what they are given; the four derived stations depend on
''' Licheng, R, Ls1, Ls2 and ZhuanXianJiao alone.
''' </summary>
Public Class PingJiaoDian
#Region "私有字段"
    Private mvarH As Double
    Private mvarX As Double
    Private mvarY As Double

    Private mvlicheng As Double
    Private mvLs1 As Double
    Private mvR As Double
    Private mvLs2 As Double
    Private mvHao As Object
    Private mvID As Long
    Private mvChaoGaoHenPo As Double
    Private mvQuanJiaKuan As Double
    Private mvZuanXianJiao As Double
    Private mvZHLiCheng As Double
    Private mvHYLiCheng As Double
    Private mvYHLiCheng As Double
    Private mvHZLiCheng As Double
    Private mvarZuanghao As Double
#End Region
    '路面参数
    Public Property ZhuangHao As Double
        Get
            Return mvarZuanghao
        End Get
        Set(value As Double)
            mvarZuanghao = value
        End Set
    End Property
    Public Property ChaoGaoHenPo() As Double
        Get
            Return mvChaoGaoHenPo
        End Get
        Set(ByVal Value As Double)
            mvChaoGaoHenPo = Value
        End Set
    End Property
    Public Property QuanJiaKuan() As Double
        Get
            Return mvQuanJiaKuan
        End Get
        Set(ByVal Value As Double)
            mvQuanJiaKuan = Value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return mvID
        End Get
        Set(ByVal Value As Integer)
            mvID = Value
        End Set
    End Property
    Public Property JiaoDianHao() As Object
        Get
            Return mvHao
        End Get
        Set(ByVal Value As Object)
            mvHao = Value
        End Set
    End Property
    Public Property x() As Double
        Get
            Return mvarX
        End Get
        Set(ByVal Value As Double)
            mvarX = Value
        End Set
    End Property
    Public Property y() As Double
        Get
            Return mvarY
        End Get
        Set(ByVal Value As Double)
            mvarY = Value
        End Set
    End Property
    Public Property Licheng() As Double
        Get
            Return mvlicheng
        End Get
        Set(ByVal Value As Double)
            mvlicheng = Value
        End Set
    End Property
    Public Property Ls1() As Double
        Get
            Return mvLs1
        End Get
        Set(ByVal Value As Double)
            ' A zero Ls1 is stored as 1E-08, which leaves p1 and a1 practically zero. With Ls2
            ' also zero, ZHLiCheng reduces to about Licheng - R·tan(|ZhuanXianJiao|/2), and
            ' HYLiCheng sits only 1E-08 past it.
            If Value = 0 Then
                mvLs1 = 0.00000001
            Else
                mvLs1 = Value
            End If
        End Set
    End Property
    Public Property Ls2() As Double
        Get
            Return mvLs2
        End Get
        Set(ByVal Value As Double)
            ' Same zero substitution as Ls1, feeding p2 and a2.
            If Value = 0 Then
                mvLs2 = 0.00000001
            Else
                mvLs2 = Value
            End If
        End Set
    End Property
    Public Property R() As Double
        Get
            Return mvR
        End Get
        Set(ByVal Value As Double)
            ' R is a divisor in every p, a and angle term, so zero is replaced by 1E-08 before it
            ' can reach those divisions.
            If Value = 0 Then
                mvR = 0.00000001
            Else
                mvR = Value
            End If
        End Set
    End Property
    Public Property ZhuanXianJiao() As Double
        Get
            Return mvZuanXianJiao
        End Get
        Set(ByVal Value As Double)
            mvZuanXianJiao = Value
        End Set
    End Property
    ''' <summary>
    ''' The series terms are p1 = Ls1²/(24R) - Ls1⁴/(2688R³) and a1 = Ls1/2 - Ls1³/(240R²), with the
    ''' same forms for Ls2. ls1rad and ls2rad are Ls/(2R) radians converted to degrees.
    ''' </summary>
    Public ReadOnly Property ZHLiCheng() As Double
        Get
            Dim ls1rad As Double
            Dim ls2rad As Double
            Dim p1 As Double
            Dim p2 As Double
            Dim a1 As Double
            Dim a2 As Double
            Dim t1 As Double
            Dim t2 As Double
            Dim ls As Double
            p1 = (Ls1 ^ 2) / 24 / R - Ls1 ^ 4 / 2688 / R ^ 3
            p2 = Ls2 ^ 2 / 24 / R - Ls2 ^ 4 / 2688 / R ^ 3
            a1 = Ls1 / 2 - Ls1 ^ 3 / (240 * R ^ 2)
            a2 = Ls2 / 2 - Ls2 ^ 3 / (240 * R ^ 2)
            ls1rad = Ls1 / 2 / R * 180 / Math.PI
            ls2rad = Ls2 / 2 / R * 180 / Math.PI
            ' t1 uses the absolute turning angle, so left and right turns of the same size give
            ' the same value. The (p2 - p1)/sin term is zero when Ls1 equals Ls2, and otherwise
            ' shifts t1 by the difference of the two p values.
            t1 = (R + p1) * Math.Tan(Math.Abs(ZhuanXianJiao / 2 * Math.PI / 180)) + (p2 - p1) / Math.Sin(Math.Abs(ZhuanXianJiao) / 180 * Math.PI)
            t1 = t1 + a1
            t2 = (R + p2) * Math.Tan(Math.Abs(ZhuanXianJiao / 2 * Math.PI / 180)) + (p1 - p2) / Math.Sin(Math.Abs(ZhuanXianJiao) / 180 * Math.PI)
            t2 = t2 + a2
            ls = (Math.Abs(ZhuanXianJiao) - ls1rad - ls2rad) * Math.PI / 180 * R
            ' Worked case: Ls1 = Ls2 = 60, R = 300, ZhuanXianJiao = 30 and Licheng = 1000 give p1
            ' ≈ 0.49982, a1 = 29.99 and t1 ≈ 80.519 + 29.99 = 110.509, so the result is about
            ' 889.491.
            Return Licheng - t1
        End Get
    End Property
    Public ReadOnly Property HYLiCheng() As Double
        Get
            ' Adds Ls1 to ZHLiCheng, so it recomputes that value; in the worked case this gives
            ' about 949.491.
            Return ZHLiCheng + Ls1
        End Get
    End Property
    ''' <summary>
    ''' Repeats the series terms, then adds ls to HYLiCheng. ls is the angle left after ls1rad and
    ''' ls2rad are taken from the absolute turning angle, converted back to a length through R.
    ''' </summary>
    Public ReadOnly Property YHLiCheng() As Double
        Get
            Dim ls1rad As Double
            Dim ls2rad As Double
            Dim p1 As Double
            Dim p2 As Double
            Dim a1 As Double
            Dim a2 As Double
            Dim t1 As Double
            Dim t2 As Double
            Dim ls As Double
            p1 = (Ls1 ^ 2) / 24 / R - Ls1 ^ 4 / 2688 / R ^ 3
            p2 = Ls2 ^ 2 / 24 / R - Ls2 ^ 4 / 2688 / R ^ 3
            a1 = Ls1 / 2 - Ls1 ^ 3 / (240 * R ^ 2)
            a2 = Ls2 / 2 - Ls2 ^ 3 / (240 * R ^ 2)
            ls1rad = Ls1 / 2 / R * 180 / Math.PI
            ls2rad = Ls2 / 2 / R * 180 / Math.PI
            t1 = (R + p1) * Math.Tan(Math.Abs(ZhuanXianJiao / 2 * Math.PI / 180)) + (p2 - p1) / Math.Sin(Math.Abs(ZhuanXianJiao) / 180 * Math.PI)
            t1 = t1 + a1
            t2 = (R + p2) * Math.Tan(Math.Abs(ZhuanXianJiao / 2 * Math.PI / 180)) + (p1 - p2) / Math.Sin(Math.Abs(ZhuanXianJiao) / 180 * Math.PI)
            t2 = t2 + a2
            ' Worked case: each of ls1rad and ls2rad is 60/600 rad ≈ 5.7296 degrees, so ls = (30 -
            ' 11.4592)·π/180·300 ≈ 97.080 and the result is about 1046.571.
            ls = (Math.Abs(ZhuanXianJiao) - ls1rad - ls2rad) * Math.PI / 180 * R
            Return HYLiCheng + ls

        End Get
    End Property
    Public ReadOnly Property HZLiCheng() As Double
        Get
            ' Adds Ls2 to close the chain: about 1106.571 in the worked case, which is ZHLiCheng
            ' plus Ls1, ls and Ls2.
            Return YHLiCheng + Ls2
        End Get
    End Property
End Class
End Namespace
