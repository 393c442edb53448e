' Holds one superelevation section as read by ChaoGaoLineWay: its station, the chainage derived
' from it, pavement width, crossfall and the ID that fixes its place in the list.
Namespace 公路计算程序
Public Class ChaoGaoYuanSu
    Private mvarID As Integer
    Private mvarLicheng As Double
    Private mvarLuKuan As Double
    Private mvarPo As Double
    Private mvarZuanghao As Double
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
            ID = mvarID
        End Get
        Set(ByVal value As Integer)
            mvarID = value
        End Set
    End Property
    ''' <summary>
    ''' Filled by ChaoGaoLineWay.UpDate from ZhuangHao; GetGaoCha picks and interpolates sections by
    ''' this value.
    ''' </summary>
    Public Property Licheng() As Double
        Get
            Licheng = mvarLicheng
        End Get
        Set(ByVal value As Double)
            mvarLicheng = value
        End Set
    End Property
    Public Property LuMianKuan() As Double
        Get
            LuMianKuan = mvarLuKuan
        End Get
        Set(ByVal value As Double)
            mvarLuKuan = value
        End Set
    End Property
    ''' <summary>
    ''' Taken as a percentage, since GetGaoCha divides it by 100 before multiplying by the offset.
    ''' </summary>
    Public Property LumianPoDu() As Double
        Get
            LumianPoDu = mvarPo
        End Get
        Set(ByVal value As Double)
            mvarPo = value
        End Set
    End Property
End Class
End Namespace
