' Keeps a line's slope cross-sections (BianPoDuanMian) in a 1-based Collection ordered by licheng,
' and derives a section at any licheng from them. Add places each new section by the licheng that
' CurrentWay.DuanLian computes from its ZhuangHao. UpDate refreshes those lichengs and rebuilds
' every point's JuZhong and GaoCheng from its entered PingJu and GaoCha. Both GetBianPo overloads
' call UpDate first, then either interpolate between neighbouring sections or copy the nearest
' one's shape. GetMoveDist uses the ByRef overload to measure a point at a given JuZhong and
' GaoCheng against the slope, reporting failures through a BianPoError value or the NoJiaoDian
' event.
Namespace 公路计算程序
Public Class BianPoLineWay

    ''' <summary>
    ''' Holds the sections without keys, so every lookup is by 1-based position; the searches in
    ''' both GetBianPo overloads assume the licheng order that Add keeps.
    ''' </summary>
    Private Mcol As New Collection
    Public Sub Clear()
        Mcol.Clear()
    End Sub

    ''' <summary>
    ''' Puts a section at the position given by its ID: an empty list or an ID past the end appends;
    ''' otherwise the new item is inserted after position ID and the old item at ID is removed, so
    ''' the new one takes its slot. With 3 items and ID 2, the new item goes to position 3, then
    ''' removing position 2 moves it back to 2, and the count stays 3.
    ''' </summary>
    Public Sub add1(ByRef newDuanMian As BianPoDuanMian)
        If (Mcol.Count = 0) Or (newDuanMian.ID > Mcol.Count) Then
            Mcol.Add(newDuanMian)
        Else
            Mcol.Add(newDuanMian, , , newDuanMian.ID)
            Mcol.Remove(newDuanMian.ID)
        End If

    End Sub
    ''' <summary>
    ''' Inserts a section in licheng order and ignores it if a stored section already has the same
    ''' ID. Each comparison recomputes licheng from ZhuangHao for the new section and for the
    ''' sections it is compared with, so their stored licheng is refreshed as a side effect.
    ''' </summary>
    Public Sub Add(ByRef newDuanMian As BianPoDuanMian) '修改过
        Dim tmpDuanMian, tmpDuanMian1 As BianPoDuanMian
        Dim i, k, t As Integer
        k = Count()
        Select Case k
            Case 0
                ' An empty list takes the section as is, without computing its licheng.
                Mcol.Add(newDuanMian)
                Exit Sub
        End Select
        ' Duplicate IDs are rejected before any licheng is computed.
        For i = 1 To k
            tmpDuanMian = Me(i)
            If newDuanMian.ID = tmpDuanMian.ID Then
                Exit Sub
            End If
        Next


        k = 0
        tmpDuanMian = Me(1)
        tmpDuanMian.licheng = CurrentWay.DuanLian.ZhuangHaoToLiCheng(tmpDuanMian.ZhuangHao, "边坡断面" & tmpDuanMian.ZhuangHao)
        newDuanMian.licheng = CurrentWay.DuanLian.ZhuangHaoToLiCheng(newDuanMian.ZhuangHao, "边坡断面" & newDuanMian.ZhuangHao)
        ' Before the first section it goes to position 1; at the same licheng but with a different
        ' WaOrTian it goes right after the first one.
        If (newDuanMian.licheng < tmpDuanMian.licheng) Then
            k = 1
            Mcol.Add(newDuanMian, , k)
            Exit Sub
        ElseIf (newDuanMian.licheng = tmpDuanMian.licheng) And (newDuanMian.WaOrTian <> tmpDuanMian.WaOrTian) Then
            k = 1
            Mcol.Add(newDuanMian, , , k)
            Exit Sub
        End If

        ' Scans neighbouring pairs: a licheng strictly between pair i and i+1 is inserted after i,
        ' so with sections at 100 and 200 a new one at 150 lands at position 2; a licheng equal to
        ' the second of the pair with a different WaOrTian is inserted after that second section.
        k = Count() - 1
        For i = 1 To k
            t = i + 1
            tmpDuanMian = Me(i)
            tmpDuanMian1 = Me(t)
            tmpDuanMian.licheng = CurrentWay.DuanLian.ZhuangHaoToLiCheng(tmpDuanMian.ZhuangHao, "边坡断面" & tmpDuanMian.ZhuangHao)
            tmpDuanMian1.licheng = CurrentWay.DuanLian.ZhuangHaoToLiCheng(tmpDuanMian1.ZhuangHao, "边坡断面" & tmpDuanMian1.ZhuangHao)
            If (tmpDuanMian.licheng < newDuanMian.licheng) And (newDuanMian.licheng < tmpDuanMian1.licheng) Then
                k = i
                Mcol.Add(newDuanMian, , , k)
                Exit Sub
            ElseIf (newDuanMian.licheng = tmpDuanMian1.licheng) And (newDuanMian.WaOrTian <> tmpDuanMian1.WaOrTian) Then
                k = t
                Mcol.Add(newDuanMian, , , k)
                Exit Sub
            End If

        Next
        ' A licheng beyond the last section is appended; a section whose licheng equals a stored
        ' one with the same WaOrTian fits none of the branches and is not stored.
        tmpDuanMian1 = Me(Count())
        k = Count()
        tmpDuanMian1.licheng = CurrentWay.DuanLian.ZhuangHaoToLiCheng(tmpDuanMian1.ZhuangHao, "边坡断面" & tmpDuanMian1.ZhuangHao)
        If (newDuanMian.licheng > tmpDuanMian1.licheng) Then
            Mcol.Add(newDuanMian, , , k)
        End If

    End Sub
    Public Function Count() As Long
        Count = Mcol.Count
    End Function
    ''' <summary>
    ''' Removes by 1-based position; later sections move up one place.
    ''' </summary>
    Public Sub Delete(ByVal Index As Integer)
        Mcol.Remove(Index)
    End Sub
    ''' <summary>
    ''' Default property, so Me(i) and Item(i) both read the section at 1-based position i.
    ''' </summary>
    Default Public Property Item(ByVal Index As Object) As BianPoDuanMian
        Get
            Item = CType(Mcol(Index), BianPoDuanMian)
        End Get
        Set(ByVal Value As BianPoDuanMian)

        End Set
    End Property
    ''' <summary>
    ''' Rebuilds the working coordinates of every section; both GetBianPo overloads call it before
    ''' reading JuZhong, GaoCheng or licheng.
    ''' </summary>
    Public Sub UpDate()
        Dim i, j As Long

        Dim TempDemo As BianPoDuanMian
        ' Refreshes each section's licheng from its ZhuangHao; the text passed with it names the
        ' section by its position.
        For i = 1 To Count()
            TempDemo = Item(i)
            TempDemo.licheng = CurrentWay.DuanLian.ZhuangHaoToLiCheng(TempDemo.ZhuangHao, "边坡断面中第" & i & "个断面")
            Add(TempDemo)
        Next

        ' All JuZhong and GaoCheng values are cleared first because the first point's relative
        ' JuZhong case below adds PingJu to the current JuZhong, which must start at zero.
        For i = 1 To Count()
            TempDemo = Item(i)
            For j = 1 To TempDemo.DuanMianDian.Count()
                TempDemo.DuanMianDian(j).JuZhong = 0
                TempDemo.DuanMianDian(j).GaoCheng = 0
            Next
        Next

        ' ShuRuGeShi chooses, separately for JuZhong and GaoCheng, whether the entered PingJu or
        ' GaoCha is used as is or added to a base. For the first point the base is zero for
        ' JuZhong and ZhongXingGaoCheng for GaoCheng. For example, with PXiangDuiGXiangDui,
        ' ZhongXingGaoCheng 100 and points (PingJu 3, GaoCha -0.5) then (2, -1), point 1 becomes
        ' JuZhong 3, GaoCheng 99.5 and point 2 becomes JuZhong 5, GaoCheng 98.5.
        For i = 1 To Count()
            TempDemo = Item(i)
            For j = 1 To TempDemo.DuanMianDian.Count()
                If j = 1 Then
                    Select Case TempDemo.ShuRuGeShi
                        Case DuanMianGeShi.PJueDuiGXiangDui
                            TempDemo.DuanMianDian(j).JuZhong = TempDemo.DuanMianDian(j).PingJu
                            TempDemo.DuanMianDian(j).GaoCheng = TempDemo.ZhongXingGaoCheng + TempDemo.DuanMianDian(j).GaoCha
                        Case DuanMianGeShi.PXiangDuiGJueDui
                            TempDemo.DuanMianDian(j).JuZhong = TempDemo.DuanMianDian(j).JuZhong + TempDemo.DuanMianDian(j).PingJu
                            TempDemo.DuanMianDian(j).GaoCheng = TempDemo.DuanMianDian(j).GaoCha
                        Case DuanMianGeShi.PXiangDuiGXiangDui
                            TempDemo.DuanMianDian(j).JuZhong = TempDemo.DuanMianDian(j).JuZhong + TempDemo.DuanMianDian(j).PingJu
                            TempDemo.DuanMianDian(j).GaoCheng = TempDemo.ZhongXingGaoCheng + TempDemo.DuanMianDian(j).GaoCha

                        Case DuanMianGeShi.PJueDuiGJueDui
                            TempDemo.DuanMianDian(j).JuZhong = TempDemo.DuanMianDian(j).PingJu
                            TempDemo.DuanMianDian(j).GaoCheng = TempDemo.DuanMianDian(j).GaoCha
                    End Select

                Else
                    ' Later points chain from point j-1, so the points have to be processed in
                    ' ascending j.
                    Select Case TempDemo.ShuRuGeShi
                        Case DuanMianGeShi.PJueDuiGXiangDui
                            TempDemo.DuanMianDian(j).JuZhong = TempDemo.DuanMianDian(j).PingJu
                            TempDemo.DuanMianDian(j).GaoCheng = TempDemo.DuanMianDian(j - 1).GaoCheng + TempDemo.DuanMianDian(j).GaoCha
                        Case DuanMianGeShi.PXiangDuiGJueDui
                            TempDemo.DuanMianDian(j).JuZhong = TempDemo.DuanMianDian(j - 1).JuZhong + TempDemo.DuanMianDian(j).PingJu
                            TempDemo.DuanMianDian(j).GaoCheng = TempDemo.DuanMianDian(j).GaoCha
                        Case DuanMianGeShi.PXiangDuiGXiangDui
                            TempDemo.DuanMianDian(j).JuZhong = TempDemo.DuanMianDian(j - 1).JuZhong + TempDemo.DuanMianDian(j).PingJu
                            TempDemo.DuanMianDian(j).GaoCheng = TempDemo.DuanMianDian(j - 1).GaoCheng + TempDemo.DuanMianDian(j).GaoCha

                        Case DuanMianGeShi.PJueDuiGJueDui
                            TempDemo.DuanMianDian(j).JuZhong = TempDemo.DuanMianDian(j).PingJu
                            TempDemo.DuanMianDian(j).GaoCheng = TempDemo.DuanMianDian(j).GaoCha
                    End Select

                End If

            Next
        Next
    End Sub
    ''' <summary>
    ''' Fills NeiChaBianPo with a section at Licheng built only from stored sections whose WaOrTian
    ''' matches the side GaoCheng lies on, and returns False with ErrorNum set when there are no
    ''' sections or no match. NeiChaBianPo's ZhongXingGaoCheng is read but never set here, so the
    ''' caller supplies it; its DuanMianDian is expected to be empty, since point 1 is added here
    ''' and later points are read by position.
    ''' </summary>
    Public Function GetBianPo(ByVal Licheng As Double, ByVal GaoCheng As Double, ByRef NeiChaBianPo As BianPoDuanMian, ByRef ErrorNum As BianPoError) As Boolean
        Dim TempDemo1, TempDemo2 As BianPoDuanMian
        Dim Index1, Index2, i, j As Integer
        Dim DeltaHight As Double
        Dim WaOrTianFlag As BianPoWaTian
        Dim TempVar As Double
        Dim TempDemo As New DuanMiaoDian

        Dim MaxDuanMian As Long
        Dim TempLic As LiChengPoint '里程临时变量,为了算offset
        ' Point 1 is added before the empty check, so NeiChaBianPo gains this point even when the
        ' call fails.
        TempDemo.ID = 1 '首先添加硬路肩中点
        NeiChaBianPo.DuanMianDian.Add(TempDemo)

        If Count() = 0 Then
            ErrorNum = BianPoError.BIANPONOTDUANMIAN
            GetBianPo = False
            Exit Function
        End If

        TempLic = New LiChengPoint
        TempLic.Licheng = Licheng
        NeiChaBianPo.licheng = TempLic.Licheng

        Call UpDate()
        ' Default for point 1: the first section's point 1, kept as a height offset from that
        ' section's centre line so it can be moved onto NeiChaBianPo's ZhongXingGaoCheng.
        TempVar = Item(1).DuanMianDian(1).GaoCheng - Item(1).ZhongXingGaoCheng
        NeiChaBianPo.DuanMianDian(1).JuZhong = Item(1).DuanMianDian(1).JuZhong
        NeiChaBianPo.DuanMianDian(1).GaoCheng = NeiChaBianPo.ZhongXingGaoCheng + TempVar

        ' Between two sections (exclusive below, inclusive above), point 1 is interpolated
        ' linearly: JuZhong directly, and GaoCheng as the offset from each section's
        ' ZhongXingGaoCheng. Sections at 100 and 200 with point-1 JuZhong 10 and 14 give 12 at
        ' 150; offsets 0.5 and 1.5 give 1.0, which is added to NeiChaBianPo's centre height.
        For i = 1 To Count() - 1 '添加内插断面中的第一个点
            TempDemo1 = Item(i)
            TempDemo2 = Item(i + 1)
            If (TempDemo1.Licheng < NeiChaBianPo.Licheng) And (NeiChaBianPo.Licheng <= TempDemo2.Licheng) Then
                NeiChaBianPo.DuanMianDian(1).JuZhong = TempDemo1.DuanMianDian(1).JuZhong + (TempDemo2.DuanMianDian(1).JuZhong - TempDemo1.DuanMianDian(1).JuZhong) / (TempDemo2.Licheng - TempDemo1.Licheng) * (NeiChaBianPo.Licheng - TempDemo1.Licheng)
                NeiChaBianPo.DuanMianDian(1).GaoCheng = NeiChaBianPo.ZhongXingGaoCheng + (TempDemo1.DuanMianDian(1).GaoCheng - TempDemo1.ZhongXingGaoCheng) + (TempDemo2.DuanMianDian(1).GaoCheng - TempDemo2.ZhongXingGaoCheng - (TempDemo1.DuanMianDian(1).GaoCheng - TempDemo1.ZhongXingGaoCheng)) / (TempDemo2.Licheng - TempDemo1.Licheng) * (NeiChaBianPo.Licheng - TempDemo1.Licheng)
                Exit For
            End If
        Next
        ' At or past the last section, point 1 comes from the last section; before the first one,
        ' the default from above stays.
        If NeiChaBianPo.Licheng >= Item(Count()).Licheng Then

            TempVar = Item(Count()).DuanMianDian(1).GaoCheng - Item(Count()).ZhongXingGaoCheng
            NeiChaBianPo.DuanMianDian(1).JuZhong = Item(Count()).DuanMianDian(1).JuZhong
            NeiChaBianPo.DuanMianDian(1).GaoCheng = NeiChaBianPo.ZhongXingGaoCheng + TempVar
        End If


        ' The side is decided by comparing GaoCheng with the interpolated point 1: above gives
        ' WaFangBianPo, equal gives FengJieBianPo, below gives TianFangBianPo.
        If GaoCheng > NeiChaBianPo.DuanMianDian(1).GaoCheng Then
            WaOrTianFlag = BianPoWaTian.WaFangBianPo
        End If
        If GaoCheng = NeiChaBianPo.DuanMianDian(1).GaoCheng Then
            WaOrTianFlag = BianPoWaTian.FengJieBianPo
        End If
        If GaoCheng < NeiChaBianPo.DuanMianDian(1).GaoCheng Then
            WaOrTianFlag = BianPoWaTian.TianFangBianPo
        End If

        ' Index1 and Index2 become the first and last stored sections of that WaOrTian; if none
        ' match, both stay 0 and the call fails.
        i = 1 : j = Count() : Index2 = 0 : Index1 = 0 '找到内插完后，两头断面
        For i = 1 To Count() '顺着找到，第一个断面
            If Item(i).WaOrTian = WaOrTianFlag Then
                TempDemo1 = Item(i)
                Index1 = i
                Exit For
            End If
        Next

        For j = Count() To 1 Step -1 '倒着找到第一个断面
            If Item(j).WaOrTian = WaOrTianFlag Then
                TempDemo2 = Item(j)
                Index2 = j
                Exit For
            End If
        Next
        If (Index2 = 0) And (Index1 = 0) Then

            ErrorNum = BianPoError.BIANPONOTDUANMIAN
            GetBianPo = False
            Exit Function

        End If
        ' With more than one match, a single loop moves i forward and j backward together. It
        ' narrows Index1 to the last matching section at or before Licheng and Index2 to the first
        ' matching section at or after it. If no matching section lies on one side, that index
        ' keeps its value from the scans above.
        If Index1 < Index2 Then
            i = 1 : j = Count()
            TempDemo1 = Item(i)
            TempDemo2 = Item(j)
            For i = 1 To Count() '顺着找到，第一个断面
                If (Item(i).WaOrTian = WaOrTianFlag) And (NeiChaBianPo.Licheng >= Item(i).Licheng) And _
                      (Item(i).Licheng >= TempDemo1.Licheng) Then
                    TempDemo1 = Item(i)
                    Index1 = i
                End If
                If (Item(j).WaOrTian = WaOrTianFlag) And (NeiChaBianPo.Licheng <= Item(j).Licheng) And _
                      (Item(j).Licheng <= TempDemo2.Licheng) Then
                    TempDemo2 = Item(j)
                    Index2 = j
                End If
                j -= 1
            Next

        End If




        NeiChaBianPo.Licheng = Licheng
        TempDemo1 = Item(Index1)
        TempDemo2 = Item(Index2)
        ' When the bracketing matches are not neighbours, the nearer of the two by licheng is
        ' copied. Each point j is point j-1 of NeiChaBianPo plus that section's step from j-1 to
        ' j, so the shape is kept but starts from the interpolated point 1.
        If Index2 - Index1 > 1 Then
            If System.Math.Abs(NeiChaBianPo.Licheng - TempDemo1.Licheng) > System.Math.Abs(NeiChaBianPo.Licheng - TempDemo2.Licheng) Then
                TempDemo1 = TempDemo2
            End If
            For j = 2 To TempDemo1.DuanMianDian.Count

                Dim Demo As New DuanMiaoDian
                Demo.ID = j
                Demo.JuZhong = NeiChaBianPo.DuanMianDian(j - 1).JuZhong + TempDemo1.DuanMianDian(j).JuZhong - TempDemo1.DuanMianDian(j - 1).JuZhong
                Demo.GaoCheng = NeiChaBianPo.DuanMianDian(j - 1).GaoCheng + TempDemo1.DuanMianDian(j).GaoCheng - TempDemo1.DuanMianDian(j - 1).GaoCheng
                NeiChaBianPo.DuanMianDian.Add(Demo)
            Next
            Return True
        End If
        ' Equal indices (a single match, or a match exactly at Licheng) copy that section's shape
        ' in the same way.
        If Index2 - Index1 < 1 Then
            For j = 2 To TempDemo1.DuanMianDian.Count

                Dim Demo As New DuanMiaoDian
                Demo.ID = j
                Demo.JuZhong = NeiChaBianPo.DuanMianDian(j - 1).JuZhong + TempDemo1.DuanMianDian(j).JuZhong - TempDemo1.DuanMianDian(j - 1).JuZhong
                Demo.GaoCheng = NeiChaBianPo.DuanMianDian(j - 1).GaoCheng + TempDemo1.DuanMianDian(j).GaoCheng - TempDemo1.DuanMianDian(j - 1).GaoCheng
                NeiChaBianPo.DuanMianDian.Add(Demo)
            Next
            Return True
        End If

        ' Neighbouring matches are interpolated point by point over the shorter point list.
        ' JuZhong is interpolated linearly, point 1's GaoCheng as a centre offset, and each later
        ' GaoCheng as point j-1 plus the interpolated rise between j-1 and j.
        If Index2 - Index1 = 1 Then
            If TempDemo2.DuanMianDian.Count <= TempDemo1.DuanMianDian.Count Then
                MaxDuanMian = TempDemo2.DuanMianDian.Count
            Else
                MaxDuanMian = TempDemo1.DuanMianDian.Count
            End If
            For j = 1 To MaxDuanMian
                Dim Demo As New DuanMiaoDian
                Demo.ID = j
                Demo.JuZhong = TempDemo1.DuanMianDian(j).JuZhong + (TempDemo2.DuanMianDian(j).JuZhong - TempDemo1.DuanMianDian(j).JuZhong) / (TempDemo2.Licheng - TempDemo1.Licheng) * (NeiChaBianPo.Licheng - TempDemo1.Licheng)
                If j = 1 Then
                    Demo.GaoCheng = NeiChaBianPo.ZhongXingGaoCheng + (TempDemo1.DuanMianDian(j).GaoCheng - TempDemo1.ZhongXingGaoCheng) + (TempDemo2.DuanMianDian(j).GaoCheng - TempDemo2.ZhongXingGaoCheng - (TempDemo1.DuanMianDian(j).GaoCheng - TempDemo1.ZhongXingGaoCheng)) / (TempDemo2.Licheng - TempDemo1.Licheng) * (NeiChaBianPo.Licheng - TempDemo1.Licheng)
                Else
                    Demo.GaoCheng = NeiChaBianPo.DuanMianDian(j - 1).GaoCheng + (TempDemo1.DuanMianDian(j).GaoCheng - TempDemo1.DuanMianDian(j - 1).GaoCheng) + (TempDemo2.DuanMianDian(j).GaoCheng - TempDemo2.DuanMianDian(j - 1).GaoCheng - (TempDemo1.DuanMianDian(j).GaoCheng - TempDemo1.DuanMianDian(j - 1).GaoCheng)) / (TempDemo2.Licheng - TempDemo1.Licheng) * (NeiChaBianPo.Licheng - TempDemo1.Licheng)

                End If

                NeiChaBianPo.DuanMianDian.Add(Demo)
                ' Stops as soon as the profile reaches the height difference between GaoCheng and
                ' point 1, so the result may hold fewer points than either section; GetMoveDist
                ' then looks for that same point.
                If System.Math.Abs(GaoCheng - NeiChaBianPo.DuanMianDian(1).GaoCheng) <= System.Math.Abs(NeiChaBianPo.DuanMianDian(j).GaoCheng - NeiChaBianPo.DuanMianDian(1).GaoCheng) Then
                    Return True
                End If
            Next
            ' If the profile never reaches GaoCheng, the extra points of the longer section are
            ' appended with its own steps; since MaxDuanMian is the smaller count, at most one of
            ' these two loops runs.
            If MaxDuanMian < TempDemo2.DuanMianDian.Count Then
                For j = MaxDuanMian + 1 To TempDemo2.DuanMianDian.Count
                    Dim Demo As New DuanMiaoDian
                    Demo.ID = j
                    Demo.JuZhong = NeiChaBianPo.DuanMianDian(j - 1).JuZhong + TempDemo2.DuanMianDian(j).JuZhong - TempDemo2.DuanMianDian(j - 1).JuZhong
                    Demo.GaoCheng = NeiChaBianPo.DuanMianDian(j - 1).GaoCheng + TempDemo2.DuanMianDian(j).GaoCheng - TempDemo2.DuanMianDian(j - 1).GaoCheng
                    NeiChaBianPo.DuanMianDian.Add(Demo)
                Next
            End If
            If MaxDuanMian < TempDemo1.DuanMianDian.Count Then
                For j = MaxDuanMian + 1 To TempDemo1.DuanMianDian.Count
                    Dim Demo As New DuanMiaoDian
                    Demo.ID = j
                    Demo.JuZhong = NeiChaBianPo.DuanMianDian(j - 1).JuZhong + TempDemo1.DuanMianDian(j).JuZhong - TempDemo1.DuanMianDian(j - 1).JuZhong
                    Demo.GaoCheng = NeiChaBianPo.DuanMianDian(j - 1).GaoCheng + TempDemo1.DuanMianDian(j).GaoCheng - TempDemo1.DuanMianDian(j - 1).GaoCheng
                    NeiChaBianPo.DuanMianDian.Add(Demo)
                Next
            End If
            Return True
        End If
    End Function
    ''' <summary>
    ''' Returns a section at Licheng interpolated from all stored sections regardless of WaOrTian.
    ''' With a single section, or outside the stored range, it takes the point list of that section
    ''' or the nearer end section instead. With no sections it raises NoJiaoDian and returns a fresh
    ''' empty section.
    ''' </summary>
    Public Function GetBianPo(ByVal Licheng As Double, ByVal GaoCheng As Double) As BianPoDuanMian
        Dim TempDemo1, TempDemo2, TempDemo As BianPoDuanMian
        Dim Index1, Index2, i As Integer
        Dim DeltaHight As Double
        Dim WaOrTianFlag As BianPoWaTian
        Dim TempVar As Double

        Dim MaxDuanMian As Long
        Dim TempLic As LiChengPoint '里程临时变量,为了算offset
        TempDemo = New BianPoDuanMian
        TempLic = New LiChengPoint

        TempLic.Licheng = Licheng
        TempDemo.licheng = TempLic.Licheng

        ' UpDate refreshes licheng before the range checks below compare against it.
        Call UpDate()
        If Count() = 0 Then
            RaiseEvent NoJiaoDian("当前线路中无边坡断面")
            Return TempDemo
        Else
            If Count() = 1 Then
                TempDemo1 = Item(1)
                TempDemo.licheng = Licheng
                TempDemo.DuanMianDian = TempDemo1.DuanMianDian

                TempDemo.ShuRuGeShi = Item(1).ShuRuGeShi
                Return TempDemo
            Else
                TempDemo1 = Item(1)
                If TempLic.Licheng <= TempDemo1.licheng Then
                    TempDemo.licheng = Licheng
                    TempDemo.DuanMianDian = TempDemo1.DuanMianDian
                    TempDemo.ShuRuGeShi = TempDemo1.ShuRuGeShi
                    Return TempDemo
                Else
                    TempDemo1 = Item(Count())
                    If TempLic.Licheng >= TempDemo1.licheng Then
                        TempDemo.licheng = Licheng
                        TempDemo.DuanMianDian = TempDemo1.DuanMianDian
                        TempDemo.ShuRuGeShi = TempDemo1.ShuRuGeShi
                        Return TempDemo
                    Else
                        ' Unlike the ByRef overload, the pair test includes both ends, so a
                        ' Licheng equal to a stored section's licheng uses the first pair
                        ' containing it. Interpolation, the early stop at GaoCheng and the tail of
                        ' the longer section follow the same rules as in that overload.
                        For i = 1 To Count() - 1
                            TempDemo1 = Item(i)
                            TempDemo2 = Item(i + 1)
                            If TempLic.Licheng >= TempDemo1.licheng And TempLic.Licheng <= TempDemo2.licheng Then
                                If TempDemo2.DuanMianDian.Count() <= TempDemo1.DuanMianDian.Count() Then
                                    MaxDuanMian = TempDemo2.DuanMianDian.Count()
                                Else
                                    MaxDuanMian = TempDemo1.DuanMianDian.Count()
                                End If
                                TempDemo.licheng = Licheng
                                For j As Integer = 1 To MaxDuanMian
                                    Dim Demo As New DuanMiaoDian
                                    Demo.ID = j
                                    Demo.JuZhong = TempDemo1.DuanMianDian(j).JuZhong + (TempDemo2.DuanMianDian(j).JuZhong - TempDemo1.DuanMianDian(j).JuZhong) / (TempDemo2.licheng - TempDemo1.licheng) * (TempDemo.licheng - TempDemo1.licheng)
                                    If j = 1 Then
                                        Demo.GaoCheng = TempDemo.ZhongXingGaoCheng + (TempDemo1.DuanMianDian(j).GaoCheng - TempDemo1.ZhongXingGaoCheng) + (TempDemo2.DuanMianDian(j).GaoCheng - TempDemo2.ZhongXingGaoCheng - (TempDemo1.DuanMianDian(j).GaoCheng - TempDemo1.ZhongXingGaoCheng)) / (TempDemo2.licheng - TempDemo1.licheng) * (TempDemo.licheng - TempDemo1.licheng)
                                    Else
                                        Demo.GaoCheng = TempDemo.DuanMianDian(j - 1).GaoCheng + (TempDemo1.DuanMianDian(j).GaoCheng - TempDemo1.DuanMianDian(j - 1).GaoCheng) + (TempDemo2.DuanMianDian(j).GaoCheng - TempDemo2.DuanMianDian(j - 1).GaoCheng - (TempDemo1.DuanMianDian(j).GaoCheng - TempDemo1.DuanMianDian(j - 1).GaoCheng)) / (TempDemo2.licheng - TempDemo1.licheng) * (TempDemo.licheng - TempDemo1.licheng)

                                    End If
                                    TempDemo.DuanMianDian.Add(Demo)
                                    If System.Math.Abs(GaoCheng - TempDemo.DuanMianDian(1).GaoCheng) <= System.Math.Abs(TempDemo.DuanMianDian(j).GaoCheng - TempDemo.DuanMianDian(1).GaoCheng) Then
                                        Return TempDemo
                                    End If
                                Next 'j
                                If MaxDuanMian < TempDemo2.DuanMianDian.Count Then
                                    For N As Integer = MaxDuanMian + 1 To TempDemo2.DuanMianDian.Count
                                        Dim Demo As New DuanMiaoDian
                                        Demo.ID = N
                                        Demo.JuZhong = TempDemo.DuanMianDian(N - 1).JuZhong + TempDemo2.DuanMianDian(N).JuZhong - TempDemo2.DuanMianDian(N - 1).JuZhong
                                        Demo.GaoCheng = TempDemo.DuanMianDian(N - 1).GaoCheng + TempDemo2.DuanMianDian(N).GaoCheng - TempDemo2.DuanMianDian(N - 1).GaoCheng
                                        TempDemo.DuanMianDian.Add(Demo)
                                    Next
                                End If
                                If MaxDuanMian < TempDemo1.DuanMianDian.Count Then
                                    For N As Integer = MaxDuanMian + 1 To TempDemo1.DuanMianDian.Count
                                        Dim Demo As New DuanMiaoDian
                                        Demo.ID = N
                                        Demo.JuZhong = TempDemo.DuanMianDian(N - 1).JuZhong + TempDemo1.DuanMianDian(N).JuZhong - TempDemo1.DuanMianDian(N - 1).JuZhong
                                        Demo.GaoCheng = TempDemo.DuanMianDian(N - 1).GaoCheng + TempDemo1.DuanMianDian(N).GaoCheng - TempDemo1.DuanMianDian(N - 1).GaoCheng
                                        TempDemo.DuanMianDian.Add(Demo)
                                    Next
                                End If
                                Return TempDemo
                            End If
                        Next 'i
                    End If
                End If
            End If
        End If
        Return TempDemo
    End Function
    ''' <summary>
    ''' Builds the slope section at Licheng for GaoCheng's side and measures the point (JuZhong,
    ''' GaoCheng) against it. DaoBianPo is |JuZhong| minus the slope's JuZhong at that height,
    ''' GaoXianJiGao is GaoCheng minus the slope point below, and DaoZhongXingGao is GaoCheng minus
    ''' the centre height. It returns False with BianPoNum from GetBianPo, or raises NoJiaoDian when
    ''' no segment can be used.
    ''' </summary>
    Public Function GetMoveDist(ByVal Licheng As Double, ByVal JuZhong As Double, ByVal GaoCheng As Double, ByRef ToDist As ToDistance, ByRef BianPoNum As BianPoError) As Boolean
        Dim TempBianPo As New BianPoDuanMian
        Dim i As Long
        If GetBianPo(Licheng, GaoCheng, TempBianPo, BianPoNum) = False Then
            GetMoveDist = False
            Exit Function
        Else
            Dim TempForLoop, noDuanMian As Boolean
            noDuanMian = False
            Dim TempBianpo1 As BianPoDuanMian = TempBianPo '寻找第一个高程大于交点高程的两个断面  前小后大
            Dim TempGaoCha As Double
            '如果没有断面，跳出,
            With TempBianpo1
                ' Finds the first point whose height difference from point 1 is at least that of
                ' GaoCheng, that is, the slope segment containing GaoCheng.
                For i = 1 To .DuanMianDian.Count()
                    If System.Math.Abs(GaoCheng - .DuanMianDian(1).GaoCheng) <= System.Math.Abs(.DuanMianDian(i).GaoCheng - .DuanMianDian(1).GaoCheng) Then
                        noDuanMian = True
                        ' Strictly inside segment i-1 to i, the slope's JuZhong is interpolated by
                        ' height. Point 1 at 100 with JuZhong 5 and point 2 at 94 with JuZhong 14
                        ' give, for GaoCheng 96, 5 + 9/6*4 = 11, so JuZhong 15 yields DaoBianPo 4
                        ' and GaoXianJiGao -4. For i = 1 the strict test cannot hold, so point 0
                        ' is never read.
                        If System.Math.Abs(GaoCheng - .DuanMianDian(1).GaoCheng) < System.Math.Abs(.DuanMianDian(i).GaoCheng - .DuanMianDian(1).GaoCheng) Then
                            TempGaoCha = .DuanMianDian(i - 1).JuZhong + System.Math.Abs(.DuanMianDian(i).JuZhong - .DuanMianDian(i - 1).JuZhong) / System.Math.Abs(.DuanMianDian(i).GaoCheng - .DuanMianDian(i - 1).GaoCheng) * System.Math.Abs(GaoCheng - .DuanMianDian(i - 1).GaoCheng)
                        Else
                            ' An exact match at a point uses point i-1's JuZhong, or point 1's
                            ' when i is 1.
                            TempGaoCha = .DuanMianDian(System.Math.Max(i - 1, 1)).JuZhong
                        End If
                        ToDist.DaoBianPo = System.Math.Abs(JuZhong) - TempGaoCha
                        ToDist.GaoXianJiGao = GaoCheng - .DuanMianDian(System.Math.Max(i - 1, 1)).GaoCheng
                        ToDist.DaoZhongXingGao = GaoCheng - .ZhongXingGaoCheng
                        GetMoveDist = True
                        Exit Function
                    End If
                Next
            End With
            ' When no point reaches GaoCheng, the last two points are extended beyond the end of
            ' the profile to the given height.
            If i > TempBianPo.DuanMianDian.Count AndAlso TempBianPo.DuanMianDian.Count > 1 Then
                Dim j As Long = TempBianPo.DuanMianDian.Count
                TempGaoCha = TempBianPo.DuanMianDian(j - 1).JuZhong + System.Math.Abs(TempBianPo.DuanMianDian(j).JuZhong - TempBianPo.DuanMianDian(j - 1).JuZhong) / System.Math.Abs(TempBianPo.DuanMianDian(j).GaoCheng - TempBianPo.DuanMianDian(j - 1).GaoCheng) * System.Math.Abs(GaoCheng - TempBianPo.DuanMianDian(j - 1).GaoCheng)
                ToDist.DaoBianPo = System.Math.Abs(JuZhong) - TempGaoCha
                ToDist.GaoXianJiGao = GaoCheng - TempBianPo.DuanMianDian(j - 1).GaoCheng
                ToDist.DaoZhongXingGao = GaoCheng - TempBianPo.ZhongXingGaoCheng
                GetMoveDist = True
                Exit Function
            End If


            ' A profile with a single point has no segment to extend, so the call fails with a
            ' message naming Licheng.
            RaiseEvent NoJiaoDian("该计算结果不正确，请检查" & Licheng & "前后边坡断面")
            GetMoveDist = False
            Exit Function

        End If


    End Function
    ''' <summary>
    ''' Raised with a readable message when there are no sections or no usable slope segment.
    ''' </summary>
    Public Event NoJiaoDian(ByVal EventDescription As String)
End Class
End Namespace
