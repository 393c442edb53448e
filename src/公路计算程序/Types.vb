' Declares the shared value types and enumerations of the road calculation program: serial port
' settings for an instrument link, point and control-point records, and named codes for curve
' position, rotation mode, slope errors, slope kind, cross-section format, and the setting-out,
' calculation, widening and superelevation methods. The Imports supplies StopBits, Parity and
' Handshake so PortAtt can hold them directly.
Imports System.IO.Ports

Namespace 公路计算程序

    ''' <summary>
    ''' One value carrying the instrument make and its serial settings; the measurement form
    ''' receives it through the PortOK event and hands it to the station object's RecivePoint.
    ''' </summary>
    Public Structure PortAtt
        Dim TotalName As TotalStation
        Dim PortName As String
        '定义波特率
        Dim BaudRate As Integer
        '定义数据位
        Dim DataBits As Integer
        '定义停止位
        Dim StopBits As StopBits
        '定义验证
        Dim Parity As Parity
        '流控制
        Dim Handshake As Handshake


    End Structure
    ''' <summary>
    ''' Values run 0 to 5, so a field of this type left at its default selects the first make.
    ''' </summary>
    Public Enum TotalStation
        TOTALSTATION_Leica = 0
        TOTALSTATION_SuiJia = 1
        TOTALSTATION_Topcon = 2
        TOTALSTATION_Nikon = 3
        TOTALSTATION_South = 4
        TOTALSTATION_BinDe = 5
    End Enum


    '距离类型
    Public Structure ToDistance
        '到锥坡边坡
        Dim DaoBianPo As Double
        '到中心线高
        Dim DaoZhongXingGao As Double
        '到路肩护坡道高
        Dim GaoXianJiGao As Double

    End Structure

    Public Enum LocationOfWay
        '曲线外
        QuXianWai = 0
        '第一缓和曲线
        DiYiHuanQu = 1
        '圆曲线
        YuanQuXian = 2
        '第二缓和曲线
        DiErHuanQu = 3
    End Enum

    '旋转方式
    Public Enum XuanZhuanFangSi
        ZhongXing = 0
        NenBian = 1
        WaiBian = 2

    End Enum
    '错误
    Public Enum BianPoError
        BIANPONOTDUANMIAN = 0
        BIAMPONOTWA = 1
        BIANPONOTTIAN = 2
    End Enum

    ''' <summary>
    ''' Also the return type of Calculate.DaDiToSiGong, whose X and Y the cone slope check uses as
    ''' offsets along the two slope axes.
    ''' </summary>
    Public Structure Dian
        Dim X As Double
        Dim Y As Double
        Dim H As Double
        Dim D As Double
    End Structure


    '控制点坐标数据结构
    Public Structure CoordinatePoint
        Dim ID As String
        Dim X As Double
        Dim Y As Double
        Dim H As Double

    End Structure
    Public Enum BianPoWaTian
        WaFangBianPo = 0
        TianFangBianPo = 1
        FengJieBianPo = 2

    End Enum

    '断面格式
    '绝对里程刚性高程   0.22        22     后视值
    '绝对里程相对高程   +022.111  +123.16+后视值
    '相对里程刚性高程   0.22        22
    '相对里程相对高程   -144.11   +144.21+后视值
    Public Enum DuanMianGeShi
        '绝对里程刚性高程   0.22        22
        PJueDuiGJueDui = 1
        '绝对里程相对高程   +022.111  +123.16+后视值(合并)
        PJueDuiGXiangDui = 2
        '相对里程刚性高程   0.22        22(一行)
        PXiangDuiGJueDui = 3
        '相对里程相对高程   -144.11   +144.21+后视值(一行)
        PXiangDuiGXiangDui = 4
    End Enum


    '放样方式
    Public Enum FangFa
        ''' <summary>
        ''' This and the three enums below start at 1, so a field of any of them left at its default
        ''' of 0 matches no named member.
        ''' </summary>
        XianYuan = 1
        JiaoDian = 2
    End Enum

    '计算方式
    Public Enum JiSuanFangSi
        SouDong = 1
        ZhiDong = 2
    End Enum

    '加宽方式
    Public Enum JiaKuanFangsi
        XianXIng = 1
        PaoWuXian = 2
    End Enum

    Public Enum ChaoGaoFangSi
        XianXingChaoGao = 1
        PaoWuXianChaoGao = 2
    End Enum

End Namespace
