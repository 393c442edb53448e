' Handles the form's save, save-as, about and help menu items, numbers new grid rows, and rebuilds
' the alignment, vertical-curve, superelevation and left-slope lists of CurrentWay from the data
' grids. The grid readers are all wired to the form's NeedCuSiHuanWay event, and each one clears
' its target collection on CurrentWay before refilling it row by row. Every reader stops at the
' first cell that is not numeric, so the collection then holds only the rows read before that
' cell. Both save handlers call UpdateJieMian before writing and treat an empty file name from
' GetSaveFileName as a cancel.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports System.Windows.Forms.Control
Namespace garmeria

Partial Public Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    '下拉菜单栏
    Private Sub ToolSaveCurrentWay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolSaveCurrentWay.Click, SaveCurrentWayToolStrip.Click
        ' Called before either branch, so a first save and a repeat save both run it before
        ' SaveWay.
        UpdateJieMian()

        ' An empty Name means the way has no file yet, so the user is asked for one; otherwise it
        ' is saved again under the stored name without a prompt.
        If CurrentWay.Name = "" Then
            Dim saveFile As New SaveFileDialog

            Dim strFileName As String = GetSaveFileName("保存为")
            ' An empty result from GetSaveFileName is a cancel: Name, the file and the window
            ' title all stay as they were.
            If strFileName = "" Then
                Exit Sub
            Else
                CurrentWay.Name = strFileName
                CurrentWay.SaveWay(CurrentWay.Name)
                ' The title shows the chosen name after a fixed prefix; a name of "a.way" gives
                ' "garmeria-a.way".
                Me.Text = "garmeria-" & CurrentWay.Name
            End If
        Else
            CurrentWay.SaveWay(CurrentWay.Name)
        End If
    End Sub

    ''' <summary>
    ''' Save As always prompts, even when CurrentWay already has a name; cancelling keeps the old
    ''' name.
    ''' </summary>
    Private Sub ToolSaveAsCurrentWay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolSaveAsCurrentWay.Click
        UpdateJieMian()
        Dim strFileName As String = GetSaveFileName("另存为")
        If strFileName = "" Then
            Exit Sub
        Else
            CurrentWay.Name = strFileName
            ' Unlike the plain save path, this calls SaveWay with no argument after Name has been
            ' changed on the line above.
            CurrentWay.SaveWay()
            Me.Text = "garmeria-" & CurrentWay.Name
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Panel1 of the About form is hidden each time before the form is shown modally.
        AboutMe.Panel1.Visible = False
        AboutMe.ShowDialog()
    End Sub

    Private Sub MainHelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MainHelpToolStripMenuItem.Click, HelpToolStripButton1.Click
        ' The help file is looked up in the application's own directory, not the current working
        ' directory.
        Dim FilePath As String = My.Application.Info.DirectoryPath & "\garmeria.chm"
        Try
            ' Process.Start opens the file with its associated program; a missing file or a
            ' missing handler raises an exception that the Catch below shows as an information
            ' message.
            Dim pid As Integer = Process.Start(FilePath).Id
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation)
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves all thirteen grids and writes a 1-based row number into column 0; a row
    ''' added at RowIndex 4 shows 5. When several rows arrive in one event, only the first, at
    ''' e.RowIndex, is numbered here.
    ''' </summary>
    Private Sub DataGridViewAddRow(ByVal sender As DataGridView, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles CustomDataGridView_DaDiToSiGong.RowsAdded, CustomDataGridView_suiDongOutput.RowsAdded, CustomDataGridView_suiDongInput.RowsAdded, CustomDGV_ZuoBianPo.RowsAdded, CustomDGV_YouBianPo.RowsAdded, DGV_SuQuXian.RowsAdded, DGV_PingJiaoDian.RowsAdded, DGV_XianYuan.RowsAdded, DGV_ZuoChaoGao.RowsAdded, DGV_YouChaoGao.RowsAdded, DGV_DuanLian.RowsAdded, TABZuoBiao_DGV.RowsAdded, DataGridView1.RowsAdded
        sender.Item(0, e.RowIndex).Value = e.RowIndex + 1
    End Sub
    Private Sub DGV_PingJiaoDian_Read() Handles Me.NeedCuSiHuanWay
        ' With two rows or fewer the reader returns before Clear, so the list already on
        ' CurrentWay is kept unchanged.
        If DGV_PingJiaoDian.RowCount <= 2 Then
            Exit Sub
        End If
        Dim strText As String
        Dim PJD As PingJiaoDian
        ' The list is emptied first; an early Exit Sub below therefore leaves only the rows
        ' already read, not the old data.
        CurrentWay.PingJiaoDian.Clear()
        ' The loop stops at RowCount - 2, leaving out the grid's last row (the row for new entries
        ' when the grid allows adding rows).
        For i As Integer = 0 To (DGV_PingJiaoDian.RowCount - 2)
            PJD = New PingJiaoDian
            With PJD
                .ID = i + 1
                ' GetEditedFormattedValue takes the row index and returns the value as currently
                ' edited, so a cell still being typed in is read too.
                .JiaoDianHao = DGV_PingJiaoDian.Item(1, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                '检测是否为空交点名
                If .JiaoDianHao = "" Then
                    ' An empty intersection name only shows a warning (style 64, information icon)
                    ' and reading continues; numeric failures below use style 16 and stop.
                    MsgBox("第" & CStr(i + 1) & "行中，交点名为空", 0 + 64 + 0, Me.Text)
                End If

                strText = DGV_PingJiaoDian.Item(2, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)

                ' IsNumeric guards CDbl; "12.5" becomes 12.5, while "" or "12a" shows the row's
                ' error and ends the read.
                If IsNumeric(strText) Then
                    .ZhuangHao = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，交点桩号,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_PingJiaoDian.Item(3, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .X = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，X坐标,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_PingJiaoDian.Item(4, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .Y = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，Y坐标,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_PingJiaoDian.Item(5, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .LS1 = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，LS1,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_PingJiaoDian.Item(6, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .LS2 = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，LS2,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_PingJiaoDian.Item(7, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .R = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，圆半径,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                ' Columns 8 and 9 are read only in this calculation mode; in any other mode
                ' QuanJiaKuan and ChaoGaoHenPo keep whatever a new PingJiaoDian starts with.
                If CurrentWay.CaoGaoJiSuanFangSi = JiSuanFangSi.ZhiDong Then
                    strText = DGV_PingJiaoDian.Item(8, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                    If IsNumeric(strText) Then
                        .QuanJiaKuan = CDbl(strText)
                    Else
                        MsgBox("第" & CStr(i + 1) & "行中，全加宽,需要数值，如无请填0", 0 + 16 + 0, Me.Text)
                        Exit Sub
                    End If
                    strText = DGV_PingJiaoDian.Item(9, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                    If IsNumeric(strText) Then
                        .ChaoGaoHenPo = CDbl(strText)
                    Else
                        MsgBox("第" & CStr(i + 1) & "行中，超高横坡,需要数值，如无请填0", 0 + 16 + 0, Me.Text)
                        Exit Sub
                    End If
                End If
            End With
            ' A row is added only after every one of its required cells has passed the numeric
            ' check.
            CurrentWay.PingJiaoDian.Add(PJD)
        Next i

    End Sub
    Private Sub DGV_XianYuan_Read() Handles Me.NeedCuSiHuanWay
        ' Same guard as the intersection grid: two rows or fewer leaves CurrentWay.XianYuan
        ' untouched.
        If DGV_XianYuan.RowCount <= 2 Then
            Exit Sub
        End If
        Dim strText As String
        Dim XY As XianYuan
        ' Emptied before refilling, so a failed row leaves only the rows before it.
        CurrentWay.XianYuan.Clear()
        For i As Integer = 0 To (DGV_XianYuan.RowCount - 2)
            XY = New XianYuan
            With XY
                .ID = i + 1

                strText = DGV_XianYuan.Item(1, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .QiDianLiCheng = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，起点桩号,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_XianYuan.Item(2, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .QiDianX = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，起点X,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_XianYuan.Item(3, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .QiDianY = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，起点Y,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                ' Column 5 (start radius) is checked before column 4, so a row with both cells bad
                ' reports the radius first.
                strText = DGV_XianYuan.Item(5, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .QiDianQuLvBanJing = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，起点半径,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_XianYuan.Item(4, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    ' The value from column 4 goes through DegToRad before being stored in
                    ' QiDianFangWeiHuDu.
                    .QiDianFangWeiHuDu = DegToRad(CDbl(strText))
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，起点方位,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_XianYuan.Item(6, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .ZhongDianQulvBanJing = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，终点半径,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_XianYuan.Item(7, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .XianYuanChang = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，线元长,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
            End With
            ' Column 0 is never read; the ID is rebuilt from the row position as i + 1.
            CurrentWay.XianYuan.Add(XY)
        Next i

    End Sub
    Private Sub DGV_SuQuXian_Read() Handles Me.NeedCuSiHuanWay
        ' Two rows or fewer returns early and keeps the existing vertical-curve list.
        If DGV_SuQuXian.RowCount <= 2 Then
            Exit Sub
        End If
        Dim strText As String
        Dim SQX As SuQuXian
        ' This grid fills CurrentWay.SuJiaoDian with SuQuXian objects, one per row.
        CurrentWay.SuJiaoDian.Clear()
        For i As Integer = 0 To (DGV_SuQuXian.RowCount - 2)
            SQX = New SuQuXian
            With SQX
                .ID = i + 1

                strText = DGV_SuQuXian.Item(1, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .ZhuangHao = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，起点桩号,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_SuQuXian.Item(2, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .SuJiaoDianGaoCheng = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，起点高程,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_SuQuXian.Item(3, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .SuQuXianR = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，竖曲线半径,需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If

            End With
            ' Each row becomes one entry with its station, elevation and curve radius.
            CurrentWay.SuJiaoDian.Add(SQX)
        Next i

    End Sub
    Private Sub DGV_ZuoChaoGao_Read() Handles Me.NeedCuSiHuanWay
        ' No row-count guard here: the list is always cleared, and a grid of one row runs the loop
        ' zero times (0 to -1), leaving it empty.
        Dim strText As String
        Dim CGYS As ChaoGaoYuanSu
        CurrentWay.ZuoChaoGao.Clear()
        For i As Integer = 0 To (DGV_ZuoChaoGao.RowCount - 2)
            CGYS = New ChaoGaoYuanSu
            With CGYS
                .ID = i + 1
                ' Columns 1 to 3 hold station, width and slope, read in that order; the first
                ' non-numeric one ends the read.
                strText = DGV_ZuoChaoGao.Item(1, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .ZhuangHao = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，桩号需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_ZuoChaoGao.Item(2, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .LuMianKuan = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，左宽需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_ZuoChaoGao.Item(3, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .LumianPoDu = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，坡度需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
            End With
            ' ID follows row order, so a row removed from the grid shifts the IDs of all rows
            ' after it.
            CurrentWay.ZuoChaoGao.Add(CGYS)
        Next i
    End Sub
    Private Sub DGV_youChaoGao_Read() Handles Me.NeedCuSiHuanWay
        ' Mirrors the left superelevation reader, column for column, but fills
        ' CurrentWay.YouChaoGao.
        Dim strText As String
        Dim CGYS As ChaoGaoYuanSu
        ' Always cleared, with no row-count guard, so an empty grid gives an empty list.
        CurrentWay.YouChaoGao.Clear()
        For i As Integer = 0 To (DGV_YouChaoGao.RowCount - 2)
            CGYS = New ChaoGaoYuanSu
            With CGYS
                .ID = i + 1
                strText = DGV_YouChaoGao.Item(1, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .ZhuangHao = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，桩号需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_YouChaoGao.Item(2, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .LuMianKuan = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，左宽需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = DGV_YouChaoGao.Item(3, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .LumianPoDu = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，坡度需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
            End With
            ' A row is added only after all three of its cells are numeric.
            CurrentWay.YouChaoGao.Add(CGYS)

        Next i

    End Sub
    Private Sub DGV_ZuoBianPo_Read() Handles Me.NeedCuSiHuanWay
        ' Each grid row becomes one slope section whose cross-section points come from pairs of
        ' columns to the right of the format column.
        Dim strText As String
        Dim BPDM As New BianPoDuanMian
        Dim DMD As DuanMiaoDian
        ' Always cleared with no row-count guard; a bad cell stops the read with only the earlier
        ' sections kept.
        CurrentWay.ZuoBianPo.Clear()
        For i As Integer = 0 To (CustomDGV_ZuoBianPo.RowCount - 2)
            BPDM = New BianPoDuanMian
            With BPDM
                .ID = i + 1
                strText = CustomDGV_ZuoBianPo(1, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(strText) Then
                    .ZhuangHao = CDbl(strText)
                Else
                    MsgBox("第" & CStr(i + 1) & "行中，桩号需要数值", 0 + 16 + 0, Me.Text)
                    Exit Sub
                End If
                strText = CustomDGV_ZuoBianPo(2, i).GetEditedFormattedValue(i, _
                                DataGridViewDataErrorContexts.CurrentCellChange)


                ' The selected text is matched against the combo cell's items by position: item 0
                ' to 3 map to the four DuanMianGeShi values in order.
                With CType(CustomDGV_ZuoBianPo(2, i), DataGridViewComboBoxCell)
                    Select Case strText
                        Case .Items(0)
                            '从缺省转为《路基方案》中存储的数值
                            BPDM.ShuRuGeShi = DuanMianGeShi.PJueDuiGJueDui
                        Case .Items(1)
                            BPDM.ShuRuGeShi = DuanMianGeShi.PJueDuiGXiangDui
                        Case .Items(2)
                            BPDM.ShuRuGeShi = DuanMianGeShi.PXiangDuiGJueDui
                        Case .Items(3)
                            BPDM.ShuRuGeShi = DuanMianGeShi.PXiangDuiGXiangDui
                        ' Any text matching none of the first four items, including an empty cell,
                        ' falls back to the same format as item 3.
                        Case Else
                            BPDM.ShuRuGeShi = DuanMianGeShi.PXiangDuiGXiangDui
                    End Select
                End With

                ' Columns are taken in pairs from index 3: (3,4), (5,6) and so on; with 9 columns
                ' j runs 3, 5, 7 and the last pair is (7,8).
                For j As Integer = 3 To CustomDGV_ZuoBianPo.Columns.Count - 1 Step 2
                    DMD = New DuanMiaoDian
                    strText = CustomDGV_ZuoBianPo(j, i).GetEditedFormattedValue(i, _
                                                        DataGridViewDataErrorContexts.CurrentCellChange)
                    ' The first empty distance cell ends this row's point list; points in later
                    ' columns after a gap are ignored.
                    If strText = "" Then
                        Exit For
                    End If
                    If IsNumeric(strText) Then
                        DMD.PingJu = CDbl(strText)
                    Else
                        ' The column reported is the 0-based index j, so the first distance column
                        ' shows as column 3.
                        MsgBox("第" & CStr(i + 1) & "行第" & CStr(j) & "列中平距需要数值", 0 + 16 + 0, Me.Text)
                        Exit Sub
                    End If
                    strText = CustomDGV_ZuoBianPo(j + 1, i).GetEditedFormattedValue(i, _
                                                        DataGridViewDataErrorContexts.CurrentCellChange)
                    ' A point with a distance but an empty height difference is dropped, and
                    ' reading of this row's points ends there.
                    If strText = "" Then
                        Exit For
                    End If
                    If IsNumeric(strText) Then
                        DMD.GaoCha = CDbl(strText)
                    Else
                        MsgBox("第" & CStr(i + 1) & "行第" & CStr(j + 1) & "列中高差需要数值", 0 + 16 + 0, Me.Text)
                        Exit Sub
                    End If
                    ' Point IDs count from 1 within each section, so the first point added gets 1
                    ' and the next 2.
                    DMD.ID = .DuanMianDian.Count + 1
                    .DuanMianDian.Add(DMD)
                Next j
            End With
            ' The section is added after its point loop, with however many points were read before
            ' the first empty cell.
            CurrentWay.ZuoBianPo.Add(BPDM)
        Next i

    End Sub
End Class
End Namespace
