' Holds one record pairing a LaiZhuangHao and a QuZhuangHao with an ID and a LiCheng. DuanLianWay
' keeps these records in order, sums their DuanLianZhi differences, and writes LiCheng back while
' converting values.
Namespace 公路计算程序
Public Class DuanLian
    Private mvID As Long
    Private mvLaiZhongHao As Object
    Private mvLicheng, mvQuZhongHao As Double
    Public Property ID() As Integer
        Get
            Return mvID
        End Get
        Set(ByVal Value As Integer)
            mvID = Value
        End Set
    End Property
    Public Property LiCheng() As Double
        Get
            Return mvLicheng
        End Get
        Set(ByVal Value As Double)
            mvLicheng = Value
        End Set
    End Property
    Public Property LaiZhuangHao() As Double
        Get
            ' The backing field is declared Object, so this converts the stored value back to
            ' Double; a field that was never set is Nothing and reads as 0.
            Return mvLaiZhongHao
        End Get
        Set(ByVal Value As Double)
            mvLaiZhongHao = Value
        End Set
    End Property
    Public Property QuZhuangHao() As Double
        Get
            Return mvQuZhongHao
        End Get
        Set(ByVal Value As Double)
            mvQuZhongHao = Value
        End Set
    End Property
    Public ReadOnly Property DuanLianZhi() As Double
        Get
            ' Lai minus Qu: for example, 1200 and 1150 give 50. DuanLianWay handles results that
            ' are >= 0 differently from results that are < 0.
            Return LaiZhuangHao - QuZhuangHao
        End Get
    End Property
End Class
End Namespace
