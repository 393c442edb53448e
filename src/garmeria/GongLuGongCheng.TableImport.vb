' Moves route data between the form's grids and the shared CurrentWay object. Two handlers of
' NeedCuSiHuanWay rebuild CurrentWay's right-slope sections and chain lists from the grid text,
' stopping at the first non-numeric cell with a message. Two CellBeginEdit handlers keep a spare
' distance/height column pair at the right of the slope grids. Three toolbar handlers import
' comma-separated files whose first line is a record count into the intersection, spiral and
' vertical-curve grids, clearing the matching CurrentWay list first. SaveCurrentWay writes the
' form's option states and text boxes one per line, then hands the same file name to
' CurrentWay.SaveWay.
Imports System.IO
Namespace garmeria
Partial Public Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whenever the form raises NeedCuSiHuanWay, alongside DGV_DuanLian_Read. Each grid row
    ''' becomes one BianPoDuanMian: column 1 is the chainage, column 2 the input format, and columns
    ''' from 3 on hold distance/height pairs. The list is cleared first, so a message-and-exit on a
    ''' bad cell leaves CurrentWay.YouBianPo holding only the rows before it.
    ''' </summary>
    Private Sub DGV_YouBianPo_Read() Handles Me.NeedCuSiHuanWay
        Dim CuSiHuan As String
        Dim CurrentBianPo As New BianPoDuanMian
        Dim DuanMian As DuanMiaoDian

        CurrentWay.YouBianPo.Clear()
        ' Stops one short of RowCount, so the grid's last row is never read. Row IDs are 1-based:
        ' grid row 0 gets ID 1.
        For I = 0 To CustomDGV_YouBianPo.RowCount - 2
            CurrentBianPo = New BianPoDuanMian
            With CurrentBianPo
                .ID = I + 1
                ' GetEditedFormattedValue returns the text as currently shown, including a value
                ' still being edited, so unfinished edits are picked up without committing them.
                CuSiHuan = CustomDGV_YouBianPo(1, I).GetEditedFormattedValue(I, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(CuSiHuan) Then
                    .ZhuangHao = CuSiHuan
                Else
                    MsgBox("第" & I + 1 & "行中，桩号需要数值", MsgBoxStyle.Critical, Text)
                    Exit Sub
                End If
                CuSiHuan = CustomDGV_YouBianPo(2, I).GetEditedFormattedValue(I, DataGridViewDataErrorContexts.CurrentCellChange)
                ' Column 2 is a combo cell; the cast lets its item list serve as the match keys
                ' below.
                Dim Combo As DataGridViewComboBoxCell = CustomDGV_YouBianPo(2, I)
                ' Text is matched against the combo's first four items in order; the fourth item
                ' and any unmatched or empty text both give PXiangDuiGXiangDui.
                Select Case CuSiHuan
                    Case Combo.Items(0) : .ShuRuGeShi = DuanMianGeShi.PJueDuiGJueDui
                    Case Combo.Items(1) : .ShuRuGeShi = DuanMianGeShi.PJueDuiGXiangDui
                    Case Combo.Items(2) : .ShuRuGeShi = DuanMianGeShi.PXiangDuiGJueDui
                    Case Combo.Items(3) : .ShuRuGeShi = DuanMianGeShi.PXiangDuiGXiangDui
                    Case Else : .ShuRuGeShi = DuanMianGeShi.PXiangDuiGXiangDui
                End Select

                ' Walks pairs: column J is the distance, J+1 the height. With column 3 = "5", 4 =
                ' "-1", 5 = "8", 6 = "" the row gets one point (5, -1) with ID 1; the lone 8 is
                ' dropped because its height cell is blank.
                For J = 3 To CustomDGV_YouBianPo.Columns.Count - 1 Step 2
                    DuanMian = New DuanMiaoDian
                    CuSiHuan = CustomDGV_YouBianPo(J, I).GetEditedFormattedValue(I, DataGridViewDataErrorContexts.CurrentCellChange)
                    ' A blank distance ends the row's point list; later pairs are not read even if
                    ' filled.
                    If CuSiHuan = "" Then Exit For
                    If IsNumeric(CuSiHuan) Then
                        DuanMian.PingJu = CuSiHuan
                    Else
                        MsgBox("第" & I + 1 & "行第" & J & "列中平距需要数值", MsgBoxStyle.Critical, Text)
                        Exit Sub
                    End If
                    CuSiHuan = CustomDGV_YouBianPo(J + 1, I).GetEditedFormattedValue(I, DataGridViewDataErrorContexts.CurrentCellChange)
                    If CuSiHuan = "" Then Exit For
                    If IsNumeric(CuSiHuan) Then
                        DuanMian.GaoCha = CuSiHuan
                    Else
                        MsgBox("第" & I + 1 & "行第" & J + 1 & "列中高差需要数值", MsgBoxStyle.Critical, Text)
                        Exit Sub
                    End If
                    ' Point IDs follow insertion order within the section, starting at 1.
                    DuanMian.ID = .DuanMianDian.Count + 1
                    .DuanMianDian.Add(DuanMian)
                Next
            End With
            CurrentWay.YouBianPo.Add(CurrentBianPo)
        Next I
    End Sub
    ''' <summary>
    ''' Rebuilds CurrentWay.DuanLian with one record per grid row, taking the incoming chainage from
    ''' column 1 and the outgoing one from column 2. Both must pass IsNumeric; the first failure
    ''' shows the row number and exits, leaving earlier rows in the list. As above, the grid's last
    ''' row is not read.
    ''' </summary>
    Private Sub DGV_DuanLian_Read() Handles Me.NeedCuSiHuanWay
        Dim NewOne As DuanLian
        Dim CuSiHuan As String

        CurrentWay.DuanLian.Clear()
        For I = 0 To DGV_DuanLian.RowCount - 2
            NewOne = New DuanLian
            With NewOne
                .ID = I + 1
                CuSiHuan = DGV_DuanLian(1, I).GetEditedFormattedValue(I, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(CuSiHuan) Then
                    .LaiZhuangHao = CuSiHuan
                Else
                    MsgBox("第" & I + 1 & "行中，来向桩号需要数值", MsgBoxStyle.Critical, Text)
                    Exit Sub
                End If
                CuSiHuan = DGV_DuanLian(2, I).GetEditedFormattedValue(I, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(CuSiHuan) Then
                    .QuZhuangHao = CuSiHuan
                Else
                    MsgBox("第" & I + 1 & "行中，去向桩号需要数值", MsgBoxStyle.Critical, Text)
                    Exit Sub
                End If
            End With
            CurrentWay.DuanLian.Add(NewOne)
        Next I
    End Sub
    ''' <summary>
    ''' When editing starts in the last column, two columns are appended so there is always an empty
    ''' pair to the right. ColumnCount is re-read for each name: with 5 columns, the new ones are
    ''' named ZuoBianPo_PingJu6 and ZuoBianPo_GaoCha7.
    ''' </summary>
    Private Sub CustomDGV_ZuoBianPo_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles CustomDGV_ZuoBianPo.CellBeginEdit
        If CustomDGV_ZuoBianPo.CurrentCellAddress.X = CustomDGV_ZuoBianPo.ColumnCount - 1 Then
            CustomDGV_ZuoBianPo.Columns.Add("ZuoBianPo_PingJu" & CustomDGV_ZuoBianPo.ColumnCount + 1, "平距")
            CustomDGV_ZuoBianPo.Columns.Add("ZuoBianPo_GaoCha" & CustomDGV_ZuoBianPo.ColumnCount + 1, "高差")
        End If
    End Sub
    ''' <summary>
    ''' Same column growth as the left-slope grid; DGV_YouBianPo_Read relies on it, since its pair
    ''' loop runs to the last column and stops at the first blank cell.
    ''' </summary>
    Private Sub CustomDGV_YouBianPo_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles CustomDGV_YouBianPo.CellBeginEdit
        If CustomDGV_YouBianPo.CurrentCellAddress.X = CustomDGV_YouBianPo.ColumnCount - 1 Then
            CustomDGV_YouBianPo.Columns.Add("YouBianPo_PingJu" & CustomDGV_YouBianPo.ColumnCount + 1, "平距")
            CustomDGV_YouBianPo.Columns.Add("YouBianPo_GaoCha" & CustomDGV_YouBianPo.ColumnCount + 1, "高差")
        End If
    End Sub

    ''' <summary>
    ''' Writes one value per line in a fixed order: twelve option-button states, four text box
    ''' values, two more option states, then a literal True as the last line; anything reading this
    ''' file back has to follow the same order.
    ''' </summary>
    Private Sub SaveCurrentWay(ByVal CurrentFileName As String)
        Using sw As New StreamWriter(CurrentFileName)
            sw.WriteLine(RdnJiaoDianFa.Checked)

            sw.WriteLine(RdnXianYuanFa.Checked)

            sw.WriteLine(RdbPingMian.Checked)
            sw.WriteLine(RdbPinMianZhongXin.Checked)
            sw.WriteLine(Rdb3D.Checked)
            sw.WriteLine(RdbLuXianWaTian.Checked)

            sw.WriteLine(RdnZiDongBianPo.Checked)
            sw.WriteLine(RdnSouDongBianPo.Checked)
            sw.WriteLine(RdnXianXingChaoGao.Checked)
            sw.WriteLine(RdnGaoCiChaoGao.Checked)
            sw.WriteLine(RdnXianXingJiaoKuan.Checked)
            sw.WriteLine(RdnGaoCiJiaKuan.Checked)
            sw.WriteLine(YaoSuLuMianKuan.Text)
            sw.WriteLine(TxtLuMianKuan.Text)
            sw.WriteLine(YaoSuLuJianKuan.Text)
            sw.WriteLine(TxtLuJianPo.Text)

            sw.WriteLine(RdnZongXingZhuan.Checked)
            sw.WriteLine(RdnNeiBianZhuan.Checked)

            sw.WriteLine("True")

            CurrentWay.SaveWay(CurrentFileName)
            MsgBox("当前线路数据已保存", MsgBoxStyle.Information)
        End Using
    End Sub

    ''' <summary>
    ''' Imports plane intersection points. The file's first line holds the record count; each
    ''' following line is split on commas into ten fields, which fill a new PingJiaoDian and the
    ''' matching cells of a new grid row.
    ''' </summary>
    Private Sub ToolPingJiaoDian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolPingJiaoDian.Click
        Dim filename As String
        Dim CurrentLine As String
        Dim CurrentLineSplited() As String
        ' Switches to the first tab so the grid being filled is the one shown.
        TabCnlXianLuCanSu.SelectedTab = TabCnlXianLuCanSu.TabPages(0)

        Dim FinldExcel As New OpenFileDialog
        FinldExcel.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        FinldExcel.ShowDialog()
        filename = FinldExcel.FileName
        ' Without a file name nothing is cleared or read.
        If filename = "" Then
            MsgBox("没有读取到任何数据", , Text)
            Exit Sub
        End If

        ' The grid is emptied before reading, so grid row i-1 always lines up with record i.
        DGV_PingJiaoDian.Rows.Clear()
        Dim sr As New StreamReader(filename)
        Dim i As Integer
        Dim NumberOfData As Long
        Dim lineno As Long
        Dim NewJiaoDian As PingJiaoDian

        ' Exit Sub inside this block still runs Finally, so the reader is disposed on every error
        ' path as well as on success.
        Try
            lineno += 1
            Try
                NumberOfData = sr.ReadLine
            Catch ex As Exception
                MsgBox("文件中第" & lineno & "行格式有错", , Text)
                Exit Sub
            End Try
            ' A count of zero or less leaves CurrentWay.PingJiaoDian untouched, although the grid
            ' has already been cleared.
            If NumberOfData > 0 Then
                CurrentWay.PingJiaoDian.Clear()
                For i = 1 To NumberOfData
                    NewJiaoDian = New PingJiaoDian
                    ' Only as many lines as the count are read; lines after them and fields past
                    ' index 9 are ignored.
                    CurrentLine = sr.ReadLine
                    ReDim CurrentLineSplited(9)
                    CurrentLineSplited = Split(CurrentLine, ",", -1, CompareMethod.Text)

                    lineno += 1
                    Try
                        With NewJiaoDian
                            ' A line with fewer than ten fields fails on the missing index, and
                            ' any field that cannot be assigned also throws; either is reported
                            ' with this line number, and records already shown stay in the grid.
                            .ID = CurrentLineSplited(0)
                            .JiaoDianHao = CurrentLineSplited(1)
                            .ZhuangHao = CurrentLineSplited(2)
                            .x = CurrentLineSplited(3)
                            .y = CurrentLineSplited(4)
                            .Ls1 = CurrentLineSplited(5)
                            .Ls2 = CurrentLineSplited(6)
                            .R = CurrentLineSplited(7)
                            .QuanJiaKuan = CurrentLineSplited(8)
                            .ChaoGaoHenPo = CurrentLineSplited(9)

                            DGV_PingJiaoDian.Rows.Add()
                            DGV_PingJiaoDian(0, i - 1).Value = .ID
                            DGV_PingJiaoDian(1, i - 1).Value = .JiaoDianHao
                            DGV_PingJiaoDian(2, i - 1).Value = .ZhuangHao
                            DGV_PingJiaoDian(3, i - 1).Value = .x
                            DGV_PingJiaoDian(4, i - 1).Value = .y
                            DGV_PingJiaoDian(5, i - 1).Value = .Ls1
                            DGV_PingJiaoDian(6, i - 1).Value = .Ls2
                            DGV_PingJiaoDian(7, i - 1).Value = .R
                            DGV_PingJiaoDian(8, i - 1).Value = .QuanJiaKuan
                            DGV_PingJiaoDian(9, i - 1).Value = .ChaoGaoHenPo
                        End With
                    Catch ex As Exception
                        MsgBox("文件中第" & lineno & "行格式有错", , Text)
                        Exit Sub
                    End Try
                Next i
            End If

            sr.Close()
            MsgBox("当前文件中数据已读出", MsgBoxStyle.Information, Text)
        Finally
            If Not (sr Is Nothing) Then sr.Dispose()
        End Try
    End Sub
    Private Sub ToolXianYuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolXianYuan.Click
        Dim filename As String
        Dim CurrentLine As String
        Dim CurrentLineSplited() As String
        TabCnlXianLuCanSu.SelectedTab = TabCnlXianLuCanSu.TabPages(1)

        Dim FinldExcel As New OpenFileDialog
        FinldExcel.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        FinldExcel.ShowDialog()
        filename = FinldExcel.FileName
        If filename = "" Then
            MsgBox("没有读取到任何数据", , Text)
            Exit Sub
        End If

        DGV_XianYuan.Rows.Clear()
        Dim sr As New StreamReader(filename)
        Dim i As Integer
        Dim NumberOfData As Long
        Dim lineno As Long
        Dim pingjiaodian As XianYuan

        Try
            lineno += 1
            Try
                NumberOfData = sr.ReadLine
            Catch ex As Exception
                MsgBox("文件中第" & lineno & "行格式有错", , Text)
                Exit Sub
            End Try
            If NumberOfData > 0 Then
                CurrentWay.XianYuan.Clear()
                For i = 1 To NumberOfData
                    pingjiaodian = New XianYuan
                    CurrentLine = sr.ReadLine
                    ReDim CurrentLineSplited(7)
                    CurrentLineSplited = Split(CurrentLine, ",", -1, CompareMethod.Text)

                    lineno += 1
                    Try
                        With pingjiaodian
                            .ID = CurrentLineSplited(0)
                            .QiDianLiCheng = CurrentLineSplited(1)
                            .QiDianX = CurrentLineSplited(2)
                            .QiDianY = CurrentLineSplited(3)
                            .QiDianFangWeiHuDu = CurrentLineSplited(4)
                            .QiDianQuLvBanJing = CurrentLineSplited(5)
                            .ZhongDianQulvBanJing = CurrentLineSplited(6)
                            .XianYuanChang = CurrentLineSplited(7)

                            DGV_XianYuan.Rows.Add()
                            DGV_XianYuan(0, i - 1).Value = .ID
                            DGV_XianYuan(1, i - 1).Value = .QiDianLiCheng
                            DGV_XianYuan(2, i - 1).Value = .QiDianX
                            DGV_XianYuan(3, i - 1).Value = .QiDianY
                            ' Field 4 is kept on the record as read, but the grid shows it passed
                            ' through RadToDeg.
                            DGV_XianYuan(4, i - 1).Value = RadToDeg(.QiDianFangWeiHuDu)
                            DGV_XianYuan(5, i - 1).Value = .QiDianQuLvBanJing
                            DGV_XianYuan(6, i - 1).Value = .ZhongDianQulvBanJing
                            DGV_XianYuan(7, i - 1).Value = .XianYuanChang
                        End With
                    Catch ex As Exception
                        MsgBox("文件中第" & lineno & "行格式有错", , Text)
                        Exit Sub
                    End Try
                Next i
            End If

            sr.Close()
            MsgBox("当前文件中数据已读出", MsgBoxStyle.Information, Text)
        Finally
            If Not (sr Is Nothing) Then sr.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Imports vertical intersection records, four fields per line after the count line, filling
    ''' the grid on the third tab.
    ''' </summary>
    Private Sub ToolSuJiaoDian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolSuJiaoDian.Click
        Dim filename As String
        Dim CurrentLine As String
        Dim CurrentLineSplited() As String
        TabCnlXianLuCanSu.SelectedTab = TabCnlXianLuCanSu.TabPages(2)

        Dim FinldExcel As New OpenFileDialog
        FinldExcel.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        FinldExcel.ShowDialog()
        filename = FinldExcel.FileName
        If filename = "" Then
            MsgBox("没有读取到任何数据", , Text)
            Exit Sub
        End If

        ' The grid is made visible before it is filled.
        DGV_SuQuXian.Visible = True
        DGV_SuQuXian.Rows.Clear()
        Dim sr As New StreamReader(filename)
        Dim i As Integer
        Dim NumberOfData As Long
        Dim lineno As Long
        Dim pingjiaodian As SuQuXian

        Try
            lineno += 1
            Try
                NumberOfData = sr.ReadLine
            Catch ex As Exception
                MsgBox("文件中第" & lineno & "行格式有错", , Text)
                Exit Sub
            End Try
            If NumberOfData > 0 Then
                ' Cleared only when the count is positive; a bad line stops the import with the
                ' earlier records already in the grid, as in the other imports.
                CurrentWay.SuJiaoDian.Clear()
                For i = 1 To NumberOfData
                    pingjiaodian = New SuQuXian
                    CurrentLine = sr.ReadLine
                    ReDim CurrentLineSplited(3)
                    CurrentLineSplited = Split(CurrentLine, ",", -1, CompareMethod.Text)

                    lineno += 1
                    Try
                        With pingjiaodian
                            .ID = CurrentLineSplited(0)
                            .ZhuangHao = CurrentLineSplited(1)
                            .SuJiaoDianGaoCheng = CurrentLineSplited(2)
                            .SuQuXianR = CurrentLineSplited(3)

                            DGV_SuQuXian.Rows.Add()
                            DGV_SuQuXian(0, i - 1).Value = .ID
                            DGV_SuQuXian(1, i - 1).Value = .ZhuangHao
                            DGV_SuQuXian(2, i - 1).Value = .SuJiaoDianGaoCheng
                            DGV_SuQuXian(3, i - 1).Value = .SuQuXianR
                        End With
                    Catch ex As Exception
                        MsgBox("文件中第" & lineno & "行格式有错", , Text)
                        Exit Sub
                    End Try
                Next i
            End If

            sr.Close()
            MsgBox("当前文件中数据已读出", MsgBoxStyle.Information, Text)
        Finally
            If Not (sr Is Nothing) Then sr.Dispose()
        End Try
    End Sub
End Class
End Namespace
