' Stores ChaoGaoYuanSu records, each with an ID, ZhuangHao, Licheng, LuMianKuan and LumianPoDu, in
' ChaoGaoLineWay, a 1-based collection. Elements are added with the same rule as the other line
' classes: append when the ID exceeds the count, otherwise replace the element at position ID. The
' start and end properties read the first and last stored element, not a minimum or maximum, so
' they are only meaningful if elements were added in chainage order. The two settings,
' JiaKuanGuoDu and GuoDuFangShi, are just stored and returned.
Namespace garmeria
''' <summary>
''' Plain value holder: each property maps to one private field with no validation.
''' </summary>
Public Class ChaoGaoYuanSu
    Dim mvarID As Integer
    Dim mvarLicheng As Double
    Dim mvarLuKuan As Double
    Dim mvarPo As Double
    Dim mvarZuanghao As Double
    Public Property ZhuangHao() As Double

        Get
            ZhuangHao = mvarZuanghao
        End Get
        Set(ByVal value As Double)
            mvarZuanghao = value
        End Set
    End Property
    ''' <summary>
    ''' 编号
    ''' </summary>
    Public Property ID() As Integer

        Get
            ID = mvarID
        End Get
        Set(ByVal value As Integer)
            mvarID = value
        End Set
    End Property
    Public Property Licheng() As Double

        Get
            Licheng = mvarLicheng
        End Get
        Set(ByVal value As Double)
            mvarLicheng = value
        End Set
    End Property
    Public Property LuMianKuan() As Double

        Get
            LuMianKuan = mvarLuKuan
        End Get
        Set(ByVal value As Double)
            mvarLuKuan = value
        End Set
    End Property
    Public Property LumianPoDu() As Double

        Get
            LumianPoDu = mvarPo
        End Get
        Set(ByVal value As Double)
            mvarPo = value
        End Set
    End Property
End Class
Public Class ChaoGaoLineWay
    Private Mcol As Collection
    Sub New()
        Mcol = New Collection
    End Sub

    Public Event NoJiaoDian(ByVal EventDescription As String)
    Public Event LichengOut(ByVal EventDescription As String)
    Public Sub Clear()
        Mcol.Clear()
    End Sub
    ''' <summary>
    ''' These settings have no effect on anything else in this class; they are read back only
    ''' through their properties.
    ''' </summary>
    Dim MvarFangSi As ChaoGaoFangSi
    Dim mvarJiakuan As JiaKuanFangsi
    Public Property JiaKuanGuoDu() As JiaKuanFangsi
        Get
            Return mvarJiakuan
        End Get
        Set(ByVal value As JiaKuanFangsi)
            mvarJiakuan = value
        End Set
    End Property
    Public Property GuoDuFangShi() As ChaoGaoFangSi
        Get
            Return MvarFangSi
        End Get
        Set(ByVal value As ChaoGaoFangSi)
            MvarFangSi = value
        End Set
    End Property
    ''' <summary>
    ''' 起始线元里程
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property QiShiLiCheng() As Double
        Get
            ' There is no empty check here, so with no elements Mcol.Item(1) throws instead of
            ' returning a value.
            Dim mvarsurfacepart As ChaoGaoYuanSu

            mvarsurfacepart = Mcol.Item(1)
            QiShiLiCheng = mvarsurfacepart.Licheng

        End Get
    End Property
    ''' <summary>
    ''' 起始线元里程
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property QiShiZhuangHao() As Double
        Get
            Dim mvarsurfacepart As ChaoGaoYuanSu

            ' Same first-element read as QiShiLiCheng, returning ZhuangHao instead of Licheng, and
            ' it also needs at least one element.
            mvarsurfacepart = Mcol.Item(1)
            QiShiZhuangHao = mvarsurfacepart.ZhuangHao

        End Get
    End Property
    ''' <summary>
    '''终点线元里程 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ZhongDianLiCheng() As Double
        Get
            Dim mvarsurfacepart As ChaoGaoYuanSu
            ' Reads the element at position Count, so an empty collection throws here too. The
            ' result is the last stored element's Licheng, whatever its size relative to the
            ' others.
            mvarsurfacepart = Mcol.Item(Mcol.Count)
            ZhongDianLiCheng = mvarsurfacepart.Licheng
        End Get
    End Property
    ''' <summary>
    '''终点线元里程 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ZhongDianZhuangHao() As Double
        Get
            Dim mvarsurfacepart As ChaoGaoYuanSu
            mvarsurfacepart = Mcol.Item(Mcol.Count)
            ZhongDianZhuangHao = mvarsurfacepart.ZhuangHao
        End Get
    End Property
    ''' <summary>
    ''' Replaces the element at position ID when ID is 1..Count, otherwise appends. For example,
    ''' with four elements an ID of 3 swaps out the third element, and an ID of 7 becomes the fifth.
    ''' </summary>
    Public Function Add(ByRef newXianYuan As ChaoGaoYuanSu) As ChaoGaoYuanSu
        If Mcol.Count = 0 Or newXianYuan.ID > Mcol.Count Then
            Mcol.Add(Item:=newXianYuan)
        Else
            Mcol.Add(Item:=newXianYuan, after:=newXianYuan.ID)
            Mcol.Remove(newXianYuan.ID)
        End If
        Add = newXianYuan
    End Function

    Public Function Count() As Long

        Count = Mcol.Count

    End Function

    Public Sub Delete(ByVal Index As Integer)

        Mcol.Remove(Index)

    End Sub

    Default Public Property Item(ByVal Index As Object) As ChaoGaoYuanSu
        Get

            Item = Mcol.Item(Index)

        End Get
        Set(ByVal value As ChaoGaoYuanSu)

        End Set
    End Property
   
End Class
End Namespace
