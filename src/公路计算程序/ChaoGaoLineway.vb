' Keeps an ordered list of superelevation sections and turns them into the height difference of a
' point across the road at a given chainage. GetGaoCha finds the two neighbouring sections around
' the chainage and interpolates pavement width and crossfall by the modes in JiaKuanGuoDu and
' GuoDuFangShi. It then adds the shoulder width and slope read from MainProgram.CurrentWay.
' Section chainages are derived from their stations by UpDate, so UpDate must run after stations
' change and before GetGaoCha, whose range check and interpolation read Licheng. An empty list or
' an out-of-range chainage raises NoJiaoDian or LichengOut and returns 0 instead of throwing.
Namespace 公路计算程序
Public Class ChaoGaoLineWay
    Private Mcol As New Collection
    Public Event NoJiaoDian(ByVal EventDescription As String)
    Public Event LichengOut(ByVal EventDescription As String)
    Private MvarFangSi As ChaoGaoFangSi
    Private mvarJiakuan As JiaKuanFangsi
    Public Sub Clear()
        Mcol.Clear()
    End Sub
    Public Property JiaKuanGuoDu() As JiaKuanFangsi
        Get
            JiaKuanGuoDu = mvarJiakuan
        End Get
        Set(ByVal value As JiaKuanFangsi)
            mvarJiakuan = value
        End Set
    End Property
    Public Property GuoDuFangShi() As ChaoGaoFangSi
        Get
            GuoDuFangShi = MvarFangSi
        End Get
        Set(ByVal value As ChaoGaoFangSi)
            MvarFangSi = value
        End Set
    End Property
    ''' <summary>
    ''' Reads the first section, so it needs at least one element; the end-chainage and end-station
    ''' properties likewise read the last one.
    ''' </summary>
    Public ReadOnly Property QiShiLiCheng() As Double
        Get
            Dim Eachline2 As ChaoGaoYuanSu
            Eachline2 = Mcol.Item(1)
            Return Eachline2.Licheng
        End Get
    End Property
    Public ReadOnly Property QiShiZhuangHao() As Double
        Get
            Dim Eachline2 As ChaoGaoYuanSu
            Eachline2 = Mcol.Item(1)
            Return Eachline2.ZhuangHao
        End Get
    End Property
    Public ReadOnly Property ZhongDianLiCheng() As Double
        Get
            Dim Eachline2 As ChaoGaoYuanSu
            Eachline2 = Mcol.Item(Mcol.Count)
            Return Eachline2.Licheng
        End Get
    End Property
    Public ReadOnly Property ZhongDianZhuangHao() As Double
        Get
            Dim Eachline2 As ChaoGaoYuanSu
            Eachline2 = Mcol.Item(Mcol.Count)
            Return Eachline2.ZhuangHao
        End Get
    End Property

    ''' <summary>
    ''' An ID beyond the current count, or any ID on an empty list, appends at the end. Otherwise
    ''' the new object is inserted after position ID and the old one at ID is removed, so it
    ''' replaces that position. With three items and ID 2 it goes in at 3, and removing 2 leaves it
    ''' at 2.
    ''' </summary>
    Public Function Add(ByRef newXianYuan As ChaoGaoYuanSu) As ChaoGaoYuanSu
        If Mcol.Count = 0 Or newXianYuan.ID > Mcol.Count Then
            Mcol.Add(newXianYuan)
        Else
            Mcol.Add(newXianYuan, , , newXianYuan.ID)
            Mcol.Remove(newXianYuan.ID)
        End If
        Add = newXianYuan
    End Function

    Public Function Count() As Long
        'used when retrieving the number of objects in the
        'collection.
        Count = Mcol.Count()
    End Function

    ''' <summary>
    ''' Positions are 1-based and later elements shift down by one, so their IDs may no longer match
    ''' their positions.
    ''' </summary>
    Public Sub Delete(ByVal Index As Integer)
        'used when removing an element from the collection
        Mcol.Remove(Index)


    End Sub

    Default Public Property Item(ByVal Index) As ChaoGaoYuanSu
        'used when referencing an element in the collection
        Get
            Item = Mcol.Item(Index)
        End Get
        Set(ByVal Value As ChaoGaoYuanSu)
        End Set
    End Property

    Public Function GetGaoCha(ByVal LiCheng As Double, ByVal JuZhongXian As Double) As Double
        Dim LuMIanPoDu As Double
        Dim JiaJei As Double
        Dim Index As Integer
        Dim Xiangyuan1 As ChaoGaoYuanSu
        Dim Xiangyuan2 As ChaoGaoYuanSu
        Dim LuKuanPianCha As Double
        Dim LiFengDian As Double
        Dim DanQianDianLinagce As Double
        Dim TuiFengDian As Double
        Dim HuiLuMianHeng As Double
        Dim HuiLuGan As Double
        If Me.Count() < 1 Then
            RaiseEvent NoJiaoDian("当前超高断面数不够，将按全路面一个坡度计算")
            Return 0
        End If
        If LiCheng < Me.QiShiLiCheng Or LiCheng > Me.ZhongDianLiCheng Then
            RaiseEvent LichengOut("里程超出范围")
            Return 0
        End If

        If Me.Count = 1 Then
            Xiangyuan1 = Item(1)
            ' With a single section the width and shoulder are ignored and the whole offset uses
            ' that crossfall, so an offset of 3.5 at 2 percent gives 0.07.
            GetGaoCha = Math.Abs(JuZhongXian) * Xiangyuan1.LumianPoDu / 100
            Exit Function
        End If

        ' Uses the section pair whose span, from the first chainage up to but not including the
        ' second, holds the chainage; the last pair also holds its end chainage.
        For Index = 1 To Me.Count - 1
            Xiangyuan1 = Item(Index)
            Xiangyuan2 = Item(Index + 1)
            If (LiCheng >= Xiangyuan1.Licheng And LiCheng < Xiangyuan2.Licheng) Or (Index = Me.Count - 1 And LiCheng = Xiangyuan2.Licheng) Then
                If JiaKuanGuoDu = JiaKuanFangsi.XianXIng Then '如果是线性加宽，则用两点直线插入法
                    JiaJei = Xiangyuan1.LuMianKuan + (Xiangyuan2.LuMianKuan - Xiangyuan1.LuMianKuan) / (Xiangyuan2.Licheng - Xiangyuan1.Licheng) * (LiCheng - Xiangyuan1.Licheng)
                Else '如果是过度直线加宽，则用过度曲线插入法
                    LuKuanPianCha = Xiangyuan2.LuMianKuan - Xiangyuan1.LuMianKuan
                    LiFengDian = LiCheng - Xiangyuan1.Licheng
                    DanQianDianLinagce = Xiangyuan2.Licheng - Xiangyuan1.Licheng
                    ' The factor 4t^3 - 3t^4, with t as the fraction of the span covered, is 0 at
                    ' the start and 1 at the end. At t = 0.5 it is 0.3125, so halfway along the
                    ' width has changed by less than a third of the difference.
                    JiaJei = Xiangyuan1.LuMianKuan + (4 * (LiFengDian / DanQianDianLinagce) ^ 3 - 3 * (LiFengDian / DanQianDianLinagce) ^ 4) * LuKuanPianCha
                End If
                If GuoDuFangShi = ChaoGaoFangSi.PaoWuXianChaoGao Then '如果是抛物线加高，则用三次抛物线插入法
                    TuiFengDian = (LiCheng - Xiangyuan1.Licheng) / (Xiangyuan2.Licheng - Xiangyuan1.Licheng)
                    ' The factor 3t^2 - 2t^3 also runs from 0 to 1, is flat at both ends, and
                    ' gives 0.5 at mid-span.
                    LuMIanPoDu = Xiangyuan1.LumianPoDu + (Xiangyuan2.LumianPoDu - Xiangyuan1.LumianPoDu) * (3 * TuiFengDian * TuiFengDian - 2 * TuiFengDian * TuiFengDian * TuiFengDian)
                Else  '如果是过度直线加高，则用两点插入法
                    LuMIanPoDu = Xiangyuan1.LumianPoDu + (Xiangyuan2.LumianPoDu - Xiangyuan1.LumianPoDu) / (Xiangyuan2.Licheng - Xiangyuan1.Licheng) * (LiCheng - Xiangyuan1.Licheng)
                End If
                Exit For
            End If
        Next
        HuiLuMianHeng = MainProgram.CurrentWay.LuJianKuan
        HuiLuGan = MainProgram.CurrentWay.LuJianHenPo
        ' Cases are tried in order, so an offset exactly at the pavement edge takes the first
        ' branch. On the shoulder the pavement-edge height drops by the shoulder crossfall, taken
        ' as a plain ratio rather than a percent, and beyond the shoulder the drop stops at its
        ' full width. Example: width 3.5, slope 2, shoulder 0.75 at 0.04 and offset 4 give 0.07 -
        ' 0.5 * 0.04 = 0.05.
        Select Case Math.Abs(JuZhongXian)
            Case 0 To JiaJei
                GetGaoCha = Math.Abs(JuZhongXian) * LuMIanPoDu / 100
            Case JiaJei To JiaJei + HuiLuMianHeng
                GetGaoCha = Math.Abs(JiaJei) * LuMIanPoDu / 100 - (Math.Abs(JuZhongXian) - JiaJei) * HuiLuGan
            Case Is >= JiaJei + HuiLuMianHeng
                GetGaoCha = Math.Abs(JiaJei) * LuMIanPoDu / 100 - HuiLuMianHeng * HuiLuGan
        End Select

    End Function
    Public Sub UpDate()
        Dim EachSuQuXian As New ChaoGaoYuanSu
        Dim longindex As Long
        For longindex = 1 To Count()
            EachSuQuXian = Item(longindex)
            ' Passes a label naming the section's position along with its station, and re-adding
            ' with Add puts the object back at the position given by its ID.
            EachSuQuXian.Licheng = MainProgram.CurrentWay.DuanLian.ZhuangHaoToLiCheng(EachSuQuXian.ZhuangHao, "超高断面中第" & longindex & "个断面")
            Add(EachSuQuXian)
        Next


    End Sub
End Class
End Namespace
