' Holds the cross-section settings of a road as plain properties: widths, cross slopes and four
' enumerated method choices, with no calculation or validation. Values are stored exactly as set,
' so negative widths or slopes pass through unchanged. An enum property that is never set reads as
' its zero value.
Namespace 公路计算程序
Public Class GongLuCanSu
    Private mvarZhongJianKuan As Double  '相对于道路线的中间宽度,线路前进，中间在前进方向的左边,是正的反之为负的
    Private mvarLuMianKuan As Double 'm
    Private mvarLuJianKuanDu As Double
    Private mvarLuMianHenPo As Double   '以百分数表示坡度，例如2%
    Private mvarLuJianHenPo As Double
    Private mvarXuanZhuan As XuanZhuanFangSi
    Private mvarChaoGaoFa As ChaoGaoFangSi
    Private mvarJiakuan As JiaKuanFangsi
    Private mvJisuanfangSi As JiSuanFangSi

    ''' <summary>
    ''' Property names differ from their fields here: CaoGaoJiSuanFangSi stores mvJisuanfangSi and
    ''' ChaoGaoGuoDu stores mvarChaoGaoFa. Trace uses by the property name.
    ''' </summary>
    Public Property CaoGaoJiSuanFangSi() As JiSuanFangSi
        Get
            Return mvJisuanfangSi
        End Get
        Set(ByVal Value As JiSuanFangSi)
            mvJisuanfangSi = Value
        End Set
    End Property

    Public Property ChaoGaoGuoDu() As ChaoGaoFangSi
        Get
            Return mvarChaoGaoFa
        End Get
        Set(ByVal Value As ChaoGaoFangSi)
            mvarChaoGaoFa = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes mvarZhongJianKuan, so the signed left/right rule on that field applies to this
    ''' value.
    ''' </summary>
    Public Property ZhonYangKuanDu() As Double
        Get
            Return mvarZhongJianKuan
        End Get
        Set(ByVal Value As Double)
            mvarZhongJianKuan = Value
        End Set
    End Property


    Public Property LuMiangKuanDu() As Double
        Get
            Return mvarLuMianKuan
        End Get
        Set(ByVal Value As Double)
            mvarLuMianKuan = Value
        End Set
    End Property

    Public Property LuMianHenPo() As Double
        Get
            Return mvarLuMianHenPo
        End Get
        Set(ByVal Value As Double)
            mvarLuMianHenPo = Value
        End Set
    End Property

    Public Property LuJianKuan() As Double
        Get
            Return mvarLuJianKuanDu
        End Get
        Set(ByVal Value As Double)
            mvarLuJianKuanDu = Value
        End Set
    End Property

    Public Property LuJianHenPo() As Double
        Get
            Return mvarLuJianHenPo
        End Get
        Set(ByVal Value As Double)
            mvarLuJianHenPo = Value
        End Set
    End Property

    ''' <summary>
    ''' XuanZhuanZhou and JiaKuanGuoDu only store the chosen enum value; nothing in this class acts
    ''' on it.
    ''' </summary>
    Public Property XuanZhuanZhou() As XuanZhuanFangSi
        Get
            Return mvarXuanZhuan
        End Get
        Set(ByVal Value As XuanZhuanFangSi)
            mvarXuanZhuan = Value
        End Set
    End Property

    Public Property JiaKuanGuoDu() As JiaKuanFangsi
        Get
            Return mvarJiakuan
        End Get
        Set(ByVal Value As JiaKuanFangsi)
            mvarJiakuan = Value
        End Set
    End Property
End Class
End Namespace
