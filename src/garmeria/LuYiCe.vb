' Enumerations and one structure that give named numeric codes for curve position, rotation axis,
' method, calculation mode, widening shape and cross-section format.
Namespace garmeria
Public Enum LocationOfWay
    ''' <summary>
    ''' 曲线外
    ''' </summary>
    QuXianWai = 0
    ''' <summary>
    ''' 第一缓和曲线
    ''' </summary>
    DiYiHuanQu = 1
    ''' <summary>
    ''' 圆曲线
    ''' </summary>
    YuanQuXian = 2
    ''' <summary>
    ''' 第二缓和曲线
    ''' </summary>
    DiErHuanQu = 3
    ''' <summary>
    ''' These equal DiYiHuanQu (1) and DiErHuanQu (3), so a stored value cannot tell the paired
    ''' names apart.
    ''' </summary>
    JieTiQuXian = 1
    FanJieTiQuXian = 3
End Enum

Public Enum XuanZhuanFangSi
    ''' <summary>
    ''' 绕中心线旋转
    ''' </summary>
    ZhongXing = 0
    ''' <summary>
    ''' 绕内边缘旋转
    ''' </summary>
    NenBian = 1
    ''' <summary>
    ''' 绕外边缘旋转
    ''' </summary>
    WaiBian = 2
End Enum
Public Enum FangFa
    XianYuan = 1
    JiaoDian = 2
End Enum
''' <summary>
''' A new instance starts with all three fields at zero.
''' </summary>
Public Structure ToDistance
    Public DaoBianPo As Double
    Public DaoZhongXingGao As Double
    Public GaoXianJiGao As Double
End Structure
Public Enum JiSuanFangSi
    ZhiDong = 2
    SouDong = 1
End Enum
Public Enum JiaKuanFangsi
    XianXIng = 1
    PaoWuXian = 2
End Enum
Public Enum DuanMianGeShi
    ''' <summary>
    ''' Each code 1 to 4 shares its value with a Chinese-named member below.
    ''' </summary>
    PJueDuiGJueDui = 1
    PJueDuiGXiangDui = 2
    PXiangDuiGJueDui = 3
    PXiangDuiGXiangDui = 4
    高程有距离 = 1
    相对高差相对距离 = 2
    相对高差总距离 = 3
    相对高差相对中点 = 4
End Enum
End Namespace
