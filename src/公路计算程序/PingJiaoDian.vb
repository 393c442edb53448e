' Describes one horizontal intersection point with transition lengths Ls1 and Ls2, a radius R and
' a ZhuanXianJiao in degrees, and derives four LiCheng values from them on every read. ZHLiCheng
' subtracts the tangent length T1 from Licheng. HYLiCheng, YHLiCheng and HZLiCheng then chain
' forward by Ls1, the remaining arc length and Ls2. Nothing is cached, so changing Licheng, Ls1,
' Ls2, R or ZhuanXianJiao changes all four at once.
Namespace 公路计算程序
Public Class PingJiaoDian
    Private mvarH As Double
    Private mvarZuanghao As Double
    Public Property ZhuangHao() As Double
        Get
            ZhuangHao = mvarZuanghao
        End Get
        Set(ByVal Value As Double)
            mvarZuanghao = Value
        End Set
    End Property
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
    Private mvZHLiCheng, mvHYLiCheng, mvYHLiCheng, mvHZLiCheng As Double

    Public Property ChaoGaoHenPo() As Double
        Get
            ChaoGaoHenPo = mvChaoGaoHenPo
        End Get
        Set(ByVal Value As Double)
            mvChaoGaoHenPo = Value
        End Set
    End Property
    Public Property QuanJiaKuan() As Double
        Get
            QuanJiaKuan = mvQuanJiaKuan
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

    Public Property Licheng() As Double
        Get
            Licheng = mvlicheng
        End Get
        Set(ByVal Value As Double)
            mvlicheng = Value
        End Set
    End Property
    Public Property Ls1() As Double
        Get
            Ls1 = mvLs1
        End Get
        Set(ByVal Value As Double)
            ' A zero length is stored as 1e-8, so this property never reads back exactly 0.
            If Value = 0 Then
                mvLs1 = 0.00000001
            Else
                mvLs1 = Value
            End If
        End Set
    End Property
    Public Property Ls2() As Double
        Get
            Ls2 = mvLs2
        End Get
        Set(ByVal Value As Double)
            If Value = 0 Then
                mvLs2 = 0.00000001
            Else
                mvLs2 = Value
            End If
        End Set
    End Property
    Public Property R() As Double
        Get
            R = mvR
        End Get
        Set(ByVal Value As Double)
            ' R divides q, m and Beita in the derived properties, so a zero radius is kept at 1e-8
            ' instead.
            If Value = 0 Then
                mvR = 0.00000001
            Else
                mvR = Value
            End If
        End Set
    End Property
    Public Property ZhuanXianJiao() As Double
        Get
            ZhuanXianJiao = mvZuanXianJiao
        End Get
        Set(ByVal Value As Double)
            mvZuanXianJiao = Value
        End Set
    End Property
    Public ReadOnly Property ZHLiCheng() As Double
        Get


            Dim q1, q2, Beita1, Beita2, m1, m2, T1, T2, Ltj2, TJLicheng1 As Double

            ' q and m are truncated series in Ls and R. Beita is each transition's angle Ls/(2R),
            ' converted to degrees.
            q1 = Math.Pow(Ls1, 2) / 24 / R - Math.Pow(Ls1, 4) / 2688 / Math.Pow(R, 3)
            q2 = Math.Pow(Ls2, 2) / 24 / R - Math.Pow(Ls2, 4) / 2688 / Math.Pow(R, 3)
            m1 = Ls1 / 2 - Math.Pow(Ls1, 3) / (240 * Math.Pow(R, 2))
            m2 = Ls2 / 2 - Math.Pow(Ls2, 3) / (240 * Math.Pow(R, 2))
            Beita1 = Ls1 / 2 / R * 180 / Math.PI
            Beita2 = Ls2 / 2 / R * 180 / Math.PI
            ' The sign of ZhuanXianJiao is dropped, so left and right turns give the same lengths.
            ' The sine term adjusts T1 when the transitions differ and is 0 when Ls1 equals Ls2.
            ' With ZhuanXianJiao 0 the sine is 0, and Double division yields NaN or Infinity
            ' rather than throwing.
            T1 = (R + q1) * Math.Tan(Math.Abs(ZhuanXianJiao / 2 * Math.PI / 180)) + (q2 - q1) / Math.Sin(Math.Abs(ZhuanXianJiao) / 180 * Math.PI)
            T1 = T1 + m1
            T2 = (R + q2) * Math.Tan(Math.Abs(ZhuanXianJiao / 2 * Math.PI / 180)) + (q1 - q2) / Math.Sin(Math.Abs(ZhuanXianJiao) / 180 * Math.PI)
            T2 = T2 + m2
            Ltj2 = (Math.Abs(ZhuanXianJiao) - Beita1 - Beita2) * Math.PI / 180 * R
            ' Example: Ls1 = Ls2 = 0 (stored as 1e-8), R 100, ZhuanXianJiao 90 and Licheng 1000
            ' give T1 = 100 × tan 45° = 100, so ZHLiCheng is 900.
            TJLicheng1 = Licheng - T1


            ZHLiCheng = TJLicheng1
        End Get
    End Property
    Public ReadOnly Property HYLiCheng() As Double
        Get
            HYLiCheng = ZHLiCheng + Ls1
        End Get
    End Property
    Public ReadOnly Property YHLiCheng() As Double
        Get
            ' Repeats the tangent calculations of ZHLiCheng, so a formula change must be made in
            ' both places.
            Dim q1, q2, Beita1, Beita2, m1, m2, T1, T2, Ltj2, TJLicheng2 As Double

            q1 = Math.Pow(Ls1, 2) / 24 / R - Math.Pow(Ls1, 4) / 2688 / Math.Pow(R, 3)
            q2 = Math.Pow(Ls2, 2) / 24 / R - Math.Pow(Ls2, 4) / 2688 / Math.Pow(R, 3)
            m1 = Ls1 / 2 - Math.Pow(Ls1, 3) / (240 * Math.Pow(R, 2))
            m2 = Ls2 / 2 - Math.Pow(Ls2, 3) / (240 * Math.Pow(R, 2))
            Beita1 = Ls1 / 2 / R * 180 / Math.PI
            Beita2 = Ls2 / 2 / R * 180 / Math.PI
            T1 = (R + q1) * Math.Tan(Math.Abs(ZhuanXianJiao / 2 * Math.PI / 180)) + (q2 - q1) / Math.Sin(Math.Abs(ZhuanXianJiao) / 180 * Math.PI)
            T1 = T1 + m1
            T2 = (R + q2) * Math.Tan(Math.Abs(ZhuanXianJiao / 2 * Math.PI / 180)) + (q1 - q2) / Math.Sin(Math.Abs(ZhuanXianJiao) / 180 * Math.PI)
            T2 = T2 + m2
            ' Arc length left after both transitions take their Beita angles. Continuing the
            ' example, 90° × π/180 × 100 ≈ 157.08, so YHLiCheng ≈ 1057.08.
            Ltj2 = (Math.Abs(ZhuanXianJiao) - Beita1 - Beita2) * Math.PI / 180 * R
            TJLicheng2 = HYLiCheng + Ltj2
            YHLiCheng = TJLicheng2
        End Get
    End Property
    Public ReadOnly Property HZLiCheng() As Double
        Get
            ' Each read recomputes ZHLiCheng through YHLiCheng and HYLiCheng.
            HZLiCheng = YHLiCheng + Ls2
        End Get
    End Property
End Class
End Namespace
