Namespace garmeria
''' <summary>
''' Holds one vertical curve as plain values. No field is derived from another, and ZhuangHao is
''' stored separately from SuJiaoDianLiCheng.
''' </summary>
Public Class SuQuXian
    ''' <summary>
    ''' Each field backs one property and starts at zero, so a new instance reads 0 for every value
    ''' until that property is set.
    ''' </summary>
    Private mvarID As Integer
    Private mvarLicheng As Double
    Private mvarGaoCheng As Double
    Private mvarR As Double
    Private mvarZuanghao As Double

    Public Property ZhuangHao() As Double
        Get
            ' Assigning to the property name inside Get sets its return value, so this acts like
            ' Return mvarZuanghao.
            ZhuangHao = mvarZuanghao
        End Get
        Set(ByVal Value As Double)
            mvarZuanghao = Value
        End Set
    End Property
    '链接ID号
    Public Property ID() As Integer
        Get
            ID = mvarID
        End Get
        Set(ByVal Value As Integer)
            ' The ID setter accepts any Integer without a check, so zero, negative or repeated IDs
            ' pass through unchanged.
            mvarID = Value
        End Set
    End Property
    Public Property SuJiaoDianLiCheng() As Double
        Get
            SuJiaoDianLiCheng = mvarLicheng
        End Get
        Set(ByVal Value As Double)
            mvarLicheng = Value
        End Set
    End Property
    Public Property SuJiaoDianGaoCheng() As Double
        Get
            SuJiaoDianGaoCheng = mvarGaoCheng
        End Get
        Set(ByVal Value As Double)
            mvarGaoCheng = Value
        End Set
    End Property
    ''' <summary>
    ''' SuQuXianR stores any Double as given, including zero or negative values.
    ''' </summary>
    Public Property SuQuXianR() As Double
        Get
            SuQuXianR = mvarR
        End Get
        Set(ByVal Value As Double)
            mvarR = Value
        End Set
    End Property
End Class
End Namespace
