' Declares three numbered enumerations and the Dian record, whose X and Y fields the coordinate
' conversions fill.
Namespace garmeria
Public Enum ChaoGaoFangSi
    XianXingChaoGao = 1
    PaoWuXianChaoGao = 2
End Enum
Public Enum BianPoWaTian
    WaFangBianPo = 0
    TianFangBianPo = 1
    FengJieBianPo = 2
End Enum
Public Enum BianPoError
    BIANPONOTDUANMIAN = 0
    BIAMPONOTWA = 1
    BIANPONOTTIAN = 2
End Enum

Public Structure Dian
    Dim X, Y, H, D As Double
End Structure
End Namespace
