' Handles step-by-step entry of the current road's profile data: vertical curve points, chainage
' breaks, left and right superelevation records and left slope-change cross sections, each stored
' in a CurrentWay collection. Each group pairs a numbered combo box that selects a record index
' with text boxes and buttons. "Next" validates the input, builds a record and stores it, then
' advances the combo text. The combo's TextChanged handler reloads the fields for the new index,
' and "delete last" removes the final record. Counters such as lngTotalSuJiaoDian are shared with
' the rest of the form and must move in step with the combo items.
Namespace 公路计算程序
Partial Public Class FrmGongLuInput
    Inherits System.Windows.Forms.Form

#Region "公共参数"


#End Region
#Region "纬距输入"

    ''' <summary>
    ''' Checks the radius, then the chainage, then the elevation; the first field that fails gets a
    ''' message and is cleared, and nothing is stored. Only when all three pass is a record built
    ''' and the index advanced.
    ''' </summary>
    Private Sub BtnSuQuXianNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSuQuXianNext.Click
        Dim SuJiaoDian As SuQuXian
        If Not IsNumeric(TxtSuQuXiaR.Text) Then
            '输入的不是数值
            MsgBox("圆半径需要大于0的数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtSuQuXiaR.Text = ""
        ElseIf CDbl(TxtSuQuXiaR.Text) <= 0 Then
            MsgBox("圆半径需要大于0的数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtSuQuXiaR.Text = ""
        ElseIf Not IsNumeric(TxtSuQiDianLiCheng.Text) Then
            MsgBox("桩号需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtSuQiDianLiCheng.Text = ""
        ElseIf Not IsNumeric(TxtSuQiDianGaoCheng.Text) Then
            MsgBox("高程需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtSuQiDianGaoCheng.Text = ""

        Else
            SuJiaoDian = New SuQuXian
            With SuJiaoDian
                ' The ID comes from the combo text, not from the collection count, so the record
                ' keeps the index the user is viewing.
                .ID = CInt(cmbSujiaoDianXuHao.Text)
                .ZhuangHao = CDbl(TxtSuQiDianLiCheng.Text)     '桩号
                .SuJiaoDianGaoCheng = CDbl(TxtSuQiDianGaoCheng.Text)
                .SuQuXianR = CDbl(TxtSuQuXiaR.Text)            '圆半径
            End With
            ' The list grows only when the user is at the last offered index. For example, with
            ' the counter at 3 and the combo on 3, item 4 is added and the counter becomes 4; on
            ' index 2 nothing is added.
            If CInt(cmbSujiaoDianXuHao.Text) = lngTotalSuJiaoDian Then
                cmbSujiaoDianXuHao.Items.Add(cmbSujiaoDianXuHao.Items.Count + 1)
                lngTotalSuJiaoDian += 1
            End If
            ' Add is called whether the index is new or already holds a record.
            CurrentWay.SuJiaoDian.Add(SuJiaoDian)

            ' Changing the text fires cmbSujiaoDianXuHao_TextChanged, which shows the next stored
            ' point or blank fields.
            cmbSujiaoDianXuHao.Text = CStr(CInt(cmbSujiaoDianXuHao.Text) + 1)
        End If
    End Sub

    ''' <summary>
    ''' Enables "Last" only above index 1, then fills the three text boxes from the record at the
    ''' selected index.
    ''' </summary>
    Private Sub cmbSujiaoDianXuHao_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSujiaoDianXuHao.TextChanged
        Dim lngID As Integer
        ' Empty text counts as index 1; any other text is converted implicitly to Integer.
        If cmbSujiaoDianXuHao.Text = "" Then
            lngID = 1
        Else
            lngID = cmbSujiaoDianXuHao.Text
        End If
        If lngID = 1 Then
            BtnSuQuXianLast.Enabled = False
        Else
            BtnSuQuXianLast.Enabled = True
        End If
        ' When the combo has no items, the handler stops after setting the button state and never
        ' calls Item.
        If cmbSujiaoDianXuHao.Items.Count = 0 Then Exit Sub
        ' If Item raises either caught exception for this index, the fields are cleared so a new
        ' point can be typed.
        Try
            If CurrentWay.SuJiaoDian.Item(lngID) IsNot Nothing Then
                TxtSuQiDianLiCheng.Text = CurrentWay.SuJiaoDian.Item(lngID).ZhuangHao
                TxtSuQiDianGaoCheng.Text = CurrentWay.SuJiaoDian.Item(lngID).SuJiaoDianGaoCheng
                TxtSuQuXiaR.Text = CurrentWay.SuJiaoDian.Item(lngID).SuQuXianR
            End If
        Catch err As ArgumentException
            TxtSuQiDianLiCheng.Text = ""
            TxtSuQiDianGaoCheng.Text = ""
            TxtSuQuXiaR.Text = ""
        Catch err As IndexOutOfRangeException
            TxtSuQiDianLiCheng.Text = ""
            TxtSuQiDianGaoCheng.Text = ""
            TxtSuQuXiaR.Text = ""
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Steps back one index, and TextChanged then reloads that record. The button is disabled at
    ''' index 1.
    ''' </summary>
    Private Sub BtnSuQuXianLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSuQuXianLast.Click
        cmbSujiaoDianXuHao.Text = CStr(CInt(cmbSujiaoDianXuHao.Text) - 1)

    End Sub

    Private Sub BtnDelLastSuJiaoDian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelLastSuJiaoDian.Click

        ' Only the final record is removed; with an empty collection nothing changes. Items.Remove
        ' matches by value: with 4 items it removes the value 4, and the text becomes "3", which
        ' reloads record 3.
        If CurrentWay.SuJiaoDian.Count <> 0 Then
            CurrentWay.SuJiaoDian.Delete(CurrentWay.SuJiaoDian.Count)
            cmbSujiaoDianXuHao.Items.Remove(cmbSujiaoDianXuHao.Items.Count)
            cmbSujiaoDianXuHao.Text = CStr(cmbSujiaoDianXuHao.Items.Count)
            lngTotalSuJiaoDian = lngTotalSuJiaoDian - 1
        End If
    End Sub

#End Region

#Region "断链位置输入"
    ''' <summary>
    ''' The break-entry panel is editable only while the check box is checked.
    ''' </summary>
    Private Sub CkbDuanLian_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkbDuanLian.Click
        If CkbDuanLian.Checked = True Then
            PnlDuanLian.Enabled = True
        Else
            PnlDuanLian.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same flow as vertical point entry, except each failed check exits at once. Both chainages
    ''' must be numeric, and no range or order between them is checked.
    ''' </summary>
    Private Sub BtnDuanLianNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDuanLianNext.Click
        Dim DuanLian1 As DuanLian
        If Not IsNumeric(TxtDuanLianLaoZhuangHao.Text) Then
            MsgBox("来桩号需要数值", MsgBoxStyle.Exclamation, "类型错误")
            TxtDuanLianLaoZhuangHao.Text = ""
            Exit Sub
        End If
        If Not IsNumeric(TxtDuanLianQuZhuangHao.Text) Then
            MsgBox("去桩号需要数值", MsgBoxStyle.Exclamation, "类型错误")
            TxtDuanLianQuZhuangHao.Text = ""
            Exit Sub
        End If
        DuanLian1 = New DuanLian
        With DuanLian1
            .ID = CInt(CmbDuanLian.Text)
            .LaiZhuangHao = CDbl(TxtDuanLianLaoZhuangHao.Text)     '来桩号
            .QuZhuangHao = CDbl(TxtDuanLianQuZhuangHao.Text)       '去桩号
        End With
        ' Same growth rule as for vertical points, counted by lngTotalDuanLian.
        If CInt(CmbDuanLian.Text) = lngTotalDuanLian Then
            CmbDuanLian.Items.Add(CmbDuanLian.Items.Count + 1)
            lngTotalDuanLian += 1
        End If
        CurrentWay.DuanLian.Add(DuanLian1)
        CmbDuanLian.Text = CStr(CInt(CmbDuanLian.Text) + 1)

    End Sub

    Private Sub BtnDuanLianLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDuanLianLast.Click

        CmbDuanLian.Text = CStr(CInt(CmbDuanLian.Text) - 1)

    End Sub

    ''' <summary>
    ''' Mirrors cmbSujiaoDianXuHao_TextChanged for the two break chainages.
    ''' </summary>
    Private Sub CmbDuanLian_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDuanLian.TextChanged
        Dim lngID As Integer
        If CmbDuanLian.Text = "" Then
            lngID = 1
        Else
            lngID = CmbDuanLian.Text
        End If
        If lngID = 1 Then
            BtnDuanLianLast.Enabled = False
        Else
            BtnDuanLianLast.Enabled = True
        End If

        If CmbDuanLian.Items.Count = 0 Then Exit Sub
        Try

            If CurrentWay.DuanLian.Item(lngID) IsNot Nothing Then
                TxtDuanLianLaoZhuangHao.Text = CurrentWay.DuanLian.Item(lngID).LaiZhuangHao
                TxtDuanLianQuZhuangHao.Text = CurrentWay.DuanLian.Item(lngID).QuZhuangHao
            End If
        Catch err As ArgumentException
            TxtDuanLianLaoZhuangHao.Text = ""
            TxtDuanLianQuZhuangHao.Text = ""

        Catch err As IndexOutOfRangeException
            TxtDuanLianLaoZhuangHao.Text = ""
            TxtDuanLianQuZhuangHao.Text = ""
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Removes the last break and its combo item, keeping lngTotalDuanLian equal to the new item
    ''' count plus nothing offered beyond it.
    ''' </summary>
    Private Sub BtnDelLastDuanLian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelLastDuanLian.Click

        If CurrentWay.DuanLian.Count <> 0 Then
            CurrentWay.DuanLian.Delete(CurrentWay.DuanLian.Count)
            CmbDuanLian.Items.Remove(CmbDuanLian.Items.Count)
            CmbDuanLian.Text = CStr(CmbDuanLian.Items.Count)
            lngTotalDuanLian = lngTotalDuanLian - 1
        End If

    End Sub

#End Region

#Region "超高输入"
    ''' <summary>
    ''' Reloads the left superelevation record. In the catch blocks only the chainage and slope
    ''' boxes are cleared.
    ''' </summary>
    Private Sub CmbChaoGaoZuo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbChaoGaoZuo.TextChanged
        Dim lngID As Integer
        If CmbChaoGaoZuo.Text = "" Then
            lngID = 1
        Else
            lngID = CmbChaoGaoZuo.Text
        End If
        If lngID = 1 Then
            BtmChaoGaoZuoLast.Enabled = False
        Else
            BtmChaoGaoZuoLast.Enabled = True
        End If

        If CmbChaoGaoZuo.Items.Count = 0 Then Exit Sub
        Try
            If CurrentWay.ZuoChaoGao.Item(lngID) IsNot Nothing Then
                TxtChaoGaoZuoLiCheng.Text = CurrentWay.ZuoChaoGao.Item(lngID).ZhuangHao
                TxtChaoGaoZuoLuKuan.Text = CurrentWay.ZuoChaoGao.Item(lngID).LuMianKuan
                TxtChaoGaoZuoPoDu.Text = CurrentWay.ZuoChaoGao.Item(lngID).LumianPoDu
            End If
        Catch err As ArgumentException
            TxtChaoGaoZuoLiCheng.Text = ""
            TxtChaoGaoZuoPoDu.Text = ""
        Catch err As IndexOutOfRangeException
            TxtChaoGaoZuoLiCheng.Text = ""
            TxtChaoGaoZuoPoDu.Text = ""
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Validates chainage, width and cross slope in that order. The slope may be negative, and
    ''' IsNumeric accepts a leading sign.
    ''' </summary>
    Private Sub BtmChaoGaoZuoNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmChaoGaoZuoNext.Click
        Dim ChaoGao As ChaoGaoYuanSu
        If Not IsNumeric(TxtChaoGaoZuoLiCheng.Text) Then
            MsgBox("桩号需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtChaoGaoZuoLiCheng.Text = ""
        ElseIf Not IsNumeric(TxtChaoGaoZuoLuKuan.Text) Then
            MsgBox("路面宽需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtChaoGaoZuoLuKuan.Text = ""
        ElseIf Not IsNumeric(TxtChaoGaoZuoPoDu.Text) Then
            MsgBox("横坡需要数值（+/-)!", MsgBoxStyle.Exclamation, "类型错误")
            TxtChaoGaoZuoPoDu.Text = ""
        Else
            ChaoGao = New ChaoGaoYuanSu
            With ChaoGao
                .ID = CInt(CmbChaoGaoZuo.Text)
                .ZhuangHao = CDbl(TxtChaoGaoZuoLiCheng.Text)     '桩号
                .LuMianKuan = CDbl(TxtChaoGaoZuoLuKuan.Text)    '路面宽度
                .LumianPoDu = CDbl(TxtChaoGaoZuoPoDu.Text)      '路面坡度（如果是超高的话，左右一致）
            End With
            If CInt(CmbChaoGaoZuo.Text) = lngtotalZuoChaoGao Then
                CmbChaoGaoZuo.Items.Add(CmbChaoGaoZuo.Items.Count + 1)
                lngtotalZuoChaoGao += 1
            End If
            ' The transition mode is set on the whole ZuoChaoGao collection each time a record is
            ' stored, so the latest radio choice applies to every left record. The same radio
            ' button also drives the right side.
            If RdnXianXingChaoGao.Checked Then
                CurrentWay.ZuoChaoGao.GuoDuFangShi = ChaoGaoFangSi.XianXingChaoGao
            Else
                CurrentWay.ZuoChaoGao.GuoDuFangShi = ChaoGaoFangSi.PaoWuXianChaoGao
            End If
            CurrentWay.ZuoChaoGao.Add(ChaoGao)
            CmbChaoGaoZuo.Text = CStr(CInt(CmbChaoGaoZuo.Text) + 1)

        End If

    End Sub

    Private Sub BtmChaoGaoZuoLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmChaoGaoZuoLast.Click
        ' The Integer result is converted implicitly back to text, which fires
        ' CmbChaoGaoZuo_TextChanged.
        CmbChaoGaoZuo.Text = CInt(CmbChaoGaoZuo.Text) - 1
    End Sub

    Private Sub BtnDelLastZuoChaoGao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelLastZuoChaoGao.Click
        If CurrentWay.ZuoChaoGao.Count <> 0 Then
            CurrentWay.ZuoChaoGao.Delete(CurrentWay.ZuoChaoGao.Count)
            CmbChaoGaoZuo.Items.Remove(CmbChaoGaoZuo.Items.Count)
            CmbChaoGaoZuo.Text = CStr(CmbChaoGaoZuo.Items.Count)
            lngtotalZuoChaoGao = lngtotalZuoChaoGao - 1
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the left-side handler, reading from YouChaoGao.
    ''' </summary>
    Private Sub CmbChaoGaoYou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbChaoGaoYou.TextChanged
        Dim lngID As Integer
        If CmbChaoGaoYou.Text = "" Then
            lngID = 1
        Else
            lngID = CmbChaoGaoYou.Text
        End If
        If lngID = 1 Then
            BtmChaoGaoYouLast.Enabled = False
        Else
            BtmChaoGaoYouLast.Enabled = True
        End If

        If CmbChaoGaoYou.Items.Count = 0 Then Exit Sub
        Try
            If CurrentWay.YouChaoGao.Item(lngID) IsNot Nothing Then
                TxtChaoGaoYouLiCheng.Text = CurrentWay.YouChaoGao.Item(lngID).ZhuangHao
                TxtChaoGaoYouLuKuan.Text = CurrentWay.YouChaoGao.Item(lngID).LuMianKuan
                TxtChaoGaoYouPoDu.Text = CurrentWay.YouChaoGao.Item(lngID).LumianPoDu
            End If
        Catch err As ArgumentException
            TxtChaoGaoYouLiCheng.Text = ""
            TxtChaoGaoYouPoDu.Text = ""
        Catch err As IndexOutOfRangeException
            TxtChaoGaoYouLiCheng.Text = ""
            TxtChaoGaoYouPoDu.Text = ""
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Same as left-side entry, but stored into YouChaoGao with its own counter,
    ''' lngtotalYouChaoGao.
    ''' </summary>
    Private Sub BtmChaoGaoYouNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmChaoGaoYouNext.Click
        Dim ChaoGao As ChaoGaoYuanSu
        If Not IsNumeric(TxtChaoGaoYouLiCheng.Text) Then
            MsgBox("里程需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtChaoGaoYouLiCheng.Text = ""
        ElseIf Not IsNumeric(TxtChaoGaoYouLuKuan.Text) Then
            MsgBox("路面宽需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtChaoGaoYouLuKuan.Text = ""
        ElseIf Not IsNumeric(TxtChaoGaoYouPoDu.Text) Then
            MsgBox("横坡需要数值（+/-)!", MsgBoxStyle.Exclamation, "类型错误")
            TxtChaoGaoYouPoDu.Text = ""
        Else
            ChaoGao = New ChaoGaoYuanSu
            With ChaoGao
                .ID = CInt(CmbChaoGaoYou.Text)
                .ZhuangHao = CDbl(TxtChaoGaoYouLiCheng.Text)     '桩号
                .LuMianKuan = CDbl(TxtChaoGaoYouLuKuan.Text)    '路面宽度
                .LumianPoDu = CDbl(TxtChaoGaoYouPoDu.Text)      '路面坡度（如果是超高的话，左右一致）
            End With
            If CInt(CmbChaoGaoYou.Text) = lngtotalYouChaoGao Then
                CmbChaoGaoYou.Items.Add(CmbChaoGaoYou.Items.Count + 1)
                lngtotalYouChaoGao += 1
            End If
            If RdnXianXingChaoGao.Checked Then
                CurrentWay.YouChaoGao.GuoDuFangShi = ChaoGaoFangSi.XianXingChaoGao
            Else
                CurrentWay.YouChaoGao.GuoDuFangShi = ChaoGaoFangSi.PaoWuXianChaoGao
            End If
            CurrentWay.YouChaoGao.Add(ChaoGao)
            CmbChaoGaoYou.Text = CStr(CInt(CmbChaoGaoYou.Text) + 1)

        End If
    End Sub

    Private Sub BtmChaoGaoYouLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmChaoGaoYouLast.Click
        CmbChaoGaoYou.Text = CInt(CmbChaoGaoYou.Text) - 1
    End Sub

    Private Sub BtnDelLastYouChaoGao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelLastYouChaoGao.Click
        If CurrentWay.YouChaoGao.Count <> 0 Then
            CurrentWay.YouChaoGao.Delete(CurrentWay.YouChaoGao.Count)
            CmbChaoGaoYou.Items.Remove(CmbChaoGaoYou.Items.Count)
            CmbChaoGaoYou.Text = CStr(CmbChaoGaoYou.Items.Count)
            lngtotalYouChaoGao = lngtotalYouChaoGao - 1
        End If
    End Sub

#End Region

#Region "变坡位置输入"

    ''' <summary>
    ''' Either stores the working section CurrentZuoDuanMian as a new left slope-change section, or
    ''' updates the chainage and format of the existing section at the selected index.
    ''' </summary>
    Private Sub BtmZuoBianPoNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmZuoBianPoNext.Click
        Dim lngID As Integer

        If CmbZuoBianPo.Text = "" Then
            lngID = 1
        Else
            lngID = CmbZuoBianPo.Text
        End If

        If Not IsNumeric(TxtZuoBianPoLicheng.Text) Then
            MsgBox("桩号需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtZuoBianPoLicheng.Text = ""
            Exit Sub
        End If
        ' An index past the end means a new section, which must already hold at least one
        ' cross-section point.
        If lngID > CurrentWay.ZuoBianPo.Count Then
            If CurrentZuoDuanMian.DuanMianDian.Count = 0 Then
                MsgBox("不能加入一个断面元素为0的断面", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Unlike the other groups, the combo grows whenever a new section is stored, with no
            ' comparison against lngtotalZuoBianPo.
            CmbZuoBianPo.Items.Add(CmbZuoBianPo.Items.Count + 1)
            lngtotalZuoBianPo += 1
            With CurrentZuoDuanMian
                .ID = lngID
                .ZhuangHao = CDbl(TxtZuoBianPoLicheng.Text)     '桩号
                ' SelectedIndex values 0 to 3 select the four formats. Any other value, such as -1
                ' when nothing is selected, leaves ShuRuGeShi as it was.
                Select Case CmbZuoDuanMiaoGeShi.SelectedIndex
                    Case 0
                        .ShuRuGeShi = DuanMianGeShi.PJueDuiGJueDui
                    Case 1
                        .ShuRuGeShi = DuanMianGeShi.PJueDuiGXiangDui
                    Case 2
                        .ShuRuGeShi = DuanMianGeShi.PXiangDuiGJueDui
                    Case 3
                        .ShuRuGeShi = DuanMianGeShi.PXiangDuiGXiangDui
                    Case Else
                End Select
            End With
            CurrentWay.ZuoBianPo.Add(CurrentZuoDuanMian)
            ' A fresh working object is needed so that points entered next do not alter the
            ' section just stored.
            CurrentZuoDuanMian = New BianPoDuanMian
        Else
            ' An existing section is edited in place through Item. It is refused if its point list
            ' has been emptied.
            If CurrentWay.ZuoBianPo.Item(lngID).DuanMianDian.Count = 0 Then
                MsgBox("不能将当前断面元素全部删完", MsgBoxStyle.Critical)
                Exit Sub
            End If
            With CurrentWay.ZuoBianPo.Item(lngID)
                .ID = lngID
                .ZhuangHao = CDbl(TxtZuoBianPoLicheng.Text)     '桩号
                Select Case CmbZuoDuanMiaoGeShi.SelectedIndex
                    Case 0
                        .ShuRuGeShi = DuanMianGeShi.PJueDuiGJueDui
                    Case 1
                        .ShuRuGeShi = DuanMianGeShi.PJueDuiGXiangDui
                    Case 2
                        .ShuRuGeShi = DuanMianGeShi.PXiangDuiGJueDui
                    Case 3
                        .ShuRuGeShi = DuanMianGeShi.PXiangDuiGXiangDui
                    Case Else

                End Select
            End With
        End If
        ' Resets the point counter to 1 for the next section's points.
        lngtotalZuoPoDuanMianDian = 1
        ' Moving to lngID + 1 fires CmbZuoBianPo_TextChanged. For example, with 2 sections stored,
        ' saving at index 3 appends a section and moves to 4, which shows a blank entry with a
        ' single point 1.
        CmbZuoBianPo.Text = lngID + 1
    End Sub

    Private Sub BtmZuoBianPoLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmZuoBianPoLast.Click
        CmbZuoBianPo.Text = CInt(CmbZuoBianPo.Text) - 1
    End Sub

    ''' <summary>
    ''' For an index beyond the stored sections, it clears the entry and offers only point 1.
    ''' Otherwise it shows the stored chainage and lists that section's point numbers.
    ''' </summary>
    Private Sub CmbZuoBianPo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbZuoBianPo.TextChanged
        Dim lngID2 As Integer
        Dim lngID As Integer
        If CmbZuoBianPo.Text = "" Then
            lngID = 1
        Else
            lngID = CmbZuoBianPo.Text
        End If
        If lngID = 1 Then
            BtmZuoBianPoLast.Enabled = False
        Else
            BtmZuoBianPoLast.Enabled = True
        End If
        ' There is no exception handling here. The Count comparison keeps Item within the stored
        ' range for indexes of 1 or more.
        If lngID > CurrentWay.ZuoBianPo.Count Then
            TxtZuoBianPoLicheng.Text = ""
            CbmZuoBianPoDuanMian.Items.Clear()
            CbmZuoBianPoDuanMian.Items.Add(1)
            CbmZuoBianPoDuanMian.Text = CbmZuoBianPoDuanMian.Items.Count
            TxtZuoPoDuanMianPingJu.Text = ""
            TxtZuoPoDuanMianGaoCha.Text = ""
        Else
            TxtZuoBianPoLicheng.Text = CurrentWay.ZuoBianPo.Item(lngID).ZhuangHao
            CbmZuoBianPoDuanMian.Items.Clear()
            ' Lists point numbers 1 to Count and then selects the last one, e.g. "3" for a section
            ' with three points.
            For lngID2 = 1 To CurrentWay.ZuoBianPo.Item(lngID).DuanMianDian.Count
                CbmZuoBianPoDuanMian.Items.Add(lngID2)
            Next
            CbmZuoBianPoDuanMian.Text = CbmZuoBianPoDuanMian.Items.Count
        End If

    End Sub

#End Region

End Class
End Namespace
