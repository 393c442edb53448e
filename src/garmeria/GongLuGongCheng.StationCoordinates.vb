' Converts between road stations and plane coordinates for the rows of TABZuoBiao_DGV, and keeps
' the list of control stations used for stakeout. Both conversion handlers work through
' CurrentWay, convert between chained station and mileage with CurrentWay.DuanLian, and fill the
' coordinate, elevation, direction and location columns. When ZBtoZHNeedFangYang is set, they also
' compute values relative to the station whose X and Y are in ToolStrip1. Toggling that flag
' raises StateChenged, and its handler shows or hides the stakeout toolbar items and grid columns
' 8 and 9. Stations are loaded from a comma-separated file into StationColl and the combo box, or
' added by hand, and are written back when the page loses focus.
Option Explicit On
Imports System.IO
Imports System.Math
Imports Microsoft.Office.Interop

Namespace garmeria
Partial Public Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

#Region "坐标与桩号之间的转换"
    ''' <summary>
    ''' Each row's station (column 1), offset (column 2) and skew angle in degrees (column 3) yield
    ''' X and Y in columns 4 and 5, elevation in column 6 and a direction in column 7. In stakeout
    ''' mode the row also gets columns 8 and 9. A non-numeric cell stops the loop with a message, so
    ''' rows above it keep their new results and rows below are left as they were.
    ''' </summary>
    Private Sub TabZuoBiaoToolBut_ZHtoZB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabZuoBiaoToolBut_ZHtoZB.Click
        '将桩号转换为坐标
        If UpdateJieMian() = False Then Exit Sub
        Dim CurrentLiChengPoint As New LiChengPoint ' 构造当前坐标点
        Dim temp As String
        Dim ZhuangHao As Double
        Dim PianJu As Double
        Dim XieJiaoDu As Double
        Dim jiaodu As ddssmm
        Dim jiaodu2 As ddssmm
        Dim W As String
        Dim ControlPoint(1) As Double
        Dim X0 As Double
        Dim Y0 As Double
        ' The station coordinates are checked once before the loop; a bad value clears that text
        ' box and stops, so no row is changed.
        If ZBtoZHNeedFangYang = True Then
            If Not IsNumeric(ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text) Then
                MsgBox("测站X坐标需要数值!", MsgBoxStyle.Exclamation, Me.Text)
                ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text = ""
                Exit Sub
            End If
            If Not IsNumeric(ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text) Then
                MsgBox("测站Y坐标需要数值!", MsgBoxStyle.Exclamation, Me.Text)
                ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text = ""
                Exit Sub
            End If
            X0 = ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text
            Y0 = ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text

        End If
        ' The upper bound Count - 2 skips the grid's last row, the empty row for new entries; with
        ' three rows present, only indices 0 and 1 are processed.
        For i As Integer = 0 To TABZuoBiao_DGV.Rows.Count - 2
            temp = TABZuoBiao_DGV(1, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
            If IsNumeric(temp) Then
                ZhuangHao = CDbl(temp)
            Else
                MsgBox("第" & CStr(i + 1) & "行中，桩号需要数值", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            temp = TABZuoBiao_DGV(2, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
            If IsNumeric(temp) Then
                PianJu = CDbl(temp)
            Else
                MsgBox("第" & CStr(i + 1) & "行中，距中需要数值", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            temp = TABZuoBiao_DGV(3, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
            If IsNumeric(temp) Then
                ' The angle is typed in degrees and kept in radians, so 90 becomes Pi/2.
                XieJiaoDu = DegToRad(CDbl(temp))
            Else
                MsgBox("第" & CStr(i + 1) & "行中，斜交角度需要数值", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            ' The typed value is a chained station, and every geometry call below takes continuous
            ' mileage, so it is converted through DuanLian first.
            ZhuangHao = CurrentWay.DuanLian.ZhuangHaoToLiCheng(ZhuangHao, "平面线路")
            ' The three mode flags are tested separately, so if more than one is True, each call
            ' runs and the later result replaces CurrentLiChengPoint and column 6.
            If CurrentWay.PinMianJiSuan = True Then
                CurrentLiChengPoint.Licheng = ZhuangHao
                CurrentLiChengPoint.PianJu = PianJu
                CurrentLiChengPoint = CurrentWay.GetWayCoordinates(CurrentLiChengPoint, XieJiaoDu, True)

            End If
            If CurrentWay.PinMianAndCenter = True Then
                CurrentLiChengPoint.Licheng = ZhuangHao
                CurrentLiChengPoint.PianJu = PianJu
                CurrentLiChengPoint = CurrentWay.GetWayCoordinates(CurrentLiChengPoint, XieJiaoDu)
                TABZuoBiao_DGV(6, i).Value = Math.Round(CurrentLiChengPoint.H, 4)
            End If
            If CurrentWay.PinMian3D = True Then
                CurrentLiChengPoint.Licheng = ZhuangHao
                CurrentLiChengPoint.PianJu = PianJu
                CurrentLiChengPoint = CurrentWay.GetWayCoordinates(CurrentLiChengPoint, XieJiaoDu, PianJu)
                TABZuoBiao_DGV(6, i).Value = Math.Round(CurrentLiChengPoint.PianJuH, 4)
            End If
            ' Column 10 is written only for the JiaoDian method; any WeiZhi other than the three
            ' curve parts is labelled as lying on a straight.
            If CurrentWay.PinMianFangFa = FangFa.JiaoDian Then
                Select Case CurrentLiChengPoint.WeiZhi
                    Case LocationOfWay.JieTiQuXian
                        W = "第一缓和曲线"
                    Case LocationOfWay.YuanQuXian
                        W = "圆曲线上"
                    Case LocationOfWay.FanJieTiQuXian
                        W = "第二缓和曲线"
                    Case Else
                        W = "直线上"
                End Select
                TABZuoBiao_DGV(10, i).Value = "位于：" & W
            End If
            TABZuoBiao_DGV(4, i).Value = Math.Round(CurrentLiChengPoint.x, 4)
            TABZuoBiao_DGV(5, i).Value = Math.Round(CurrentLiChengPoint.y, 4)

            ' Pol_rad receives the differences from the station to the computed point and fills
            ' ControlPoint. Element 0 goes to column 8 unchanged, and element 1 is treated as
            ' radians and shown in degrees, minutes and seconds in column 9.
            If ZBtoZHNeedFangYang = True Then
                Pol_rad(CurrentLiChengPoint.x - X0, CurrentLiChengPoint.y - Y0, ControlPoint)
                TABZuoBiao_DGV(8, i).Value = ControlPoint(0)
                jiaodu2 = RadToDuFenMiao(ControlPoint(1))
                TABZuoBiao_DGV(9, i).Value = jiaodu2.du & "º" & jiaodu2.mm & "'" & jiaodu2.ss & "''"
            End If
            ' Column 7 shows RightFaxian minus Pi/2; for RightFaxian = Pi this is Pi/2, shown as
            ' 90º0'0''.
            jiaodu = RadToDuFenMiao(CurrentLiChengPoint.RightFaxian - Pi / 2)
            TABZuoBiao_DGV(7, i).Value = jiaodu.du & "º" & jiaodu.mm & "'" & jiaodu.ss & "''"
        Next

    End Sub
    ''' <summary>
    ''' Reverse conversion: X and Y in columns 4 and 5 give mileage and offset through
    ''' GetWayLiCheng. These are written back as a chained station in column 1 and an offset in
    ''' column 2, and the point is then re-evaluated to fill the elevation, direction, location and
    ''' stakeout columns.
    ''' </summary>
    Private Sub TabZuoBiaoToolBut_ZBtoZH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabZuoBiaoToolBut_ZBtoZH.Click
        If UpdateJieMian() = False Then Exit Sub
        Dim CurrentLiChengPoint As New LiChengPoint
        Dim temp As String
        Dim X, Y, S As Double
        Dim jiaodu As ddssmm

        Dim jiaodu2 As ddssmm
        Dim W As String
        Dim ControlPoint(1) As Double
        Dim X0 As Double
        Dim Y0 As Double
        If ZBtoZHNeedFangYang = True Then
            If Not IsNumeric(ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text) Then
                MsgBox("测站X坐标需要数值!", MsgBoxStyle.Exclamation, Me.Text)
                ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text = ""
                Exit Sub
            End If
            If Not IsNumeric(ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text) Then
                MsgBox("测站Y坐标需要数值!", MsgBoxStyle.Exclamation, Me.Text)
                ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text = ""
                Exit Sub
            End If
            X0 = ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text
            Y0 = ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text
        End If
        For i As Integer = 0 To TABZuoBiao_DGV.Rows.Count - 2
            temp = TABZuoBiao_DGV(4, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
            If IsNumeric(temp) Then
                X = CDbl(temp)
            Else
                MsgBox("第" & CStr(i + 1) & "行中，X坐标需要数值", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            temp = TABZuoBiao_DGV(5, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
            If IsNumeric(temp) Then
                Y = CDbl(temp)
            Else
                MsgBox("第" & CStr(i + 1) & "行中，Y坐标需要数值", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            ' Column 1 is optional here: a numeric value already in it is passed to GetWayLiCheng
            ' as S, otherwise 0 is passed; the cell is then overwritten with the result.
            temp = TABZuoBiao_DGV(1, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
            If IsNumeric(temp) Then
                S = CDbl(temp)
            Else
                S = 0
            End If
            CurrentLiChengPoint = CurrentWay.GetWayLiCheng(X, Y, S)
            TABZuoBiao_DGV(1, i).Value = Math.Round(CurrentWay.DuanLian.LiChengToZhuangHao(CurrentLiChengPoint.Licheng), 4)
            TABZuoBiao_DGV(2, i).Value = Math.Round(CurrentLiChengPoint.PianJu, 4)
            ' A fixed skew of Pi/2 is used for every row, since no skew column is read in this
            ' direction; plane-only mode writes a text note into column 6 instead of an elevation.
            If CurrentWay.PinMianJiSuan = True Then
                CurrentLiChengPoint = CurrentWay.GetWayCoordinates(CurrentLiChengPoint, Math.PI / 2, True)
                TABZuoBiao_DGV(6, i).Value = "没有计算高程"
            End If
            If CurrentWay.PinMianAndCenter = True Then
                CurrentLiChengPoint = CurrentWay.GetWayCoordinates(CurrentLiChengPoint, Math.PI / 2)
                TABZuoBiao_DGV(6, i).Value = Math.Round(CurrentLiChengPoint.H, 4)
            End If
            If CurrentWay.PinMian3D = True Then
                CurrentLiChengPoint = CurrentWay.GetWayCoordinates(CurrentLiChengPoint, Math.PI / 2, CurrentLiChengPoint.PianJu)
                TABZuoBiao_DGV(6, i).Value = Math.Round(CurrentLiChengPoint.PianJuH, 4)
            End If
            If CurrentWay.PinMianFangFa = FangFa.JiaoDian Then
                Select Case CurrentLiChengPoint.WeiZhi
                    Case LocationOfWay.JieTiQuXian
                        W = "第一缓和曲线"
                    Case LocationOfWay.YuanQuXian
                        W = "圆曲线上"
                    Case LocationOfWay.FanJieTiQuXian
                        W = "第二缓和曲线"
                    Case Else
                        W = "直线上"
                End Select
                TABZuoBiao_DGV(10, i).Value = "位于：" & W

            End If
            ' Stakeout here uses the typed X and Y, not coordinates recomputed from the road.
            If ZBtoZHNeedFangYang = True Then
                Pol_rad(X - X0, Y - Y0, ControlPoint)
                TABZuoBiao_DGV(8, i).Value = ControlPoint(0)
                jiaodu2 = RadToDuFenMiao(ControlPoint(1))
                TABZuoBiao_DGV(9, i).Value = jiaodu2.du & "º" & jiaodu2.mm & "'" & jiaodu2.ss & "''"
            End If
            jiaodu = RadToDuFenMiao(CurrentLiChengPoint.RightFaxian - Pi / 2)

            TABZuoBiao_DGV(7, i).Value = jiaodu.du & "º" & jiaodu.mm & "'" & jiaodu.ss & "''"
        Next

    End Sub
    ''' <summary>
    ''' Flips stakeout mode; the visible changes are made by the StateChenged handler, not here.
    ''' </summary>
    Private Sub TabZuoBiaoToolBut_FangYang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabZuoBiaoToolBut_FangYang.Click
        ZBtoZHNeedFangYang = Not ZBtoZHNeedFangYang
        RaiseEvent StateChenged()  '发生状态改变事件
    End Sub

    ''' <summary>
    ''' Every ToolStrip1 item from index 5 to the end is shown or hidden together with columns 8 and
    ''' 9, so any toolbar item placed at index 5 or later follows this switch.
    ''' </summary>
    Private Sub GongLuGongCheng_StateChenged() Handles Me.StateChenged
        If ZBtoZHNeedFangYang = True Then
            TabZuoBiaoToolBut_FangYang.Text = "同时放样"
            TabZuoBiaoToolBut_FangYang.ToolTipText = "现在处于需要放样状态，如不需要放样，请单击该按钮"
            For i As Integer = 5 To ToolStrip1.Items.Count - 1
                ToolStrip1.Items(i).Visible = True
            Next
            TABZuoBiao_DGV.Columns(8).Visible = True
            TABZuoBiao_DGV.Columns(9).Visible = True
        Else
            TabZuoBiaoToolBut_FangYang.Text = "无需放样"
            TabZuoBiaoToolBut_FangYang.ToolTipText = "现在处于不需要放样状态，如需要放样，请单击该按钮"
            For i As Integer = 5 To ToolStrip1.Items.Count - 1
                ToolStrip1.Items(i).Visible = False
            Next
            TABZuoBiao_DGV.Columns(8).Visible = False
            TABZuoBiao_DGV.Columns(9).Visible = False
        End If
        TabZuoBiaoToolBut_FangYang.ForeColor = Color.Crimson
    End Sub

#End Region
#Region "坐标桩号转换中的放样功能"
    ''' <summary>
    ''' Each line is read as index,name,X,Y separated by commas, the same layout
    ''' Page_ZuoBiao_LostFocus writes. The existing stations are cleared first, so a file replaces
    ''' the list rather than extending it.
    ''' </summary>
    Private Sub ToolStripTextBox_ReadPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox_ReadPoint.Click
        Dim openrc As New OpenFileDialog
        openrc.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        Dim i As Long
        openrc.ShowDialog()
        ConPointFileName = openrc.FileName
        ' A cancelled dialog leaves FileName empty; ConPointFileName has already taken that value,
        ' and the station list is left as it was.
        If ConPointFileName = "" Then
            MsgBox("没有读取到任何数据")
            Exit Sub
        End If
        Using file As StreamReader = New StreamReader(ConPointFileName)
            ToolStripComboBoxKongZhiDian.Items.Clear()
            StationColl.Clear()
            Do While Not file.EndOfStream
                i = i + 1
                Dim result As String
                result = file.ReadLine() ' 读出一行数据
                Dim data(3) As String
                ' Split replaces the four-element array from the Dim; a line with fewer than four
                ' fields makes data(3) throw, and the Catch reports it as a format error.
                data = Split(result, ",", -1, CompareMethod.Text)
                Try
                    CurrentSelectStation.ItemIdex = CInt(data(0))
                    CurrentSelectStation.ItmeName = data(1)
                    CurrentSelectStation.ItemX = CDbl(data(2))
                    CurrentSelectStation.ItemY = CDbl(data(3))
                    ' Names are the collection keys, so a repeated name throws and is also
                    ' reported as a bad line.
                    StationColl.Add(CurrentSelectStation, CurrentSelectStation.ItmeName)
                    ToolStripComboBoxKongZhiDian.Items.Add(CurrentSelectStation.ItmeName)
                    ToolStripComboBoxKongZhiDian.Text = CurrentSelectStation.ItmeName
                Catch ex As Exception
                    MsgBox("文件中第" & CStr(i) & "行格式有错", , Me.Text)
                    ' On a bad line, the stations read so far stay in the list, and
                    ' TotalConPointNum is set to their count so the focus-loss save sees no
                    ' change.
                    TotalConPointNum = StationColl.Count
                    Exit Sub
                End Try
            Loop
            file.Close()
            MsgBox("当前文件中数据已读出", MsgBoxStyle.Information, Me.Text)
        End Using
        If ToolStripComboBoxKongZhiDian.Items.Count <> 0 Then
            ' Selecting index 0 raises SelectedIndexChanged, which loads the first station's X and
            ' Y into the toolbar boxes.
            ToolStripComboBoxKongZhiDian.SelectedIndex = 0
        End If

        ' TotalConPointNum records the count as loaded; a later addition makes the counts differ,
        ' which triggers a save.
        TotalConPointNum = StationColl.Count
    End Sub

    Private Sub ToolStripComboBoxKongZhiDian_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBoxKongZhiDian.SelectedIndexChanged
        ' StationColl is a one-based Collection filled in the same order as the combo box, so
        ' combo index n maps to collection item n + 1.
        CurrentSelectStation = StationColl(ToolStripComboBoxKongZhiDian.SelectedIndex + 1)
        ToolStripComboBoxKongZhiDian.Text = CurrentSelectStation.ItmeName
        ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text = CurrentSelectStation.ItemX
        ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text = CurrentSelectStation.ItemY
    End Sub

    ''' <summary>
    ''' Adds the name typed in the combo box and the typed X and Y as a new station, numbered one
    ''' past the current count.
    ''' </summary>
    Private Sub ToolStripTextBox_JiaRu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox_JiaRu.Click
        If ToolStripComboBoxKongZhiDian.Text = "" Then
            MsgBox("请输入测站名", , Me.Text)
            Exit Sub
        End If
        If Not IsNumeric(ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text) Then
            MsgBox("测站X坐标需要数值!", MsgBoxStyle.Exclamation, Me.Text)
            ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text = ""
            Exit Sub
        End If
        If Not IsNumeric(ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text) Then
            MsgBox("测站Y坐标需要数值!", MsgBoxStyle.Exclamation, Me.Text)
            ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text = ""
            Exit Sub
        End If
        CurrentSelectStation.ItemIdex = (StationColl.Count + 1)
        CurrentSelectStation.ItmeName = ToolStripComboBoxKongZhiDian.Text
        CurrentSelectStation.ItemX = ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text
        CurrentSelectStation.ItemY = ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text
        ' A name already in StationColl makes Add throw; the empty Catch then leaves the list and
        ' combo box unchanged and shows no message.
        Try
            StationColl.Add(CurrentSelectStation, CurrentSelectStation.ItmeName)
            ToolStripComboBoxKongZhiDian.Items.Add(CurrentSelectStation.ItmeName)
            ToolStripComboBoxKongZhiDian.Text = CurrentSelectStation.ItmeName
            MsgBox("当前测站点已加入为控制点", , Me.Text)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Saves the station list only when its count differs from TotalConPointNum. Without a file
    ''' name the user is asked for one, and cancelling skips the save.
    ''' </summary>
    Private Sub Page_ZuoBiao_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Page_ZuoBiao.LostFocus
        If TotalConPointNum = StationColl.Count Then Exit Sub
        If ConPointFileName = "" Then
            MsgBox("你还没有指定写入的存盘文件名")
            Dim savefile As New SaveFileDialog
            savefile.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
            savefile.ShowDialog()
            ConPointFileName = savefile.FileName
        End If
        If ConPointFileName = "" Then Exit Sub
        ' Opening a StreamWriter on a path replaces the file's contents; every station is written
        ' in collection order in the index,name,X,Y layout that ToolStripTextBox_ReadPoint_Click
        ' parses.
        Using file As StreamWriter = New StreamWriter(ConPointFileName)
            For i As Integer = 1 To StationColl.Count
                CurrentSelectStation = StationColl(i)
                Dim result As String = CurrentSelectStation.ItemIdex & "," & CurrentSelectStation.ItmeName & "," & CurrentSelectStation.ItemX & "," & CurrentSelectStation.ItemY
                file.WriteLine(result)
            Next
        End Using
    End Sub
#End Region

End Class
End Namespace
