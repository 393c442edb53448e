' Validates the ToolStripTBX_ZhuiPo_* inputs, then walks CustomDataGridView_ZhuiPo row by row,
' reading X, Y and H from columns 1 to 3 and writing two vertical results and one horizontal
' result into columns 4 to 6. For each row, the centre, the a-axis azimuth in radians and the
' measured point go through MainFunctionAndSub.DaDiToSiGong before the formulas run. A separate
' Closing handler offers to save CurrentWay, through a save dialog when it has no Name yet or
' straight to its existing Name otherwise.
Namespace garmeria
Partial Public Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

#Region "委托与事件"
    Private Delegate Sub DaDiToSiGongChengeEventHandler() '大地四公改变事件委托
    Private Delegate Sub NeedZuCeEventHandler()
    Private Delegate Sub DanXianYuanChangedEventHandler()
    Private Delegate Sub NeedCuSiHuanWayEventHandler()
    Private Delegate Sub SuiDongChengedEventHandler()
    Private Delegate Sub StateChengedEventHandler() '本类用户对于本对象的Statechenged事件进行委托
#End Region

#Region "私有的结构体、字段、属性"
    Private Structure SelectedItem
        Dim ItmeName As String
        Dim ItemIdex As Long
        Dim ItemX As Double
        Dim ItemY As Double
    End Structure
