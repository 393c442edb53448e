' Extends GongLuCanSu with three Boolean switches that callers read to choose which horizontal
' calculations to run; this class only stores them. The switches are independent, and nothing here
' keeps them consistent: PinMian3D can be True while PinMianJiSuan is False.
Namespace garmeria
Public Class WayJiSuanZuHe
    Inherits garmeria.GongLuCanSu

    Dim Mvpinmian As Boolean
    Dim Mvpinmianand As Boolean
    Dim Mvpinmianand3d As Boolean
    ''' <summary>
    ''' 是否进行平面相关计算
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PinMianJiSuan() As Boolean
        Get
            Return Mvpinmian
        End Get
        Set(ByVal value As Boolean)
            Mvpinmian = value
        End Set
    End Property
    ''' <summary>
    ''' 是否计算平曲线中心线中线上的坐标等
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PinMianAndCenter() As Boolean
        Get
            Return Mvpinmianand
        End Get
        Set(ByVal value As Boolean)
            Mvpinmianand = value
        End Set
    End Property
    ''' <summary>
    ''' 是否计算平曲线侧边线与中线的坐标等
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PinMian3D() As Boolean
        Get
            Return Mvpinmianand3d
        End Get
        Set(ByVal value As Boolean)
            Mvpinmianand3d = value
        End Set
    End Property
    
    Dim mvJisuanfangfa As FangFa
    
End Class
End Namespace
