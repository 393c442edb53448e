Namespace garmeria
''' <summary>
''' Holds the road cross-section settings as plain fields. Setters store any value unchecked, so
''' widths, slopes and their signs must be validated by callers.
''' </summary>
Public Class GongLuCanSu
    ''' <summary>
    ''' Until a setter runs, each Double field holds 0, so a fresh instance reports zero widths and
    ''' slopes rather than raising an error.
    ''' </summary>
    Private mvarZhongJianKuan As Double
    Private mvarLuMianKuan As Double
    Private mvarLuJianKuanDu As Double
    Private mvarLuMianHenPo As Double
    Private mvarLuJianHenPo As Double
    ''' <summary>
    ''' These four fields keep the default value of their declared types until their properties are
    ''' assigned.
    ''' </summary>
    Private mvarXuanZhuan As XuanZhuanFangSi
    Private mvarChaoGaoFa As ChaoGaoFangSi
    Private mvarJiakuan As JiaKuanFangsi
    Private mvJisuanfangSi As JiSuanFangSi
    ''' <summary>
    ''' This property stores into mvJisuanfangSi. Its name differs from the field name, so search
    ''' for both when renaming.
    ''' </summary>
    Public Property CaoGaoJiSuanFangSi() As JiSuanFangSi
        Get
            Return mvJisuanfangSi
        End Get
        Set(ByVal value As JiSuanFangSi)
            mvJisuanfangSi = value
        End Set
    End Property
    ''' <summary>
    ''' Backed by mvarChaoGaoFa; the property and field names differ, so search for both when
    ''' renaming.
    ''' </summary>
    Public Property ChaoGaoGuoDu() As ChaoGaoFangSi
        Get
            Return mvarChaoGaoFa
        End Get
        Set(ByVal value As ChaoGaoFangSi)
            mvarChaoGaoFa = value
        End Set
    End Property
    ''' <summary>
    ''' Backed by mvarZhongJianKuan, not a field with a matching name. The getter returns exactly
    ''' what was last stored, so a negative or NaN value comes back unchanged.
    ''' </summary>
    Public Property ZhonYangKuanDu() As Double
        Get
            Return mvarZhongJianKuan
        End Get
        Set(ByVal Value As Double)
            mvarZhongJianKuan = Value
        End Set
    End Property
    ''' <summary>
    ''' Backed by mvarLuMianKuan; the property name is spelled differently from the field.
    ''' </summary>
    Public Property LuMiangKuanDu() As Double
        Get
            Return mvarLuMianKuan
        End Get
        Set(ByVal Value As Double)
            mvarLuMianKuan = Value
        End Set
    End Property
    ''' <summary>
    ''' The sign is stored as given and never normalised, so setters and readers must agree on one
    ''' sign convention.
    ''' </summary>
    Public Property LuMianHenPo() As Double
        Get
            Return mvarLuMianHenPo
        End Get
        Set(ByVal Value As Double)
            mvarLuMianHenPo = Value
        End Set
    End Property
    ''' <summary>
    ''' Backed by mvarLuJianKuanDu, whose name is longer than the property's.
    ''' </summary>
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
    ''' Backed by mvarXuanZhuan.
    ''' </summary>
    Public Property XuanZhuanZhou() As XuanZhuanFangSi
        Get
            Return mvarXuanZhuan
        End Get
        Set(ByVal value As XuanZhuanFangSi)
            mvarXuanZhuan = value
        End Set
    End Property
    ''' <summary>
    ''' Backed by mvarJiakuan; note the lowercase k in the field name.
    ''' </summary>
    Public Property JiaKuanGuoDu() As JiaKuanFangsi
        Get
            Return mvarJiakuan
        End Get
        Set(ByVal value As JiaKuanFangsi)
            mvarJiakuan = value
        End Set
    End Property
End Class
End Namespace
