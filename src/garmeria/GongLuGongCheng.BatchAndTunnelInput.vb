' Builds a table of offset-point coordinates at regular intervals between two stations, and
' manages the tunnel cross-section element list. For the point table, values from the toolbar text
' boxes are converted to mileage through CurrentWay.DuanLian, passed through CurrentWay's
' coordinate calls, and written into DataGridView1. For tunnel sections, DongDuanMian is the
' shared element list: reading a file fills both the input grid and the list, while saving first
' rebuilds the list from the grid through SuiDongDuanMian_Read so grid edits are what get written.
' SuiDongInOrCal holds the current mode. The toggle flips it, raises SuiDongChenged to rework the
' toolbar and grids, and then calls HuoDuanMian.
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing.Drawing2D

Namespace garmeria
Partial Public Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

#Region "逐桩号计算、复制、粘贴"
    ''' <summary>
    ''' Validates the toolbar inputs, clears the grid, then steps along the line from the start to
    ''' the end mileage, writing one row per point. The sign of the interval is ignored. Direction
    ''' comes only from comparing the two mileages, so a start above the end walks backwards.
    ''' </summary>
    Private Sub ToolStripButton_PianLianStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_PianLianStart.Click
        If UpdateJieMian() = False Then Exit Sub
        If IsNumeric(ToolStripTbx_StartZhuangHao.Text) = False Then MsgBox("开始桩号需要数值!", MsgBoxStyle.Exclamation, Me.Text) : ToolStripTbx_StartZhuangHao.Text = "" : Exit Sub
        If IsNumeric(ToolStripTbx_EndZhuangHao.Text) = False Then MsgBox("终点桩号需要数值!", MsgBoxStyle.Exclamation, Me.Text) : ToolStripTbx_EndZhuangHao.Text = "" : Exit Sub
        If IsNumeric(ToolStripTbx_PianJu.Text) = False Then MsgBox("偏距需要数值!", MsgBoxStyle.Exclamation, Me.Text) : ToolStripTbx_PianJu.Text = "" : Exit Sub
        If IsNumeric(ToolStripTbx_JianJu.Text) = False Then MsgBox("偏距需要数值!", MsgBoxStyle.Exclamation, Me.Text) : ToolStripTbx_JianJu.Text = "" : Exit Sub
        ' A zero interval would never move Current, so neither loop could reach the end mileage;
        ' it is rejected before any rows are touched.
        If Math.Abs(CDbl(ToolStripTbx_JianJu.Text)) = 0 Then MsgBox("间距为0，不可能计算到结束桩号，请重新输入", MsgBoxStyle.Information) : Exit Sub
        If ToolStripTbx_StartZhuangHao.Text < CurrentWay.QiZhuangHao Or ToolStripTbx_StartZhuangHao.Text > CurrentWay.ZhongZhuangHao Then MsgBox("计算桩号不在线路范围内", MsgBoxStyle.Critical) : Exit Sub
        If ToolStripTbx_EndZhuangHao.Text < CurrentWay.QiZhuangHao Or ToolStripTbx_EndZhuangHao.Text > CurrentWay.ZhongZhuangHao Then MsgBox("计算桩号不在线路范围内", MsgBoxStyle.Critical) : Exit Sub

        ' Removes rows from the second-to-last upward, leaving the final row in place. With
        ' user-added rows enabled, that final row is the new-row placeholder, and each later
        ' Rows.Add inserts ahead of it, so index RowsCurrent - 1 is the row just added.
        Do While DataGridView1.Rows.Count <> 1
            DataGridView1.Rows.Remove(DataGridView1.Rows(DataGridView1.Rows.Count - 2))
        Loop
        ' Stepping is done on mileage rather than on station text. Each point's station is
        ' converted back through LiChengToZhuangHao when its row is written.
        Dim StartLicheng As Double = CurrentWay.DuanLian.ZhuangHaoToLiCheng(ToolStripTbx_StartZhuangHao.Text, "平曲线")
        Dim EndLiCheng As Double = CurrentWay.DuanLian.ZhuangHaoToLiCheng(ToolStripTbx_EndZhuangHao.Text, "平曲线")

        Dim jianju As Double = Math.Abs(CDbl(ToolStripTbx_JianJu.Text))
        ' Assigned by implicit conversion from the text; the numeric check above is what keeps
        ' this from throwing.
        Dim PianJu As Double = ToolStripTbx_PianJu.Text

        Dim Current As Double

        ' Serial number shown in column 0, one more than the grid row index it writes to.
        Dim RowsCurrent As Integer = 1
        ToolStripProgressBar1.Visible = True
        If StartLicheng <= EndLiCheng Then
            Current = StartLicheng
            ' ProgressBar limits and Value are Integer, so the Double mileages are rounded here,
            ' e.g. a mileage of 1234.6 becomes 1235.
            ToolStripProgressBar1.Maximum = EndLiCheng
            ToolStripProgressBar1.Minimum = StartLicheng
            Do While Current <= EndLiCheng
                ToolStripProgressBar1.Value = Current

                Dim LiChengPt As New LiChengPoint
                LiChengPt.Licheng = Current
                LiChengPt.PianJu = PianJu

                ' Each flag picks a way of computing the point, and each call passes Math.PI / 2
                ' as the angle argument. If more than one flag is set, later calls overwrite the
                ' point. In the PinMianAndCenter case, H is copied into PianJuH so column 5 shows
                ' that elevation.
                If CurrentWay.PinMianJiSuan Then LiChengPt = CurrentWay.GetWayCoordinates(LiChengPt, Math.PI / 2, True)
                If CurrentWay.PinMianAndCenter Then LiChengPt = CurrentWay.GetWayCoordinates(LiChengPt, Math.PI / 2) : LiChengPt.PianJuH = LiChengPt.H
                If CurrentWay.PinMian3D Then LiChengPt = CurrentWay.GetWayCoordinates(LiChengPt, Math.PI / 2, PianJu)

                DataGridView1.Rows.Add()
                DataGridView1(0, RowsCurrent - 1).Value = RowsCurrent
                DataGridView1(1, RowsCurrent - 1).Value = CurrentWay.DuanLian.LiChengToZhuangHao(LiChengPt.Licheng)
                DataGridView1(2, RowsCurrent - 1).Value = PianJu
                DataGridView1(3, RowsCurrent - 1).Value = LiChengPt.x
                DataGridView1(4, RowsCurrent - 1).Value = LiChengPt.y
                DataGridView1(5, RowsCurrent - 1).Value = Math.Round(LiChengPt.PianJuH, 4)
                ' Column 6 shows RightFaxian less a quarter turn, in degrees, minutes and seconds;
                ' for example, a RightFaxian of π passes π/2 to RadToDuFenMiao.
                Dim DuFenMiao As DdSsMm = RadToDuFenMiao(LiChengPt.RightFaxian - Math.PI / 2)
                DataGridView1(6, RowsCurrent - 1).Value = DuFenMiao.du & "º" & DuFenMiao.mm & "'" & DuFenMiao.ss & "''"
                ' Position text is filled only for the intersection-point method. WeiZhi values 1
                ' to 3 name the first transition, circular curve and second transition; any other
                ' value is reported as lying on a straight.
                If CurrentWay.PinMianFangFa = FangFa.JiaoDian Then
                    Dim WeiZhiName As String
                    Select Case LiChengPt.WeiZhi
                        Case 1
                            WeiZhiName = "第一缓和曲线"
                        Case 2
                            WeiZhiName = "圆曲线上"
                        Case 3
                            WeiZhiName = "第二缓和曲线"
                        Case Else
                            WeiZhiName = "直线上"
                    End Select
                    DataGridView1(7, RowsCurrent - 1).Value = "位于：" & WeiZhiName
                End If
                RowsCurrent += 1
                Current += jianju
            Loop
        Else
            Current = StartLicheng
            ' In the descending case, progress is measured as the distance covered from the start.
            ' For example, start 500 and end 300 give a Maximum of 200, and at Current 450 the
            ' Value is 50.
            ToolStripProgressBar1.Maximum = StartLicheng - EndLiCheng
            ToolStripProgressBar1.Minimum = 0
            ' Steps down by jianju and stops once below EndLiCheng. The end point is included only
            ' when the span is a whole number of intervals: 500 down to 300 by 30 ends at 320. The
            ' ascending loop behaves the same way.
            Do While Current >= EndLiCheng
                ToolStripProgressBar1.Value = StartLicheng - Current

                Dim LiChengPt As New LiChengPoint
                LiChengPt.Licheng = Current
                LiChengPt.PianJu = PianJu

                If CurrentWay.PinMianJiSuan Then LiChengPt = CurrentWay.GetWayCoordinates(LiChengPt, Math.PI / 2, True)
                If CurrentWay.PinMianAndCenter Then LiChengPt = CurrentWay.GetWayCoordinates(LiChengPt, Math.PI / 2) : LiChengPt.PianJuH = LiChengPt.H
                If CurrentWay.PinMian3D Then LiChengPt = CurrentWay.GetWayCoordinates(LiChengPt, Math.PI / 2, PianJu)

                DataGridView1.Rows.Add()
                DataGridView1(0, RowsCurrent - 1).Value = RowsCurrent
                DataGridView1(1, RowsCurrent - 1).Value = CurrentWay.DuanLian.LiChengToZhuangHao(LiChengPt.Licheng)
                DataGridView1(2, RowsCurrent - 1).Value = PianJu
                DataGridView1(3, RowsCurrent - 1).Value = LiChengPt.x
                DataGridView1(4, RowsCurrent - 1).Value = LiChengPt.y
                DataGridView1(5, RowsCurrent - 1).Value = Math.Round(LiChengPt.PianJuH, 4)
                Dim DuFenMiao As DdSsMm = RadToDuFenMiao(LiChengPt.RightFaxian - Math.PI / 2)
                DataGridView1(6, RowsCurrent - 1).Value = DuFenMiao.du & "º" & DuFenMiao.mm & "'" & DuFenMiao.ss & "''"
                If CurrentWay.PinMianFangFa = FangFa.JiaoDian Then
                    Dim WeiZhiName As String
                    Select Case LiChengPt.WeiZhi
                        Case 1
                            WeiZhiName = "第一缓和曲线"
                        Case 2
                            WeiZhiName = "圆曲线上"
                        Case 3
                            WeiZhiName = "第二缓和曲线"
                        Case Else
                            WeiZhiName = "直线上"
                    End Select
                    DataGridView1(7, RowsCurrent - 1).Value = "位于：" & WeiZhiName
                End If

                RowsCurrent += 1
                Current -= jianju
            Loop
        End If
        ToolStripProgressBar1.Visible = False
        Me.DataGridView1.CreateControl()

    End Sub



#End Region

#Region "隧道断面"
    ''' <summary>
    ''' The event handler reworks the UI for the new mode before HuoDuanMian runs.
    ''' </summary>
    Private Sub ToolStripSuiDong_InputOrCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSuiDong_InputOrCal.Click
        SuiDongInOrCal = Not SuiDongInOrCal
        RaiseEvent SuiDongChenged()
        HuoDuanMian()
    End Sub

    ''' <summary>
    ''' Shows either the output grid together with toolbar items from index 6 onward, or the input
    ''' grid together with items 1 to 4. Items are chosen by position in ToolStripSuiDong, so
    ''' reordering the toolbar changes what is shown or hidden.
    ''' </summary>
    Private Sub GongLuGongCheng_SuiDongChenged() Handles Me.SuiDongChenged
        Dim i As Integer
        Select Case SuiDongInOrCal
            Case True
                ToolStripSuiDong_InputOrCal.Text = "计算状态"
                ToolStripSuiDong_InputOrCal.ToolTipText = "现在是在计算断面的界面，要输入请点击转换到输入界面"
                For i = 6 To ToolStripSuiDong.Items.Count - 1
                    ToolStripSuiDong.Items(i).Visible = True
                Next
                ToolStripSuiDong.Items(1).Visible = False
                ToolStripSuiDong.Items(2).Visible = False
                ToolStripSuiDong.Items(3).Visible = False
                ToolStripSuiDong.Items(4).Visible = False
                Me.CustomDataGridView_suiDongOutput.Visible = True
                Me.CustomDataGridView_suiDongOutput.Dock = DockStyle.Fill
                Me.CustomDataGridView_suiDongInput.Visible = False
                ' Setting the index to 0 can raise SelectedIndexChanged, which hides items 8 to 10
                ' and output columns 6 to 8. The explicit lines that follow cover the case where
                ' the index was already 0 and no event fires.
                ToolStripSuiDong_selectXianLu.SelectedIndex = 0
                ToolStripSuiDong.Items(8).Visible = False
                ToolStripSuiDong.Items(9).Visible = False
                ToolStripSuiDong.Items(10).Visible = False
            Case False
                ToolStripSuiDong_InputOrCal.Text = "输入状态"
                ToolStripSuiDong_InputOrCal.ToolTipText = "现在是在输入断面的界面，要计算请点击转换到计算界面"
                For i = 6 To ToolStripSuiDong.Items.Count - 1
                    ToolStripSuiDong.Items(i).Visible = False
                Next
                For i = 1 To 5
                    ToolStripSuiDong.Items(1).Visible = True
                Next
                ToolStripSuiDong.Items(1).Visible = True
                ToolStripSuiDong.Items(2).Visible = True
                ToolStripSuiDong.Items(3).Visible = True
                ToolStripSuiDong.Items(4).Visible = True

                Me.CustomDataGridView_suiDongInput.Visible = True
                Me.CustomDataGridView_suiDongInput.Dock = DockStyle.Fill
                Me.CustomDataGridView_suiDongOutput.Visible = False
        End Select
        ' Column visibility is re-synced to the route selector only in calculation mode; input
        ' mode leaves the output columns as they were.
        If SuiDongInOrCal = True Then
            If ToolStripSuiDong_selectXianLu.SelectedIndex = 0 Then
                Me.CustomDataGridView_suiDongOutput.Columns(6).Visible = False
                Me.CustomDataGridView_suiDongOutput.Columns(7).Visible = False
                Me.CustomDataGridView_suiDongOutput.Columns(8).Visible = False
            End If
            If ToolStripSuiDong_selectXianLu.SelectedIndex = 1 Then
                Me.CustomDataGridView_suiDongOutput.Columns(6).Visible = True
                Me.CustomDataGridView_suiDongOutput.Columns(7).Visible = True
                Me.CustomDataGridView_suiDongOutput.Columns(8).Visible = True
            End If
        End If
        ToolStripSuiDong_InputOrCal.ForeColor = Drawing.Color.Crimson
    End Sub

    ''' <summary>
    ''' Index 0 hides and index 1 shows output columns 6 to 8 and toolbar items 8 to 10. Other
    ''' indices, and input mode, leave them unchanged.
    ''' </summary>
    Private Sub ToolStripSuiDong_selectXianLu_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSuiDong_selectXianLu.SelectedIndexChanged
        If SuiDongInOrCal = True Then
            If ToolStripSuiDong_selectXianLu.SelectedIndex = 0 Then
                Me.CustomDataGridView_suiDongOutput.Columns(6).Visible = False
                Me.CustomDataGridView_suiDongOutput.Columns(7).Visible = False
                Me.CustomDataGridView_suiDongOutput.Columns(8).Visible = False
                ToolStripSuiDong.Items(8).Visible = False
                ToolStripSuiDong.Items(9).Visible = False
                ToolStripSuiDong.Items(10).Visible = False
            End If
            If ToolStripSuiDong_selectXianLu.SelectedIndex = 1 Then
                ToolStripSuiDong.Items(8).Visible = True
                ToolStripSuiDong.Items(9).Visible = True
                ToolStripSuiDong.Items(10).Visible = True
                Me.CustomDataGridView_suiDongOutput.Columns(6).Visible = True
                Me.CustomDataGridView_suiDongOutput.Columns(7).Visible = True
                Me.CustomDataGridView_suiDongOutput.Columns(8).Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Expected file layout: the first line holds a count N, followed by N lines of seven
    ''' comma-separated fields: ID, X, Y, azimuth in radians, start radius, end radius and length.
    ''' The grid displays the azimuth in degrees via RadToDeg.
    ''' </summary>
    Private Sub ToolStripSuiDong_ReadDuanMian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSuiDong_ReadDuanMian.Click
        Dim Obj As New OpenFileDialog()
        Obj.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        Obj.ShowDialog()
        Dim FileString As String = Obj.FileName
        ' A cancelled dialog leaves FileName empty, so nothing is cleared or read.
        If FileString = "" Then MsgBox("没有读取到任何数据", MsgBoxStyle.OkOnly, Me.Text) : Exit Sub

        ' The grid is cleared before reading. On a bad line, the grid and DongDuanMian keep only
        ' the elements before it and HuoDuanMian is not called; the Using block still disposes the
        ' reader on Exit Sub.
        Me.CustomDataGridView_suiDongInput.Rows.Clear()
        Using g3 As StreamReader = New StreamReader(FileString)
            Dim i As Long
            i += 1
            Dim Num As Long
            Try
                Num = g3.ReadLine
            Catch ex As Exception
                MsgBox("文件中第" & i & "行格式有错", MsgBoxStyle.OkOnly, Me.Text) : Exit Sub
            End Try
            ' A count of zero or less leaves DongDuanMian untouched, even though the grid has
            ' already been emptied.
            If Num > 0 Then
                DongDuanMian.Clear()
                Dim Data As String = ""
                For j As Integer = 1 To Num
                    Dim xy As New XianYuan
                    Data = g3.ReadLine
                    Dim Values(6) As String
                    ' A line with fewer than seven fields makes a later Values index throw, which
                    ' is caught below and reported as a format error for that line. Fields beyond
                    ' the seventh are ignored.
                    Values = Split(Data, ",", -1, CompareMethod.Text)
                    i += 1
                    Try
                        With xy
                            .ID = CInt(Values(0))
                            .QiDianX = CDbl(Values(1))
                            .QiDianY = CDbl(Values(2))
                            .QiDianFangWeiHuDu = CDbl(Values(3))
                            .QiDianQuLvBanJing = CDbl(Values(4))
                            .ZhongDianQulvBanJing = CDbl(Values(5))
                            .XianYuanChang = CDbl(Values(6))
                            Me.CustomDataGridView_suiDongInput.Rows.Add()
                            CustomDataGridView_suiDongInput(0, j - 1).Value = .ID
                            CustomDataGridView_suiDongInput(1, j - 1).Value = .QiDianX
                            CustomDataGridView_suiDongInput(2, j - 1).Value = .QiDianY
                            CustomDataGridView_suiDongInput(3, j - 1).Value = RadToDeg(.QiDianFangWeiHuDu)
                            CustomDataGridView_suiDongInput(4, j - 1).Value = .QiDianQuLvBanJing
                            CustomDataGridView_suiDongInput(5, j - 1).Value = .ZhongDianQulvBanJing
                            CustomDataGridView_suiDongInput(6, j - 1).Value = .XianYuanChang
                        End With
                        DongDuanMian.Add(xy)
                    Catch ex As Exception
                        MsgBox("文件中第" & i & "行格式有错", MsgBoxStyle.OkOnly, Me.Text) : Exit Sub
                    End Try
                Next
            End If
            g3.Close()
        End Using
        HuoDuanMian()
    End Sub

    ''' <summary>
    ''' Rebuilds DongDuanMian from the grid before asking for a file. If a cell fails to parse
    ''' there, the list holds only the rows before the bad one, and those rows are what gets
    ''' written. Output uses the same layout the reader expects, with the azimuth in radians.
    ''' </summary>
    Private Sub ToolStripSuiDong_SsaveDuanMian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSuiDong_SsaveDuanMian.Click
        SuiDongDuanMian_Read(DongDuanMian)
        Dim Obj As New SaveFileDialog()
        Obj.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        Obj.ShowDialog()
        Dim FileString As String = Obj.FileName
        ' On cancel nothing is written, but DongDuanMian has already been rebuilt from the grid.
        If FileString = "" Then Exit Sub
        Using g3 As StreamWriter = New StreamWriter(FileString)
            If DongDuanMian.Count() > 0 Then
                g3.WriteLine(DongDuanMian.Count())
                For j As Long = 1 To DongDuanMian.Count()
                    Dim xy As XianYuan = DongDuanMian.Item(j)
                    With xy
                        Dim content As String = .ID & "," & .QiDianX & "," & .QiDianY & "," & .QiDianFangWeiHuDu & "," & .QiDianQuLvBanJing & "," & .ZhongDianQulvBanJing & "," & .XianYuanChang
                        g3.WriteLine(content)
                    End With
                Next
                MsgBox("设计断面数据已保存", MsgBoxStyle.Information)
            Else
                MsgBox("当前表中无断面元素，没有数据写入文件中", MsgBoxStyle.Information)
            End If
            g3.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Rebuilds the given list from the input grid, skipping the final row, and numbers IDs from 1
    ''' in row order whatever column 0 holds. Azimuths are typed in degrees and stored in radians
    ''' via DegToRad, matching what the file reader displays.
    ''' </summary>
    Private Sub SuiDongDuanMian_Read(ByRef CuLiXianYuanLine As XianYuanLineWay)
        ' With fewer than two rows, this returns before Clear, so the list keeps its previous
        ' elements.
        If Me.CustomDataGridView_suiDongInput.RowCount < 2 Then Exit Sub
        CuLiXianYuanLine.Clear()
        For i As Integer = 0 To Me.CustomDataGridView_suiDongInput.RowCount - 2
            Dim xy As New XianYuan
            With xy
                .ID = i + 1


                ' GetEditedFormattedValue returns a cell's pending edited text, so a value still
                ' being typed is read rather than the last committed one.
                Dim t As String = Me.CustomDataGridView_suiDongInput.Item(1, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(t) = True Then
                    .QiDianX = CDbl(t)
                Else
                    ' On the first non-numeric cell, reports the 1-based row and exits. The list
                    ' has already been cleared and keeps only earlier rows; the current element is
                    ' not added.
                    MsgBox("第" & i + 1 & "行中，起点X,需要数值", MsgBoxStyle.Critical, Me.Text) : Exit Sub
                End If

                t = Me.CustomDataGridView_suiDongInput.Item(2, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(t) = True Then
                    .QiDianY = CDbl(t)
                Else
                    MsgBox("第" & i + 1 & "行中，起点Y,需要数值", MsgBoxStyle.Critical, Me.Text) : Exit Sub
                End If

                t = Me.CustomDataGridView_suiDongInput.Item(3, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(t) = True Then
                    .QiDianFangWeiHuDu = DegToRad(CDbl(t))
                Else
                    MsgBox("第" & i + 1 & "行中，起点方位,需要数值", MsgBoxStyle.Critical, Me.Text) : Exit Sub
                End If

                t = Me.CustomDataGridView_suiDongInput.Item(4, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(t) = True Then
                    .QiDianQuLvBanJing = CDbl(t)
                Else
                    MsgBox("第" & i + 1 & "行中，起点半径,需要数值", MsgBoxStyle.Critical, Me.Text) : Exit Sub
                End If

                t = Me.CustomDataGridView_suiDongInput.Item(5, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(t) = True Then
                    .ZhongDianQulvBanJing = CDbl(t)
                Else
                    MsgBox("第" & i + 1 & "行中，终点半径,需要数值", MsgBoxStyle.Critical, Me.Text) : Exit Sub
                End If

                t = Me.CustomDataGridView_suiDongInput.Item(6, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(t) = True Then
                    .XianYuanChang = CDbl(t)
                Else
                    MsgBox("第" & i + 1 & "行中，线元长,需要数值", MsgBoxStyle.Critical, Me.Text) : Exit Sub
                End If

            End With
            ' Reached only after all six fields of the row have parsed.
            CuLiXianYuanLine.Add(xy)
        Next

    End Sub


#End Region

End Class
End Namespace
