' Extends GongLuCanSu with three Boolean switches, each a plain property over its own private
' field, with no checks or side effects when read or set.
Namespace 公路计算程序
Public Class WayJiSuanZuHe
    Inherits GongLuCanSu

    '判断边坡是否进行计算
    Private Mvpinmian As Boolean '该值对面的可给边坡面元赋予一个标志，真表示面元对应的边坡经过平面转换
    Private Mvpinmianand As Boolean
    Private Mvpinmianand3d As Boolean

    ''' <summary>
    ''' No member of this class reads or sets this FangFa field.
    ''' </summary>
    Private mvJisuanfangfa As FangFa
    Property PinMianJiSuan() As Boolean
        Get
            Return Mvpinmian
        End Get
        Set(ByVal Value As Boolean)
            Mvpinmian = Value
        End Set
    End Property
    Property PinMianAndCenter() As Boolean
        Get
            Return Mvpinmianand
        End Get
        Set(ByVal Value As Boolean)
            Mvpinmianand = Value
        End Set
    End Property
    Property PinMian3D() As Boolean
        Get
            Return Mvpinmianand3d
        End Get
        Set(ByVal Value As Boolean)
            Mvpinmianand3d = Value
        End Set
    End Property

End Class
End Namespace
