Namespace 公路计算程序
''' <summary>
''' Setters store values unchanged. ZhuangHao sits beside SuJiaoDianLiCheng, and nothing here keeps
''' the two in step.
''' </summary>
Public Class SuQuXian
    ''' <summary>
    ''' ID is stored as given. Nothing here rejects duplicates, and an unassigned ID reads as 0.
    ''' </summary>
    Private mvarID As Integer
    Private mvarLicheng As Double
    Private mvarGaoCheng As Double
    ''' <summary>
    ''' Backs SuQuXianR. Zero or negative values are accepted without a check, so any caller that
    ''' divides by the radius or compares it must handle them.
    ''' </summary>
    Private mvarR As Double
    Private mvarZuanghao As Double
    Public Property ZhuangHao() As Double
        Get
            Return mvarZuanghao
        End Get
        Set(ByVal Value As Double)
            mvarZuanghao = Value
        End Set
    End Property


    Public Property ID() As Integer
        Get
            Return mvarID
        End Get
        Set(ByVal Value As Integer)
            mvarID = Value
        End Set
    End Property


    Public Property SuJiaoDianLiCheng() As Double
        Get
            Return mvarLicheng
        End Get
        Set(ByVal Value As Double)
            mvarLicheng = Value
        End Set
    End Property

    ''' <summary>
    ''' Elevation is stored apart from both station values, so changing SuJiaoDianLiCheng or
    ''' ZhuangHao leaves it as it was.
    ''' </summary>
    Public Property SuJiaoDianGaoCheng() As Double
        Get
            Return mvarGaoCheng
        End Get
        Set(ByVal Value As Double)
            mvarGaoCheng = Value
        End Set
    End Property

    Public Property SuQuXianR() As Double
        Get
            Return mvarR
        End Get
        Set(ByVal Value As Double)
            mvarR = Value
        End Set
    End Property

End Class
End Namespace
