' Event handlers for the plane-alignment page of the road input form. Every radio-button click
' raises NeedCheckFace, and its handler CheckInterface enables, disables or hides panels and
' records the chosen method in CurrentWay. Two record editors work the same way: a Next button
' validates the text boxes, builds a PingJiaoDian or XianYuan, adds it to CurrentWay and advances
' the sequence combo box. That combo box's TextChanged handler then loads the matching record into
' the boxes or blanks them. lngTotalJiaoDian and lngTotalXianYuan count the sequence slots beside
' the combo box items and are changed together with them by the Next and delete buttons.
Imports System.Math
Imports System.Convert
Imports System.Environment
Namespace 公路计算程序
Partial Public Class FrmGongLuInput
    Inherits System.Windows.Forms.Form
    '工作思路：
    '1.输入初始定向，可以和当前计算调换,如果有不是初始化的计算一定要预先定向
    '2.输入计算方式，选择平面还是断链，如果是平面选择方式，可以选择当前计算或者调换，如果是断链不调换
    '3.选择平面方式

    Private Sub CheckInterface() Handles Me.NeedCheckFace
        ' The blocks in this method run top to bottom on every call, and later blocks override
        ' earlier ones. For example, the 线元法 block checks RdnSouDongBianPo, so the 手动变坡 block at
        ' the end also runs in the same pass and disables the road-surface controls again.
        If RdnJiaoDianFa.Checked Then         '交点法
            PnlXianYuan.Enabled = False
            PnlPingJiaoDian.Enabled = True

            RdnZiDongBianPo.Enabled = True
            RdnSouDongBianPo.Enabled = True

            LBILuMianPo.Enabled = True
            TxtLuMianKuan.Enabled = True


            LbiLuMianKuan.Enabled = True
            YaoSuLuMianKuan.Enabled = True

            ' These two radios are enabled and then at once disabled, so under 交点法 they end up
            ' disabled unless the 自动变坡 block further down enables them again.
            RdnZongXingZhuan.Enabled = True
            RdnNeiBianZhuan.Enabled = True
            RdnZongXingZhuan.Enabled = False
            RdnNeiBianZhuan.Enabled = False
            CurrentWay.PinMianFangFa = FangFa.JiaoDian
        End If
        If RdnXianYuanFa.Checked Then       '线元法
            PnlPingJiaoDian.Enabled = False
            PnlXianYuan.Enabled = True
            RdnZiDongBianPo.Enabled = False
            ' Forcing 手动变坡 here lets the last block run in this same call and set
            ' CaoGaoJiSuanFangSi to SouDong.
            RdnSouDongBianPo.Checked = True
            LBILuMianPo.Enabled = False
            TxtLuMianKuan.Enabled = False


            LbiLuMianKuan.Enabled = False
            YaoSuLuMianKuan.Enabled = False

            RdnZongXingZhuan.Enabled = False
            RdnNeiBianZhuan.Enabled = False
            CurrentWay.PinMianFangFa = FangFa.XianYuan
        End If
        ' The four mode blocks only toggle panels; none of them writes to CurrentWay.
        If Rdb3D.Checked Then
            PnlLuMianCanSu.Visible = True
            PnlBianPo.Visible = True
            PlnSuJiaoDian.Enabled = True
            PnlCaoGao.Enabled = True
            PnlJiaKuan.Enabled = True
            PnlCaoGao.Visible = True
            PnlJiaKuan.Visible = True

        End If
        If RdbPingMian.Checked Then
            PnlLuMianCanSu.Visible = False
            PnlBianPo.Visible = False
            PlnSuJiaoDian.Enabled = False
            PnlCaoGao.Enabled = False
            PnlJiaKuan.Enabled = False
            PnlCaoGao.Visible = False
            PnlJiaKuan.Visible = False
        End If
        ' PnlCaoGao.Enabled and PnlJiaKuan.Enabled keep whatever the previous mode set; only
        ' visibility changes here and in the next block.
        If RdbPinMianZhongXin.Checked Then
            PnlLuMianCanSu.Visible = False
            PnlJiaKuan.Visible = False
            PnlBianPo.Visible = False
            PlnSuJiaoDian.Enabled = True
            PnlCaoGao.Visible = False
            PnlJiaKuan.Visible = False
        End If
        If RdbLuXianWaTian.Checked Then
            PnlLuMianCanSu.Visible = False
            PnlBianPo.Visible = False
            PlnSuJiaoDian.Enabled = True
            PnlCaoGao.Visible = False
            PnlJiaKuan.Visible = False
        End If
        ' This runs after the mode blocks, so it shows PnlLuMianCanSu again even if RdbPingMian
        ' has just hidden it.
        If RdnZiDongBianPo.Checked Then   '自动变坡
            PnlLuMianCanSu.Visible = True
            LbiLuMianKuan.Enabled = True
            LBILuMianPo.Enabled = True
            YaoSuLuMianKuan.Enabled = True
            LBILuMianPo.Enabled = True
            TxtLuMianKuan.Enabled = True
            RdnZongXingZhuan.Enabled = True
            RdnNeiBianZhuan.Enabled = True
            Panel2.Enabled = True
            '超高缓和段不能自动计算
            RdnXianXingChaoGao.Checked = True
            ' Unchecking 手动变坡 stops the next block from undoing these settings within the same
            ' call.
            RdnSouDongBianPo.Checked = False
            RdnXianXingChaoGao.Enabled = False
            RdnGaoCiChaoGao.Enabled = False
            '超高缓和段只能直曲线计算
            CurrentWay.PingJiaoDian.CaoGaoJiSuanFangSi = JiSuanFangSi.ZhiDong
        End If
        If RdnSouDongBianPo.Checked Then    '手动变坡
            LbiLuMianKuan.Enabled = False
            LBILuMianPo.Enabled = False
            YaoSuLuMianKuan.Enabled = False
            LBILuMianPo.Enabled = False
            TxtLuMianKuan.Enabled = False
            RdnZongXingZhuan.Enabled = False
            RdnNeiBianZhuan.Enabled = False
            Panel2.Enabled = False
            RdnXianXingChaoGao.Enabled = True
            RdnGaoCiChaoGao.Enabled = True
            CurrentWay.PingJiaoDian.CaoGaoJiSuanFangSi = JiSuanFangSi.SouDong
        End If
    End Sub

    ''' <summary>
    ''' Each radio handler below only raises NeedCheckFace, so all the interface state is recomputed
    ''' in one place by CheckInterface.
    ''' </summary>
    Private Sub RdnJiaoDianFa_Click(sender As Object, e As EventArgs) Handles RdnJiaoDianFa.Click
        RaiseEvent NeedCheckFace()
    End Sub

    Private Sub RdnXianYuanFa_Click(sender As Object, e As EventArgs) Handles RdnXianYuanFa.Click
        RaiseEvent NeedCheckFace()
    End Sub

    Private Sub Rdb3D_Click(sender As Object, e As EventArgs) Handles Rdb3D.Click
        RaiseEvent NeedCheckFace()
    End Sub

    Private Sub RdbPingMian_Click(sender As Object, e As EventArgs) Handles RdbPingMian.Click
        RaiseEvent NeedCheckFace()
    End Sub

    Private Sub RdbPinMianZhongXin_Click(sender As Object, e As EventArgs) Handles RdbPinMianZhongXin.Click
        RaiseEvent NeedCheckFace()
    End Sub

    Private Sub RdbLuXianWaTian_Click(sender As Object, e As EventArgs) Handles RdbLuXianWaTian.Click
        RaiseEvent NeedCheckFace()
    End Sub

    Private Sub RdnZiDongBianPo_Click(sender As Object, e As EventArgs) Handles RdnZiDongBianPo.Click
        RaiseEvent NeedCheckFace()
    End Sub

    Private Sub RdnSouDongBianPo_Click(sender As Object, e As EventArgs) Handles RdnSouDongBianPo.Click
        RaiseEvent NeedCheckFace()
    End Sub

    '==================================================================================>平曲线交点法<==================================================================================

    '添加交点数据
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        ' Each check clears only the failing box and returns, so nothing is added until every
        ' field passes. Later comparisons such as TxtR.Text <= 0 rely on implicit string-to-number
        ' conversion and are reached only after IsNumeric has passed.
        If IsNumeric(textLicheng.Text) = False Then
            MsgBox("桩号需要数值!", vbExclamation, "类型错误")
            textLicheng.Text = ""
            Return
        End If
        If IsNumeric(TxtQidianX.Text) = False Then
            MsgBox("坐标需要数值!", vbExclamation, "类型错误")
            TxtQidianX.Text = ""
            Return
        End If
        If IsNumeric(TxtQidianY.Text) = False Then
            MsgBox("坐标需要数值!", vbExclamation, "类型错误")
            TxtQidianY.Text = ""
            Return
        End If
        If IsNumeric(TxtLs1.Text) = False Then
            MsgBox("第一缓曲长需要数值!", vbExclamation, "类型错误")
            TxtLs1.Text = ""
            Return
        End If
        If IsNumeric(TxtLs2.Text) = False Then
            MsgBox("第二缓曲长需要数值!", vbExclamation, "类型错误")
            TxtLs2.Text = ""
            Return
        End If
        If IsNumeric(TxtR.Text) = False Then
            MsgBox("圆半径需要大于0的数值!", vbExclamation, "类型错误")
            TxtR.Text = ""
            Return
        Else
            If TxtR.Text <= 0 Then
                MsgBox("圆半径需要大于0的数值!", vbExclamation, "类型错误")
                TxtR.Text = ""
                Return
            End If
        End If
        ' An empty 加宽 or 超高 box defaults to "0" instead of failing, so a record can be stored
        ' without them; negative values are rejected below.
        If TxtPinQuanJiaKuan.Text = "" Then
            TxtPinQuanJiaKuan.Text = "0"
        Else
            If IsNumeric(TxtPinQuanJiaKuan.Text) = False Then
                MsgBox("加宽值需要大于0的数值!", vbExclamation, "类型错误")
                TxtPinQuanJiaKuan.Text = ""
                Return
            End If
        End If
        If TxtPinQuanJiaKuan.Text < 0 Then
            MsgBox("加宽值需要大于0的数值!", vbExclamation, "类型错误")
            TxtPinQuanJiaKuan.Text = ""
            Return
        End If

        If TxtPingQuanChaoGao.Text = "" Then
            TxtPingQuanChaoGao.Text = "0"
        Else
            If IsNumeric(TxtPingQuanChaoGao.Text) = False Then
                MsgBox("加宽值需要大于0的数值!", vbExclamation, "类型错误")
                TxtPingQuanChaoGao.Text = ""
                Return
            End If
        End If
        If TxtPingQuanChaoGao.Text < 0 Then
            MsgBox("超高值需要大于0的数值!", vbExclamation, "类型错误")
            TxtPingQuanChaoGao.Text = ""
            Return
        End If

        Dim ppd As New PingJiaoDian
        With ppd
            ' Without a typed name the record is named "JD" plus its sequence number, e.g. "JD5"
            ' for sequence 5.
            If Len(TextJiaoDianMing.Text) = 0 Then
                .JiaoDianHao = "JD" & CmbXuHao.Text
            Else
                .JiaoDianHao = TextJiaoDianMing.Text
            End If

            .ID = CmbXuHao.Text
            .ZhuangHao = textLicheng.Text
            .x = TxtQidianX.Text
            .y = TxtQidianY.Text

            .Ls1 = TxtLs1.Text
            .Ls2 = TxtLs2.Text
            .R = TxtR.Text
            .QuanJiaKuan = TxtPinQuanJiaKuan.Text
            .ChaoGaoHenPo = TxtPingQuanChaoGao.Text
        End With

        ' The combo box grows only when the last slot is being filled. With total 3 and sequence
        ' 3, item 4 is added and the total becomes 4, giving an empty slot for the next entry.
        If CInt(CmbXuHao.Text) = lngTotalJiaoDian Then   '如果添加的记录是最后那个和总记录数相同
            '那么Combox要加1条记录
            CmbXuHao.Items.Add(CmbXuHao.Items.Count + 1)
            '并且lngTotalRecords要加1
            lngTotalJiaoDian += 1
        End If

        CurrentWay.PingJiaoDian.Add(ppd)

        '修改一下序号的值，其他的数据不是在这里改，而是在CmbXuHao的赋值事件中进行
        With CmbXuHao
            ' Changing Text fires CmbXuHao_TextChanged, which loads the stored record for the new
            ' number or blanks the boxes when there is none.
            .Text = CInt(.Text) + 1
        End With
    End Sub

    Private Sub BtnLast_Click(sender As Object, e As EventArgs) Handles BtnLast.Click
        ' This also goes through CmbXuHao_TextChanged. The button is disabled at sequence 1, so
        ' the interface cannot step below 1.
        CmbXuHao.Text = CInt(CmbXuHao.Text) - 1
    End Sub

    '显示交点数据
    Private Sub CmbXuHao_TextChanged(sender As Object, e As EventArgs) Handles CmbXuHao.TextChanged

        Dim lngXuHao As Integer
        ' Empty text is treated as sequence 1; any other text must be numeric for the implicit
        ' conversion to Integer.
        If CmbXuHao.Text = "" Then
            lngXuHao = 1
        Else
            lngXuHao = CmbXuHao.Text
        End If

        '假如当前是第一个记录那么后退按钮就不能显示了，以后随着业务的增加进行后退时要重新计算
        If lngXuHao = 1 Then
            BtnLast.Enabled = False
        Else
            BtnLast.Enabled = True
        End If

        ' With no items there is nothing to load, but the back-button state above has already been
        ' updated.
        If CmbXuHao.Items.Count = 0 Then
            Exit Sub
        End If

        Try
            ' A lookup that raises ArgumentException or IndexOutOfRangeException is treated as an
            ' empty slot: the name gets the default "JD" form and every other box is cleared.
            ' Stored values are shown rounded to 4 decimals, e.g. 1234.56789 shows as 1234.5679.
            If CurrentWay.PingJiaoDian(lngXuHao) IsNot Nothing Then
                TextJiaoDianMing.Text = CurrentWay.PingJiaoDian(lngXuHao).JiaoDianHao
                textLicheng.Text = Math.Round(CurrentWay.PingJiaoDian(lngXuHao).ZhuangHao, 4)
                TxtQidianX.Text = Math.Round(CurrentWay.PingJiaoDian(lngXuHao).x, 4)
                TxtQidianY.Text = Math.Round(CurrentWay.PingJiaoDian(lngXuHao).y, 4)
                TxtLs1.Text = Math.Round(CurrentWay.PingJiaoDian(lngXuHao).Ls1, 4)
                TxtLs2.Text = Math.Round(CurrentWay.PingJiaoDian(lngXuHao).Ls2, 4)
                TxtR.Text = Math.Round(CurrentWay.PingJiaoDian(lngXuHao).R, 4)
                TxtPingQuanChaoGao.Text = Math.Round(CurrentWay.PingJiaoDian(lngXuHao).ChaoGaoHenPo, 4)
                TxtPinQuanJiaKuan.Text = Math.Round(CurrentWay.PingJiaoDian(lngXuHao).QuanJiaKuan, 4)
            End If
        Catch ex As ArgumentException
            TextJiaoDianMing.Text = "JD" & lngXuHao
            textLicheng.Text = ""
            TxtQidianX.Text = ""
            TxtQidianY.Text = ""
            TxtLs1.Text = ""
            TxtLs2.Text = ""
            TxtR.Text = ""
            TxtPingQuanChaoGao.Text = ""
            TxtPinQuanJiaKuan.Text = ""
        Catch ex As IndexOutOfRangeException
            TextJiaoDianMing.Text = "JD" & lngXuHao
            textLicheng.Text = ""
            TxtQidianX.Text = ""
            TxtQidianY.Text = ""
            TxtLs1.Text = ""
            TxtLs2.Text = ""
            TxtR.Text = ""
            TxtPingQuanChaoGao.Text = ""
            TxtPinQuanJiaKuan.Text = ""
        Finally

        End Try
    End Sub

    '删除最后
    Private Sub BtnDelLastPing_Click(sender As Object, e As EventArgs) Handles BtnDelLastPing.Click
        ' An empty collection is left unchanged. Otherwise the record at position Count is
        ' deleted, and the combo item equal to the item count is removed, which is the last item
        ' when the items hold 1..n.
        If CurrentWay.PingJiaoDian.Count() = 0 Then
            Exit Sub
        End If
        CurrentWay.PingJiaoDian.Delete(CInt(CurrentWay.PingJiaoDian.Count()))
        CmbXuHao.Items.Remove(CmbXuHao.Items.Count)
        ' Setting the text reloads the display through CmbXuHao_TextChanged, and the counter is
        ' decremented to stay in step with the items.
        CmbXuHao.Text = CmbXuHao.Items.Count
        lngTotalJiaoDian -= 1
    End Sub

    '==================================================================================>线元<==================================================================================

    '====>下一个线元<====
    Private Sub BtnXianYuanNext_Click(sender As Object, e As EventArgs) Handles BtnXianYuanNext.Click
        ' This uses the same clear-and-exit validation as the 交点 page. Both radii must be non-zero
        ' because their sign gives the side: negative for left and positive for right, as the
        ' message says.
        If IsNumeric(TxtXianYuanQiDianZhuangHao.Text) = False Then
            MsgBox("起点桩号格式不对!", vbExclamation, "类型错误")
            TxtXianYuanQiDianZhuangHao.Text = ""
            Exit Sub
        End If
        If IsNumeric(TxtQiDianFangWei.Text) = False Then
            MsgBox("起点方位角需要数值!", vbExclamation, "类型错误")
            TxtQiDianFangWei.Text = ""
            Exit Sub
        End If
        If IsNumeric(TxtXianYuanZhongR.Text) = False Then
            MsgBox("终点半径需要数值,并且不能为0（左-右+）!", vbExclamation, "类型错误")
            TxtXianYuanZhongR.Text = ""
            Exit Sub
        Else
            If TxtXianYuanZhongR.Text = 0 Then
                MsgBox("终点半径需要数值,并且不能为0（左-右+）!", vbExclamation, "类型错误")
                TxtXianYuanZhongR.Text = ""
                Exit Sub
            End If
        End If
        If IsNumeric(TxtXianyuanQiR.Text) = False Then
            MsgBox("起点半径需要数值,并且不能为0（左-右+）!", vbExclamation, "类型错误")
            TxtXianyuanQiR.Text = ""
            Exit Sub
        Else
            If TxtXianyuanQiR.Text = 0 Then
                MsgBox("起点半径需要数值,并且不能为0（左-右+）!", vbExclamation, "类型错误")
                TxtXianyuanQiR.Text = ""
                Exit Sub
            End If
        End If
        If IsNumeric(TxtXianyuanY.Text) = False Then
            MsgBox("坐标需要数值!", vbExclamation, "类型错误")
            TxtXianyuanY.Text = ""
            Exit Sub
        End If
        If IsNumeric(TxtXianyuanX.Text) = False Then
            MsgBox("坐标需要数值!", vbExclamation, "类型错误")
            TxtXianyuanX.Text = ""
            Exit Sub
        End If
        ' OrElse keeps the < 0 conversion from running on non-numeric text.
        If IsNumeric(TxtXianyuanLs.Text) = False OrElse TxtXianyuanLs.Text < 0 Then
            MsgBox("线元长需要不小于0的值!", vbExclamation, "类型错误")
            TxtXianyuanLs.Text = ""
            Exit Sub
        End If

        Dim xianyuan1 As New XianYuan
        With xianyuan1
            .ID = CmbXianYuanXuHao.Text
            .QiDianZhuangHao = CDbl(TxtXianYuanQiDianZhuangHao.Text)
            ' The azimuth is entered in degrees and stored in radians through DegToRad;
            ' CmbXianYuanXuHao_TextChanged converts it back with RadToDeg for display.
            .QiDianFangWeiHuDu = DegToRad(TxtQiDianFangWei.Text)
            .QiDianX = TxtXianyuanX.Text
            .QiDianY = TxtXianyuanY.Text
            .XianYuanChang = TxtXianyuanLs.Text
            .QiDianQuLvBanJing = TxtXianyuanQiR.Text
            .ZhongDianQulvBanJing = TxtXianYuanZhongR.Text
        End With
        CurrentWay.XianYuan.Add(xianyuan1)
        '1.如果是最后一个，那么向Combox添加一个记录数，并且lngTotalXianYuan加1
        If CLng(CmbXianYuanXuHao.Text) = lngTotalXianYuan Then   '如果添加的记录是最后那个和总记录数相同
            '那么Combox要加1条记录
            CmbXianYuanXuHao.Items.Add(CmbXianYuanXuHao.Items.Count + 1)
            '并且lngTotalRecords要加1
            lngTotalXianYuan += 1
            ' Gaus is called with the element length as the distance, which gives the element's
            ' end point. Its results pre-fill the boxes as the start of the next element: the
            ' station becomes start + length (e.g. 100 + 50 = 150), the azimuth comes from
            ' RightFaxian minus PI/2, the end coordinates become the new start point, and the end
            ' radius becomes the new start radius.
            LiSiLiChengPoint = Gaus(xianyuan1.QiDianX, xianyuan1.QiDianY, xianyuan1.QiDianFangWeiHuDu, xianyuan1.XianYuanChang, xianyuan1.QiDianQuLvBanJing, xianyuan1.ZhongDianQulvBanJing, xianyuan1.XianYuanChang)
            TxtXianYuanQiDianZhuangHao.Text = xianyuan1.QiDianZhuangHao + xianyuan1.XianYuanChang
            TxtQiDianFangWei.Text = RadToDeg(LiSiLiChengPoint.RightFaxian - PI / 2)
            TxtXianyuanX.Text = (LiSiLiChengPoint.x)
            TxtXianyuanY.Text = (LiSiLiChengPoint.y)
            TxtXianyuanQiR.Text = (xianyuan1.ZhongDianQulvBanJing)
        End If
        ' Once the block above has raised the total, this condition is also true, so both blocks
        ' run. Changing the sequence text fires CmbXianYuanXuHao_TextChanged, which may blank the
        ' boxes for the empty slot. Recomputing the end point afterwards restores the pre-filled
        ' values. When the second-to-last slot is being edited, only this block runs.
        If CLng(CmbXianYuanXuHao.Text) = lngTotalXianYuan - 1 Then
            CmbXianYuanXuHao.Text = CInt(CmbXianYuanXuHao.Text) + 1
            LiSiLiChengPoint = Gaus(xianyuan1.QiDianX, xianyuan1.QiDianY, xianyuan1.QiDianFangWeiHuDu, xianyuan1.XianYuanChang, xianyuan1.QiDianQuLvBanJing, xianyuan1.ZhongDianQulvBanJing, xianyuan1.XianYuanChang)
            TxtXianYuanQiDianZhuangHao.Text = xianyuan1.QiDianZhuangHao + xianyuan1.XianYuanChang
            TxtQiDianFangWei.Text = RadToDeg(LiSiLiChengPoint.RightFaxian - PI / 2)
            TxtXianyuanX.Text = (LiSiLiChengPoint.x)
            TxtXianyuanY.Text = (LiSiLiChengPoint.y)
            TxtXianyuanQiR.Text = (xianyuan1.ZhongDianQulvBanJing)
        End If

        '2.如果不是最后一个那么修改一下序号的值，并且要向前更新其他的数据
        If CLng(CmbXianYuanXuHao.Text) <= lngTotalXianYuan - 2 Then
            CmbXianYuanXuHao.Text = xianyuan1.ID + 1
        End If
    End Sub

    '====>加载序号改变时<====
    Private Sub CmbXianYuanXuHao_TextChanged(sender As Object, e As EventArgs) Handles CmbXianYuanXuHao.TextChanged
        Dim strXuhao1 As String = CmbXianYuanXuHao.Text
        Dim lngXuHao As Integer
        ' Sequence handling matches CmbXuHao_TextChanged: empty text means 1, and the back button
        ' is disabled at 1.
        If CmbXianYuanXuHao.Text = "" Then
            lngXuHao = 1
        Else
            lngXuHao = CmbXianYuanXuHao.Text
        End If

        '1.假如当前是第一个记录那么后退按钮就不能显示了，以后随着业务的增加进行后退时要重新计算
        If lngXuHao = 1 Then
            BtnXianYuanLast.Enabled = False
        Else
            BtnXianYuanLast.Enabled = True
        End If

        '2.提取数据
        If CmbXianYuanXuHao.Items.Count = 0 Then
            Exit Sub
        End If
        Try
            ' A failed lookup clears every box; unlike the 交点 page there is no name box to
            ' default. The azimuth is shown in degrees without rounding, and the other values are
            ' rounded to 4 decimals.
            If CurrentWay.XianYuan(lngXuHao) IsNot Nothing Then
                TxtXianYuanQiDianZhuangHao.Text = CurrentWay.XianYuan(lngXuHao).QiDianZhuangHao
                TxtQiDianFangWei.Text = RadToDeg(CurrentWay.XianYuan(lngXuHao).QiDianFangWeiHuDu)
                TxtXianyuanX.Text = Math.Round(CurrentWay.XianYuan(lngXuHao).QiDianX, 4)
                TxtXianyuanY.Text = Math.Round(CurrentWay.XianYuan(lngXuHao).QiDianY, 4)
                TxtXianyuanLs.Text = Math.Round(CurrentWay.XianYuan(lngXuHao).XianYuanChang, 4)
                TxtXianyuanQiR.Text = Math.Round(CurrentWay.XianYuan(lngXuHao).QiDianQuLvBanJing, 4)
                TxtXianYuanZhongR.Text = Math.Round(CurrentWay.XianYuan(lngXuHao).ZhongDianQulvBanJing, 4)
            End If

        Catch ex As ArgumentException
            TxtXianYuanQiDianZhuangHao.Text = ""
            TxtQiDianFangWei.Text = ""
            TxtXianyuanX.Text = ""
            TxtXianyuanY.Text = ""
            TxtXianyuanLs.Text = ""
            TxtXianyuanQiR.Text = ""
            TxtXianYuanZhongR.Text = ""
        Catch ex As IndexOutOfRangeException
            TxtXianYuanQiDianZhuangHao.Text = ""
            TxtQiDianFangWei.Text = ""
            TxtXianyuanX.Text = ""
            TxtXianyuanY.Text = ""
            TxtXianyuanLs.Text = ""
            TxtXianyuanQiR.Text = ""
            TxtXianYuanZhongR.Text = ""
        Finally

        End Try
    End Sub

    '====>上一个线元<====
    Private Sub BtnXianYuanLast_Click(sender As Object, e As EventArgs) Handles BtnXianYuanLast.Click
        ' Reloading happens in CmbXianYuanXuHao_TextChanged. The button is disabled at 1, so the
        ' interface cannot step below it.
        CmbXianYuanXuHao.Text = CInt(CmbXianYuanXuHao.Text) - 1
    End Sub

    '====>删除最后一个线元<====
    Private Sub BtnDelLastXianYuan_Click(sender As Object, e As EventArgs) Handles BtnDelLastXianYuan.Click
        ' This mirrors BtnDelLastPing_Click: it drops the last element, the last combo item and
        ' one from lngTotalXianYuan, then reloads the boxes through the text change.
        If CurrentWay.XianYuan.Count() = 0 Then
            Exit Sub
        End If
        CurrentWay.XianYuan.Delete(CInt(CurrentWay.XianYuan.Count()))
        CmbXianYuanXuHao.Items.Remove(CmbXianYuanXuHao.Items.Count)
        CmbXianYuanXuHao.Text = CmbXianYuanXuHao.Items.Count
        lngTotalXianYuan -= 1
    End Sub
End Class
End Namespace