#End Region

    ''' <summary>
    ''' Each failed check clears only the offending text box and returns, so the grid is untouched
    ''' until every tool-strip input passes; the texts are then converted to Double implicitly.
    ''' </summary>
    Private Sub ToolStripTBX_ZhuiPo_Cal_Click(sender As Object, e As EventArgs) Handles ToolStripTBX_ZhuiPo_Cal.Click
        If Not IsNumeric(ToolStripTBX_ZhuiPo_YuanXingX.Text) Then
            MsgBox("锥坡中心X坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            ToolStripTBX_ZhuiPo_YuanXingX.Text = ""
            Return
        End If
        If Not IsNumeric(ToolStripTBX_ZhuiPo_YuanXingY.Text) Then
            MsgBox("锥坡中心坐标需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            ToolStripTBX_ZhuiPo_YuanXingY.Text = ""
            Return
        End If
        If Not IsNumeric(ToolStripTBX_ZhuiPo_YuanXingH.Text) Then
            MsgBox("锥坡中心高程需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            ToolStripTBX_ZhuiPo_YuanXingH.Text = ""
            Return
        End If
        If Not IsNumeric(ToolStripTBX_ZhuiPo_ab.Text) Then
            MsgBox("锥坡a、b轴的比值需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            ToolStripTBX_ZhuiPo_ab.Text = ""
            Return
        End If
        If Not IsNumeric(ToolStripTBX_ZhuiPo_am.Text) Then
            MsgBox("锥坡a轴坡度需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            ToolStripTBX_ZhuiPo_am.Text = ""
            Return
        End If
        If (ToolStripTBX_ZhuiPo_am.Text <= 0) Then
            MsgBox("锥坡a轴坡度应大于0", MsgBoxStyle.Exclamation, "值错误")
            ToolStripTBX_ZhuiPo_am.Text = ""
            Return
        End If
        If (ToolStripTBX_ZhuiPo_am.Text <= 0) Then
            MsgBox("锥坡a轴坡度应大于0", MsgBoxStyle.Exclamation, "值错误")
            ToolStripTBX_ZhuiPo_am.Text = ""
            Return
        End If
        If (ToolStripTBX_ZhuiPo_am.Text <= 0) Then
            MsgBox("锥坡a轴坡度应大于0", MsgBoxStyle.Exclamation, "值错误")
            ToolStripTBX_ZhuiPo_am.Text = ""
            Return
        End If
        If Not IsNumeric(ToolStripTBX_ZhuiPo_aDu.Text) Then
            MsgBox("锥坡a轴方位的度傎需要数值", MsgBoxStyle.Exclamation, "类型错误")
            ToolStripTBX_ZhuiPo_aDu.Text = ""
            Return
        End If
        If Not IsNumeric(ToolStripTBX_ZhuiPo_aFen.Text) Then
            MsgBox("锥坡a轴方位的度傎需要数值", MsgBoxStyle.Exclamation, "类型错误")
            ToolStripTBX_ZhuiPo_aFen.Text = ""
            Return
        End If
        If Not IsNumeric(ToolStripTBX_ZhuiPo_aMiao.Text) Then
            MsgBox("锥坡a轴方位的度傎需要数值", MsgBoxStyle.Exclamation, "类型错误")
            ToolStripTBX_ZhuiPo_aMiao.Text = ""
            Return
        End If
        Dim YuanX As Double = ToolStripTBX_ZhuiPo_YuanXingX.Text
        Dim YuanY As Double = ToolStripTBX_ZhuiPo_YuanXingY.Text
        Dim YuanH As Double = ToolStripTBX_ZhuiPo_YuanXingH.Text
        Dim ab As Double = ToolStripTBX_ZhuiPo_ab.Text
        Dim am As Double = ToolStripTBX_ZhuiPo_am.Text
        ' Azimuth in decimal degrees: for 30, 15 and 36 the sum is 30 + 0.25 + 0.01 = 30.26, which
        ' the next line turns into about 0.52814 radians before it is passed on.
        Dim aDu As Double = ToolStripTBX_ZhuiPo_aDu.Text + ToolStripTBX_ZhuiPo_aFen.Text / 60 + ToolStripTBX_ZhuiPo_aMiao.Text / 3600
        aDu = aDu * Math.PI / 180
        Dim i As Integer = 0
        Dim ShiceX As Double
        Dim ShiceY As Double
        Dim ShiceH As Double
        ' The loop stops one row short of Rows.Count, so the grid's last row is never read.
        ' GetEditedFormattedValue also picks up a cell still being edited. A bad cell ends the
        ' loop, but rows above it keep the results already written.
        For i = 0 To CustomDataGridView_ZhuiPo.Rows.Count - 2
            Dim value As String = CustomDataGridView_ZhuiPo.Item(1, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
            If IsNumeric(value) Then
                ShiceX = value
            Else
                MsgBox("第" & i + 1 & "行中，实测点X坐标需要数值", MsgBoxStyle.Critical, "garmeria")
                Return
            End If
            value = CustomDataGridView_ZhuiPo.Item(2, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
            If IsNumeric(value) Then
                ShiceY = value
            Else
                MsgBox("第" & i + 1 & "行中，实测点Y坐标需要数值", MsgBoxStyle.Critical, "garmeria")
                Return
            End If
            value = CustomDataGridView_ZhuiPo.Item(3, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
            If IsNumeric(value) Then
                ShiceH = value
            Else
                MsgBox("第" & i + 1 & "行中，实测点H高程需要数值", MsgBoxStyle.Critical, "garmeria")
                Return
            End If
            ' Only the X and Y of the returned point are used below, as offsets from which both
            ' distances are formed.
            Dim Dian = MainFunctionAndSub.DaDiToSiGong(YuanX, YuanY, aDu, ShiceX, ShiceY)
            ' Worked case: Dian = (3, 4), ab = 1, am = 1.5, YuanH = 10 and ShiceH = 8 give b = 5,
            ' Value1 = 5, Value2 = 1.5, ShuiPinHaiJu = 5 - 2 × 1.5 = 2 and ShuiZhiHaiJu = 8 - (10
            ' - 5/1.5) ≈ 1.333.
            Dim b As Double = (Dian.X ^ 2 + ab ^ 2 * Dian.Y ^ 2) ^ 0.5
            Dim Value1 As Double = (Dian.X ^ 2 + Dian.Y ^ 2) ^ 0.5
            Dim Value2 As Double = Value1 * am / b
            Dim ShuiPinHaiJu As Double = Value1 - (YuanH - ShiceH) * Value2
            Dim ShuiZhiHaiJu As Double = ShiceH - (YuanH - b / am)
            ' The sign picks the column: a non-negative value goes to column 4 and a negative one
            ' to column 5, with "/" in the other, so the worked case writes 1.333 and "/".
            If ShuiZhiHaiJu >= 0 Then
                CustomDataGridView_ZhuiPo.Item(4, i).Value = Math.Round(ShuiZhiHaiJu, 3)
                CustomDataGridView_ZhuiPo.Item(5, i).Value = "/"
            Else
                CustomDataGridView_ZhuiPo.Item(4, i).Value = "/"
                CustomDataGridView_ZhuiPo.Item(5, i).Value = Math.Round(ShuiZhiHaiJu, 3)
            End If
            ' The sign chooses the text prefix and the rounded value is appended; a negative value
            ' keeps its minus sign after the prefix.
            If ShuiPinHaiJu >= 0 Then
                CustomDataGridView_ZhuiPo.Item(6, i).Value = "向中移：" & Math.Round(ShuiPinHaiJu, 3)
            Else
                CustomDataGridView_ZhuiPo.Item(6, i).Value = "反中移：" & Math.Round(ShuiPinHaiJu, 3)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs as the form closes and never cancels the close, so choosing Cancel in either prompt, or
    ''' leaving the save dialog without a name, lets the form close unsaved. MsgBox's OK result
    ''' compares equal to DialogResult.OK.
    ''' </summary>
    Protected Sub closing() Handles MyBase.Closing
        If CurrentWay.Name = "" Then
            Dim State As Integer = MsgBox("你还没有保存当前线路！" & vbCrLf & "要保存：确定" & vbCrLf & "不保存：取消", MsgBoxStyle.Information Or MsgBoxStyle.OkCancel)
            If State = Windows.Forms.DialogResult.OK Then
                Dim SaveWay As New System.Windows.Forms.SaveFileDialog
                SaveWay.Filter = "数据文件  (*.Dat)|*.Dat|文本文件  (*.txt)|*.TXT|CSV(逗号分隔)  (*.Csv)|*.csv|所有文件  (*.* )|*.*"
                SaveWay.ShowDialog()
                Dim Filename As String = SaveWay.FileName
                ' An empty FileName leaves CurrentWay.Name empty and skips SaveWay.
                If Filename = "" Then Return
                ' Name is set before saving, so a later close takes the second branch and saves
                ' straight to this path.
                CurrentWay.Name = Filename
                CurrentWay.SaveWay(CurrentWay.Name)
            End If
        Else
            Dim State As Integer = MsgBox("你修改了当前线路" & vbCrLf & "保存修改：确定" & vbCrLf & "不保存  ：取消", MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, Me.Text)
            If State = Windows.Forms.DialogResult.OK Then
                CurrentWay.SaveWay(CurrentWay.Name)
            End If
        End If
    End Sub

#Region "主要控件的事件"

#End Region

    '路面参数状态栏中的控件
#Region "路面参数状态栏控件事件"
    Private Sub ZuangTaiLan(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdnXianXingJiaoKuan.Click, RdnXianXingChaoGao.Click, RdnZongXingZhuan.Click, RdnGaoCiJiaKuan.Click, RdnNeiBianZhuan.Click, RdnGaoCiChaoGao.Click
    End Sub
#End Region

End Class
End Namespace
