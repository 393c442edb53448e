' Ties a highway's horizontal alignment, vertical profile, left and right superelevation tables,
' left and right side-slope tables and chain breaks into one object that converts between
' chainage/offset and coordinates. The horizontal alignment is held in two forms, intersection
' points (PingJiaoDian) or line elements (XianYuan). Most methods choose between them by the
' PinMianFangFa of MainProgram.CurrentWay rather than by this instance's own field. A coordinate
' query runs through the chosen alignment for plan position, then SuJiaoDian for centerline
' elevation, then the superelevation tables for an offset point's elevation. UpDate refreshes the
' child tables only when Search.CheckCon passes.
Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Namespace 公路计算程序
Public Class HighWay
    Inherits WayJiSuanZuHe
    ''' <summary>
    ''' Declared WithEvents so that EventProcess can attach to the NoJiaoDian and LichengOut events
    ''' of this object and its siblings.
    ''' </summary>
    Public WithEvents PingJiaoDian As New JiaoDianLineWay
    Public WithEvents XianYuan As New XianYuanLineWay
    Public WithEvents SuJiaoDian As New SuQuXianLineWay
    Public WithEvents ZuoChaoGao As New ChaoGaoLineWay
    Public WithEvents YouChaoGao As New ChaoGaoLineWay
    Public WithEvents ZuoBianPo As New BianPoLineWay
    Public WithEvents YouBianPo As New BianPoLineWay
    Public WithEvents DuanLian As New DuanLianWay
    Public Event cantuse()
    Dim mvfangfa As FangFa
    Dim mvQiZhuanHao As Double
    Dim mvZongzhuanghao As Double
    Dim mvarName As String
    ''' <summary>
    '''  清除所有线元数据
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Clear()
        ' Resets every child table and the name; the chosen plan method in mvfangfa is kept.
        PingJiaoDian.Clear()
        XianYuan.Clear()
        SuJiaoDian.Clear()
        ZuoChaoGao.Clear()
        YouChaoGao.Clear()
        ZuoBianPo.Clear()
        YouBianPo.Clear()
        DuanLian.Clear()
        Me.Name = ""
    End Sub
    Property Name() As String

        Get

            Name = mvarName

        End Get

        Set(ByVal Value As String)

            mvarName = Value

        End Set


    End Property


    ''' <summary>
    '''  起始桩号
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property QiZhuangHao() As Double
        Get
            Dim retunvalue As Double
            ' The branch is chosen from MainProgram.CurrentWay, not from this instance's mvfangfa,
            ' but the value is read from this instance's own PingJiaoDian or XianYuan. Any other
            ' method leaves the result at 0.
            If MainProgram.CurrentWay.PinMianFangFa = FangFa.JiaoDian Then
                retunvalue = PingJiaoDian.QiShiZhuangHao
            End If
            If MainProgram.CurrentWay.PinMianFangFa = FangFa.XianYuan Then
                retunvalue = XianYuan.QiShiZhuangHao
            End If
            Return retunvalue

        End Get
    End Property

    ''' <summary>
    '''  中间桩号
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ZhongZhuangHao() As Double
        Get
            Dim retunvalue As Double
            ' Unlike QiZhuangHao, both the method and the value come from MainProgram.CurrentWay.
            ' The result stays 0 for a method other than JiaoDian or XianYuan.
            If MainProgram.CurrentWay.PinMianFangFa = FangFa.JiaoDian Then
                retunvalue = MainProgram.CurrentWay.PingJiaoDian.ZhongDianZhuangHao
            End If
            If MainProgram.CurrentWay.PinMianFangFa = FangFa.XianYuan Then
                retunvalue = MainProgram.CurrentWay.XianYuan.ZhongDianZhuangHao
            End If
            Return retunvalue

        End Get
    End Property

    ''' <summary>
    '''  平面计算方法
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property PinMianFangFa() As FangFa
        Get
            PinMianFangFa = mvfangfa
        End Get
        Set(ByVal Value As FangFa)
            mvfangfa = Value
        End Set
    End Property
    ''' <summary>
    '''  更新数据
    ''' </summary>
    ''' <remarks></remarks>
    Function UpDate() As Boolean
        Dim q As New Search
        Dim result As Boolean
        ' Search.CheckCon reads and updates a registry use count. When it returns False, none of
        ' the tables below are refreshed and False is passed back to the caller.
        result = q.CheckCon()
        If result Then
            If PinMianFangFa = FangFa.JiaoDian Then
                PingJiaoDian.UpDate()
            Else
                XianYuan.Update()
                ' Chain breaks are copied from the line-element alignment only when it has some.
                ' If it has none, the existing DuanLian entries are left as they were rather than
                ' cleared.
                If XianYuan.DuanLian.Count <> 0 Then
                    DuanLian.Clear()
                    ' The source collection is read from index 1 to Count, so it is 1-based. Each
                    ' entry is copied field by field into a new DuanLian, so the two collections
                    ' hold separate objects.
                    For i As Integer = 1 To XianYuan.DuanLian.Count
                        Dim temp As New DuanLian
                        temp.ID = XianYuan.DuanLian.Item(i).ID
                        temp.LaiZhuangHao = XianYuan.DuanLian.Item(i).LaiZhuangHao
                        temp.QuZhuangHao = XianYuan.DuanLian.Item(i).QuZhuangHao
                        temp.LiCheng = XianYuan.DuanLian.Item(i).LiCheng
                        DuanLian.Add(temp)
                    Next
                End If
            End If
            ' The profile, superelevation and slope tables are refreshed under both plan methods,
            ' after the alignment they depend on.
            SuJiaoDian.UpDate()
            ZuoChaoGao.UpDate()
            YouChaoGao.UpDate()
            ZuoBianPo.UpDate()
            YouBianPo.UpDate()
        End If
        Return result
    End Function
    ''' <summary>
    '''  求某里程某偏距的坐标 公路
    ''' </summary>
    ''' <param name="LiChengDian">点里程数据,里程偏距标高值</param>
    ''' <param name="XieJiao">偏距与切线方向的夹角(度)：外偏为-90°  有缓和曲线的内偏为90°</param>
    ''' <returns>返回LiChengPoint</returns>
    ''' <remarks></remarks>
    Public Function GetWayCoordinates(ByVal LiChengDian As LiChengPoint, ByVal XieJiao As Double) _
    As LiChengPoint
        Select Case MainProgram.CurrentWay.PinMianFangFa
            Case FangFa.JiaoDian
                ' The alignment returns a new point for the given chainage and offset, which
                ' replaces the caller's argument. Fields set on the input, such as PianJuH, are
                ' therefore kept only if GetCoordinates carries them over.
                LiChengDian = PingJiaoDian.GetCoordinates(LiChengDian.Licheng, LiChengDian.PianJu, XieJiao)
            Case FangFa.XianYuan
                LiChengDian = XianYuan.GetCoordinates(LiChengDian.Licheng, LiChengDian.PianJu, XieJiao)
        End Select
        ' Elevation is taken from the vertical profile at the chainage of the returned point. It
        ' is still set when neither plan method matched and the input point passed through
        ' unchanged.
        LiChengDian.H = SuJiaoDian.GetGaoCheng(LiChengDian.Licheng)
        Return LiChengDian
    End Function
    ''' <summary>
    '''  求某里程某偏距的坐标 公路 增加偏距点的高程数据
    ''' </summary>
    ''' <param name="LiChengDian">点里程数据,里程偏距标高值</param>
    ''' <param name="XieJiao">偏距与切线方向的夹角(度)：外偏为-90°  有缓和曲线的内偏为90°</param>
    ''' <param name="PianJu">转向,标的偏距点的平面偏距值, 右偏为正值，左偏为负值，中线为0。</param>
    ''' <returns>返回LiChengPoint</returns>
    ''' <remarks></remarks>
    Public Function GetWayCoordinates(ByVal LiChengDian As LiChengPoint, ByVal XieJiao As Double, ByVal PianJu As Double) _
    As LiChengPoint
        LiChengDian.PianJu = PianJu
        ' The offset is stored first so that the call above computes the plan position at that
        ' offset, with H as the centerline elevation there.
        LiChengDian = GetWayCoordinates(LiChengDian, XieJiao)
        Select Case MainProgram.CurrentWay.PinMianFangFa
            Case FangFa.XianYuan
                ' Offset-point elevation is the centerline elevation plus the superelevation
                ' difference. For example, H = 100 and a difference of -0.07 at PianJu = 3.5 give
                ' PianJuH = 99.93.
                LiChengDian.PianJuH = SouDongChaoGao(LiChengDian.Licheng, PianJu) + LiChengDian.H
            Case FangFa.JiaoDian
                ' 判断是否设置动态超高计算全旋超高还是当单位。
                If MainProgram.CurrentWay.PingJiaoDian.CaoGaoJiSuanFangSi = JiSuanFangSi.SouDong Then
                    LiChengDian.PianJuH = SouDongChaoGao(LiChengDian.Licheng, PianJu) + LiChengDian.H
                Else
                    ' When the intersection-point alignment is not set to SouDong, it computes the
                    ' offset elevation itself and returns a whole point, which replaces the one
                    ' built above.
                    LiChengDian = MainProgram.CurrentWay.PingJiaoDian.GetGaoCaFromZhongXian(LiChengDian)
                End If

        End Select
        Return LiChengDian
    End Function

    ''' <summary>
    '''  求平面坐标点对应的线路里程 公路
    ''' </summary>
    ''' <param name="JiShuanDianX">计算点的x坐标</param>
    ''' <param name="JiShuanDianY">计算点的Y坐标</param>
    ''' <param name="JinShiLiCheng">计算点的近似里程坐标</param>
    ''' <returns>返回LiChengPoint</returns>
    Public Function GetWayLiCheng(ByVal JiShuanDianX As Double, ByVal JiShuanDianY As Double, Optional ByVal JinShiLiCheng As Double = 0) As LiChengPoint
        Dim tmpLiChengDian As New LiChengPoint
        If MainProgram.CurrentWay.PinMianFangFa = FangFa.JiaoDian Then
            ' Returns a fresh, empty LiChengPoint when the current method is neither JiaoDian nor
            ' XianYuan.
            tmpLiChengDian = MainProgram.CurrentWay.PingJiaoDian.GetLiCheng(JiShuanDianX, JiShuanDianY, JinShiLiCheng)
        End If
        If MainProgram.CurrentWay.PinMianFangFa = FangFa.XianYuan Then
            tmpLiChengDian = MainProgram.CurrentWay.XianYuan.GetLiCheng(JiShuanDianX, JiShuanDianY, JinShiLiCheng)
        End If
        Return tmpLiChengDian
    End Function
    ''' <summary>
    '''  根据左右支距,在指定页面范围内,求反坡度值
    ''' </summary>
    ''' <param name="SiceX">测点x坐标</param>
    ''' <param name="SiCeY">测点y坐标</param>
    ''' <param name="SiCeH">测点H高程值</param>
    ''' <param name="MoveDist">返回值偏移后该点处动的理论距离</param>
    ''' <param name="BianPoNum">返回值偏坡值</param>
    ''' <returns>返回真值表示计算成功，否则失败</returns>
    ''' <remarks></remarks>
    Public Function MoveToSlope(ByVal SiceX As Double, ByVal SiCeY As Double, ByVal SiCeH As Double, _
    ByRef MoveDist As ToDistance, ByRef BianPoNum As BianPoError) As Boolean
        Dim tmpLiChengDian As New LiChengPoint
        Dim result As Boolean
        ' The approximate chainage is left at its default of 0, so the alignment searches from its
        ' own starting guess.
        tmpLiChengDian = GetWayLiCheng(SiceX, SiCeY)
        ' A point exactly on the centerline (PianJu = 0) is treated as the right side. MoveDist
        ' and BianPoNum are filled in by the chosen slope table's GetMoveDist.
        If tmpLiChengDian.PianJu >= 0 Then
            result = YouBianPo.GetMoveDist(tmpLiChengDian.Licheng, tmpLiChengDian.PianJu, SiCeH, MoveDist, BianPoNum)
        Else
            result = ZuoBianPo.GetMoveDist(tmpLiChengDian.Licheng, tmpLiChengDian.PianJu, SiCeH, MoveDist, BianPoNum)
        End If
        Return result

    End Function

    ''' <summary>
    '''  根据左右纸距,在指定页面范围内,求反坡度值
    ''' </summary>
    ''' <param name="JiSuanLiChengDian">计算点的坐标及里程和偏距</param>
    ''' <param name="SiCeH">高程值</param>
    ''' <param name="MoveDist">返回值偏移后该点处动的理论距离</param>
    ''' <param name="BianPoNum">返回值偏坡值</param>
    ''' <returns>返回True表示找到 返回FALSE 没找到</returns>
    ''' <remarks></remarks>
    Public Function MoveToSlope(ByRef JiSuanLiChengDian As LiChengPoint, ByVal SiCeH As Double, ByRef MoveDist As ToDistance, ByRef BianPoNum As BianPoError) As Boolean
        Dim tmpLiChengDian As New LiChengPoint
        Dim result As Boolean
        ' Uses the caller's chainage and offset directly, skipping the coordinate-to-chainage
        ' search done by the other overload.
        tmpLiChengDian = JiSuanLiChengDian
        If tmpLiChengDian.PianJu >= 0 Then
            result = YouBianPo.GetMoveDist(tmpLiChengDian.Licheng, tmpLiChengDian.PianJu, SiCeH, MoveDist, BianPoNum)
        Else
            result = ZuoBianPo.GetMoveDist(tmpLiChengDian.Licheng, tmpLiChengDian.PianJu, SiCeH, MoveDist, BianPoNum)
        End If
        Return result
    End Function
    ''' <summary>
    '''  根据里程偏距求出该点处外超高
    ''' </summary>
    ''' <param name="Licheng"></param>
    ''' <param name="PianJu"></param>
    ''' <returns>返回值为该点处的动态超高值，单位米</returns>
    ''' <remarks></remarks>
    Public Function SouDongChaoGao(ByVal Licheng As Double, ByVal PianJu As Double) As Double
        Dim q As Double
        ' Positive offsets use the right table and negative ones the left. An offset of 0, or a
        ' table with two or fewer entries in MainProgram.CurrentWay, leaves the difference at 0.
        If PianJu > 0 Then
            If MainProgram.CurrentWay.YouChaoGao.Count > 2 Then
                q = YouChaoGao.GetGaoCha(Licheng, PianJu)
            End If
        End If
        If PianJu < 0 Then
            If MainProgram.CurrentWay.ZuoChaoGao.Count > 2 Then
                q = ZuoChaoGao.GetGaoCha(Licheng, PianJu)
            End If
        End If
        Return q
    End Function
    ''' <summary>
    ''' Each event listed in the Handles clause shows its text in a message box. The superelevation
    ''' tables, the slope LichengOut events and DuanLian are not in the list.
    ''' </summary>
    Public Sub EventProcess(ByVal EventDescription As String) Handles PingJiaoDian.NoJiaoDian, PingJiaoDian.LichengOut, XianYuan.NoJiaoDian, XianYuan.LichengOut, SuJiaoDian.NoJiaoDian, SuJiaoDian.LichengOut, ZuoBianPo.NoJiaoDian, YouBianPo.NoJiaoDian
        MsgBox(EventDescription)
    End Sub
    Public Function EventReturn(ByVal EventDescription As String) As Integer

        Dim Temp As Integer
        ' With OkOnly the only button is OK, so the value returned is the OK result code.
        Temp = MsgBox(EventDescription, MsgBoxStyle.OkOnly)
        Return Temp
    End Function
End Class
End Namespace
