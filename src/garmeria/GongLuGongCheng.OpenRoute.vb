' Loads a route from the older line-based text format into the form. It sets the mode radio
' buttons and width text boxes, fills each data grid, and rebuilds the slope and chain-break lists
' of CurrentWay. The one handler serves both a menu item and a toolbar button, and its sequence of
' ReadLine calls is the file layout: twelve option lines, six lines for widths, shoulder and start
' turn, a title line, two curve parameters, then eight sections. Each section starts with a row
' count followed by that many comma-separated rows, and each slope row carries its own nested
' point count. A malformed row shows a message with a running row counter and stops the load, and
' the Finally block disposes the reader whether the load finishes, exits early or throws.
Imports System.IO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Namespace garmeria
Partial Public Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

#Region "旧的打开方式,兼容旧的路线数据文件,用户可以用其来标准化路线数据格式"
    ''' <summary>
    ''' An early Exit Sub skips the title update at the end, so after a failed load the window title
    ''' is unchanged while the grids and CurrentWay lists keep whatever was read so far. An
    ''' exception outside the per-row Try blocks, such as an option line that cannot convert to
    ''' Boolean, is not caught here and leaves the handler after the Finally runs.
    ''' </summary>
    Private Sub OpenOldWay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolOpenOldWay.Click, OpenOldWay.Click
        ' An empty result is treated as nothing chosen, and no other state on the form is touched.
        Dim Filename As String = GetOpenFileName("打开")
        If Filename = "" Then
            MsgBox("没有读取到任何数据") : Exit Sub
        End If
        '获取文件名并保存
        CurrentWay.Name = Filename
        ' The reader is constructed before the Try, so a file that cannot be opened throws before
        ' any grid or list is cleared.
        Dim ReadPoint As IO.StreamReader = New IO.StreamReader(Filename)
        Try
            ' Every CurrentWay list is emptied before anything is read, so the new data never
            ' mixes with the previous route. The grids are cleared section by section below
            ' instead.
            CurrentWay.PingJiaoDian.Clear() : CurrentWay.XianYuan.Clear() : CurrentWay.SuJiaoDian.Clear() : CurrentWay.ZuoChaoGao.Clear() : CurrentWay.YouChaoGao.Clear() : CurrentWay.ZuoBianPo.Clear() : CurrentWay.YouBianPo.Clear() : CurrentWay.DuanLian.Clear()
            ' Each of the next twelve lines is text converted implicitly to Boolean, such as True
            ' or False. The order of these statements fixes which radio button receives which file
            ' line.
            RdnJiaoDianFa.Checked = ReadPoint.ReadLine
            RdnXianYuanFa.Checked = ReadPoint.ReadLine
            RdbPingMian.Checked = ReadPoint.ReadLine '读平面
            RdbPinMianZhongXin.Checked = ReadPoint.ReadLine '读面中
            Rdb3D.Checked = ReadPoint.ReadLine '读3D
            RdbLuXianWaTian.Checked = ReadPoint.ReadLine '读路线
            RdnZiDongBianPo.Checked = ReadPoint.ReadLine '读自动变坡
            RdnSouDongBianPo.Checked = ReadPoint.ReadLine '读手动变坡
            RdnXianXingChaoGao.Checked = ReadPoint.ReadLine '读线性超高
            RdnGaoCiChaoGao.Checked = ReadPoint.ReadLine '读高次超高
            RdnXianXingJiaoKuan.Checked = ReadPoint.ReadLine '读线性加宽
            RdnGaoCiJiaKuan.Checked = ReadPoint.ReadLine '读高次加宽
            ' Each ReadLine consumes one file line, so these six statements read six consecutive
            ' lines in the order written, two to a source line here.
            YaoSuLuMianKuan.Text = ReadPoint.ReadLine : TxtLuMianKuan.Text = ReadPoint.ReadLine '读超高中两个路面宽
            YaoSuLuJianKuan.Text = ReadPoint.ReadLine : TxtLuJianPo.Text = ReadPoint.ReadLine '读路肩宽与路肩坡度
            RdnZongXingZhuan.Checked = ReadPoint.ReadLine : RdnNeiBianZhuan.Checked = ReadPoint.ReadLine '读起点所属转向
            ' The title line is read and discarded, since it serves only as a label inside the
            ' file.
            ReadPoint.ReadLine() '读大标题行
            ' These two values are stored on the PingJiaoDian collection object, not on the form,
            ' and they come before the first section count.
            CurrentWay.PingJiaoDian.ChaoGaoGuoDu = ReadPoint.ReadLine '读坡面参数：超高过渡方式
            CurrentWay.PingJiaoDian.LuMiangKuanDu = ReadPoint.ReadLine '读坡面参数：路面宽度
            ' CountAll starts at 1 and rises by one for each data row, slope header and slope
            ' point row read. It is the number shown in every format-error message, and section
            ' count lines do not advance it.
            Dim CountAll As Long : Dim CountLine As Long  '统计文件中行数
            CountAll += 1
            '读平曲点
            DGV_PingJiaoDian.Rows.Clear()
            Try
                ' A count line that cannot convert to Long ends the load with the row message. A
                ' count of zero or less skips the section and leaves its grid empty.
                CountLine = ReadPoint.ReadLine
            Catch ex As Exception
                MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
            End Try
            If CountLine > 0 Then
                Dim PingJiaoDianStr As String : Dim PingJiaoDianNeirong() As String : ReDim PingJiaoDianNeirong(9)
                CurrentWay.PingJiaoDian.Clear()
                ' Reads exactly CountLine rows. If the file runs out early, the empty split result
                ' fails the field lookups below and ends the load.
                For i As Integer = 1 To CountLine
                    Dim PingJiaoDian1a As New PingJiaoDian()
                    PingJiaoDianStr = ReadPoint.ReadLine
                    ' Fields are taken by position 0 to 9, and anything after the tenth field is
                    ' ignored. A row with fewer fields throws an index error that the Catch below
                    ' reports.
                    PingJiaoDianNeirong = Split(PingJiaoDianStr, ",", , CompareMethod.Text)
                    CountAll += 1
                    Try
                        With PingJiaoDian1a
                            ' Each assignment converts the text to the property's type, so a value
                            ' that cannot convert also lands in the Catch.
                            .ID = PingJiaoDianNeirong(0)
                            .JiaoDianHao = PingJiaoDianNeirong(1)
                            .ZhuangHao = PingJiaoDianNeirong(2)
                            .x = PingJiaoDianNeirong(3)
                            .y = PingJiaoDianNeirong(4)
                            .Ls1 = PingJiaoDianNeirong(5)
                            .Ls2 = PingJiaoDianNeirong(6)
                            .R = PingJiaoDianNeirong(7)
                            .QuanJiaKuan = PingJiaoDianNeirong(8)
                            .ChaoGaoHenPo = PingJiaoDianNeirong(9)
                            ' The grid was cleared before the count was read, so the row just
                            ' added is at index i - 1 and its cells can be filled by position.
                            DGV_PingJiaoDian.Rows.Add()
                            DGV_PingJiaoDian.Item(0, (i - 1)).Value = .ID
                            DGV_PingJiaoDian.Item(1, (i - 1)).Value = .JiaoDianHao
                            DGV_PingJiaoDian.Item(2, (i - 1)).Value = .ZhuangHao
                            DGV_PingJiaoDian.Item(3, (i - 1)).Value = .x
                            DGV_PingJiaoDian.Item(4, (i - 1)).Value = .y
                            DGV_PingJiaoDian.Item(5, (i - 1)).Value = .Ls1
                            DGV_PingJiaoDian.Item(6, (i - 1)).Value = .Ls2
                            DGV_PingJiaoDian.Item(7, (i - 1)).Value = .R
                            DGV_PingJiaoDian.Item(8, (i - 1)).Value = .QuanJiaKuan
                            DGV_PingJiaoDian.Item(9, (i - 1)).Value = .ChaoGaoHenPo
                        End With
                    Catch ex As Exception
                        ' Exit Sub inside the Try still runs the outer Finally, which disposes the
                        ' reader. Rows already added to this grid and to earlier grids stay in
                        ' place.
                        MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
                    End Try
                Next
            End If
            '读线元
            DGV_XianYuan.Rows.Clear()
            Try
                ' The element section uses the same count-then-rows layout, with eight fields per
                ' row.
                CountLine = ReadPoint.ReadLine
            Catch ex As Exception
                MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
            End Try
            If CountLine > 0 Then
                Dim XianYuanStr As String : Dim XianYuanNeirong() As String : ReDim XianYuanNeirong(7)
                CurrentWay.XianYuan.Clear()
                For i As Integer = 1 To CountLine
                    Dim XianYuan1a As New XianYuan()
                    XianYuanStr = ReadPoint.ReadLine
                    XianYuanNeirong = Split(XianYuanStr, ",", , CompareMethod.Text)
                    CountAll += 1
                    Try
                        With XianYuan1a
                            .ID = XianYuanNeirong(0)
                            .QiDianLiCheng = XianYuanNeirong(1)
                            .QiDianX = XianYuanNeirong(2)
                            .QiDianY = XianYuanNeirong(3)
                            .QiDianFangWeiHuDu = XianYuanNeirong(4)
                            .QiDianQuLvBanJing = XianYuanNeirong(5)
                            .ZhongDianQulvBanJing = XianYuanNeirong(6)
                            .XianYuanChang = XianYuanNeirong(7)
                            DGV_XianYuan.Rows.Add()
                            DGV_XianYuan.Item(0, (i - 1)).Value = .ID
                            DGV_XianYuan.Item(1, (i - 1)).Value = .QiDianLiCheng
                            DGV_XianYuan.Item(2, (i - 1)).Value = .QiDianX
                            DGV_XianYuan.Item(3, (i - 1)).Value = .QiDianY
                            ' Only the grid cell gets the value passed through RadToDeg. The
                            ' object keeps the file value unchanged, so the two can differ.
                            DGV_XianYuan.Item(4, (i - 1)).Value = RadToDeg(.QiDianFangWeiHuDu)
                            DGV_XianYuan.Item(5, (i - 1)).Value = .QiDianQuLvBanJing
                            DGV_XianYuan.Item(6, (i - 1)).Value = .ZhongDianQulvBanJing
                            DGV_XianYuan.Item(7, (i - 1)).Value = .XianYuanChang
                        End With
                    Catch ex As Exception
                        MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
                    End Try
                Next
            End If
            '读竖曲线点
            Try
                ' Here the count is read before the grid is cleared, unlike the other sections. A
                ' bad count line therefore exits with the previous vertical-curve rows still on
                ' screen.
                CountLine = ReadPoint.ReadLine
            Catch ex As Exception
                MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
            End Try
            DGV_SuQuXian.Rows.Clear()
            If CountLine > 0 Then
                Dim SuQuXianStr As String : Dim strMen() As String : ReDim strMen(3)
                CurrentWay.SuJiaoDian.Clear()
                For i As Integer = 1 To CountLine
                    Dim SuQuXian1a As New SuQuXian()
                    SuQuXianStr = ReadPoint.ReadLine
                    strMen = Split(SuQuXianStr, ",", , CompareMethod.Text)
                    CountAll += 1
                    Try
                        With SuQuXian1a
                            .ID = strMen(0)
                            .ZhuangHao = strMen(1)
                            .SuJiaoDianGaoCheng = strMen(2)
                            .SuQuXianR = strMen(3)
                            DGV_SuQuXian.Rows.Add()
                            DGV_SuQuXian.Item(0, (i - 1)).Value = .ID
                            DGV_SuQuXian.Item(1, (i - 1)).Value = .ZhuangHao
                            DGV_SuQuXian.Item(2, (i - 1)).Value = .SuJiaoDianGaoCheng
                            DGV_SuQuXian.Item(3, (i - 1)).Value = .SuQuXianR
                        End With
                    Catch ex As Exception
                        MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
                    End Try
                Next
            End If
            '读左超高元素
            DGV_ZuoChaoGao.Rows.Clear()
            Try
                ' Both superelevation sections share one four-field layout, read in the order ID,
                ' ZhuangHao, LuMianKuan, LumianPoDu.
                CountLine = ReadPoint.ReadLine
            Catch ex As Exception
                MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
            End Try
            If CountLine > 0 Then
                DGV_ZuoChaoGao.Rows.Clear()
                Dim ChaoGaoString As String : Dim ChaoGaoString2() As String : ReDim ChaoGaoString2(3)
                Dim ChaoGaoNeiRong As ChaoGaoYuanSu : CurrentWay.ZuoChaoGao.Clear()
                For i As Integer = 1 To CountLine
                    ChaoGaoNeiRong = New ChaoGaoYuanSu()
                    ChaoGaoString = ReadPoint.ReadLine
                    ChaoGaoString2 = Split(ChaoGaoString, ",", , CompareMethod.Text)
                    CountAll += 1
                    Try
                        With ChaoGaoNeiRong
                            .ID = ChaoGaoString2(0)
                            .ZhuangHao = ChaoGaoString2(1)
                            .LuMianKuan = ChaoGaoString2(2)
                            .LumianPoDu = ChaoGaoString2(3)
                            DGV_ZuoChaoGao.Rows.Add()
                            DGV_ZuoChaoGao.Item(0, (i - 1)).Value = .ID
                            DGV_ZuoChaoGao.Item(1, (i - 1)).Value = .ZhuangHao
                            DGV_ZuoChaoGao.Item(2, (i - 1)).Value = .LuMianKuan
                            DGV_ZuoChaoGao.Item(3, (i - 1)).Value = .LumianPoDu
                        End With
                    Catch ex As Exception
                        MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
                    End Try
                Next
            End If
            '读右超高元素
            DGV_YouChaoGao.Rows.Clear()
            Try
                CountLine = ReadPoint.ReadLine
            Catch ex As Exception
                MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
            End Try
            If CountLine > 0 Then
                DGV_YouChaoGao.Rows.Clear()
                Dim ChaoGaoString As String : Dim ChaoGaoString2() As String : ReDim ChaoGaoString2(3)
                Dim ChaoGaoNeiRong As ChaoGaoYuanSu : CurrentWay.YouChaoGao.Clear()
                For i As Integer = 1 To CountLine
                    ChaoGaoNeiRong = New ChaoGaoYuanSu()
                    ChaoGaoString = ReadPoint.ReadLine
                    ChaoGaoString2 = Split(ChaoGaoString, ",", , CompareMethod.Text)
                    CountAll += 1
                    Try
                        With ChaoGaoNeiRong
                            .ID = ChaoGaoString2(0)
                            .ZhuangHao = ChaoGaoString2(1)
                            .LuMianKuan = ChaoGaoString2(2)
                            .LumianPoDu = ChaoGaoString2(3)
                            DGV_YouChaoGao.Rows.Add()
                            DGV_YouChaoGao.Item(0, (i - 1)).Value = .ID
                            DGV_YouChaoGao.Item(1, (i - 1)).Value = .ZhuangHao
                            DGV_YouChaoGao.Item(2, (i - 1)).Value = .LuMianKuan
                            DGV_YouChaoGao.Item(3, (i - 1)).Value = .LumianPoDu
                        End With
                    Catch ex As Exception
                        MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
                    End Try
                Next
            End If
            '读左边坡
            CustomDGV_ZuoBianPo.Rows.Clear()
            Try
                ' This count is the number of slope sections, and each section then occupies 2 + n
                ' lines, where n is its own point count. For example, a section with 3 points
                ' reads a header, a count line "3" and three point rows, which advances CountAll
                ' by 4.
                CountLine = ReadPoint.ReadLine
            Catch ex As Exception
                MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
            End Try
            If CountLine > 0 Then
                CurrentWay.ZuoBianPo.Clear()
                Dim str1 As String : Dim bianPianDMD As BianPoDuanMian : Dim strMen() As String : ReDim strMen(2) '状态行
                Dim intshuliang As Integer : Dim state As DuanMianGeShi  '状态行
                Dim DuanMia As DuanMiaoDian
                For i As Integer = 1 To CountLine
                    bianPianDMD = New BianPoDuanMian()
                    str1 = ReadPoint.ReadLine
                    ' Each slope section is a header row, then a line holding its point count,
                    ' then that many point rows. This count does not advance CountAll, and a
                    ' non-numeric value shows the line message.
                    Try
                        intshuliang = ReadPoint.ReadLine
                    Catch ex As Exception
                        MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
                    End Try
                    ' The header is split only after its point count has been read. If that count
                    ' line is bad, the message shows the counter before this header was counted.
                    strMen = Split(str1, ",", , CompareMethod.Text)
                    CountAll += 1
                    With bianPianDMD
                        Try
                            .ID = strMen(0)
                            .ZhuangHao = strMen(1)
                            .ShuRuGeShi = strMen(2)
                        Catch ex As Exception
                            MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
                        End Try
                        CustomDGV_ZuoBianPo.Rows.Add()
                        CustomDGV_ZuoBianPo.Item(0, (i - 1)).Value = .ID
                        CustomDGV_ZuoBianPo.Item(1, (i - 1)).Value = .ZhuangHao
                        Dim comboCell As DataGridViewComboBoxCell = CustomDGV_ZuoBianPo.Item(2, (i - 1))  '   添加变坡点方式
                        ' ShuRuGeShi values 1 to 4 select combo items 0 to 3, and any other value,
                        ' including 0, also selects item 3. The combo cell must already list at
                        ' least four items, because Items(3) is outside any Try.
                        Select Case .ShuRuGeShi
                            Case 1
                                CustomDGV_ZuoBianPo.Item(2, (i - 1)).Value = comboCell.Items(0)
                            Case 2
                                CustomDGV_ZuoBianPo.Item(2, (i - 1)).Value = comboCell.Items(1)
                            Case 3
                                CustomDGV_ZuoBianPo.Item(2, (i - 1)).Value = comboCell.Items(2)
                            Case 4
                                CustomDGV_ZuoBianPo.Item(2, (i - 1)).Value = comboCell.Items(3)
                            Case Else
                                CustomDGV_ZuoBianPo.Item(2, (i - 1)).Value = comboCell.Items(3)
                        End Select   '    <==  添加变坡点方式
                        ' A point count of zero or less adds the section with no points and no
                        ' extra columns.
                        If intshuliang > 0 Then
                            DuanMia = New DuanMiaoDian()
                            For j As Integer = 1 To intshuliang
                                ' Point j occupies column 3+2(j-1) and the column after it. When
                                ' that first column is at or beyond the last existing column, a
                                ' 平距/高差 pair is appended. For example, with five columns, j=1
                                ' writes columns 3 and 4 unchanged. At j=2 the test 5 >= 4 holds,
                                ' the grid grows to seven columns, and the point is written to
                                ' columns 5 and 6.
                                If (3 + 2 * (j - 1) >= CustomDGV_ZuoBianPo.ColumnCount - 1) Then
                                    ' Each name uses the column count plus one at the moment that
                                    ' column is added, so starting from five columns the pair is
                                    ' named ZuoBianPo_PingJu6 and ZuoBianPo_GaoCha7. Clearing rows
                                    ' does not remove these columns, so a later load reuses them.
                                    CustomDGV_ZuoBianPo.Columns.Add("ZuoBianPo_PingJu" & CustomDGV_ZuoBianPo.ColumnCount + 1, "平距")
                                    CustomDGV_ZuoBianPo.Columns.Add("ZuoBianPo_GaoCha" & CustomDGV_ZuoBianPo.ColumnCount + 1, "高差")
                                End If
                                DuanMia = New DuanMiaoDian()
                                str1 = ReadPoint.ReadLine : strMen = Split(str1, ",", , CompareMethod.Text) : CountAll += 1
                                With DuanMia
                                    Try
                                        .ID = strMen(0)
                                        .PingJu = strMen(1)
                                        .GaoCha = strMen(2)
                                    Catch ex As Exception
                                        MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
                                    End Try
                                    ' Cells are written by computed index, which relies on the
                                    ' column growth above having run first for this j.
                                    CustomDGV_ZuoBianPo.Item(3 + 2 * (j - 1), (i - 1)).Value = .PingJu   '平距
                                    CustomDGV_ZuoBianPo.Item(3 + 2 * (j - 1) + 1, (i - 1)).Value = .GaoCha   '高差
                                End With
                                ' Points are collected on the section in file order. The section
                                ' joins CurrentWay.ZuoBianPo only after all its points are read,
                                ' so a bad point row leaves that section out of the list.
                                bianPianDMD.DuanMianDian.Add(DuanMia)
                            Next
                        End If
                    End With
                    CurrentWay.ZuoBianPo.Add(bianPianDMD)
                Next
            End If
            '读右边坡
            CustomDGV_YouBianPo.Rows.Clear()
            Try
                CountLine = ReadPoint.ReadLine
            Catch ex As Exception
                MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
            End Try
            If CountLine > 0 Then
                CurrentWay.YouBianPo.Clear()
                Dim str1 As String : Dim bianPianDMD As BianPoDuanMian : Dim strMen() As String : ReDim strMen(2)
                Dim intshuliang As Integer : Dim state As DuanMianGeShi : Dim DuanMia As DuanMiaoDian
                For i As Integer = 1 To CountLine
                    bianPianDMD = New BianPoDuanMian()
                    ' As on the left side, the header row is followed by a point-count line.
                    str1 = ReadPoint.ReadLine
                    Try
                        intshuliang = ReadPoint.ReadLine
                    Catch ex As Exception
                        MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
                    End Try
                    strMen = Split(str1, ",", , CompareMethod.Text) : CountAll += 1
                    With bianPianDMD
                        Try
                            .ID = strMen(0)
                            .ZhuangHao = strMen(1)
                            .ShuRuGeShi = strMen(2)
                        Catch ex As Exception
                            MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
                        End Try
                        CustomDGV_YouBianPo.Rows.Add()
                        CustomDGV_YouBianPo.Item(0, (i - 1)).Value = .ID
                        CustomDGV_YouBianPo.Item(1, (i - 1)).Value = .ZhuangHao
                        Dim comboCell As DataGridViewComboBoxCell = CustomDGV_YouBianPo.Item(2, (i - 1))  '   变坡点方式
                        Select Case .ShuRuGeShi
                            Case 1
                                CustomDGV_YouBianPo.Item(2, (i - 1)).Value = comboCell.Items(0)
                            Case 2
                                CustomDGV_YouBianPo.Item(2, (i - 1)).Value = comboCell.Items(1)
                            Case 3
                                CustomDGV_YouBianPo.Item(2, (i - 1)).Value = comboCell.Items(2)
                            Case 4
                                CustomDGV_YouBianPo.Item(2, (i - 1)).Value = comboCell.Items(3)
                            Case Else
                                CustomDGV_YouBianPo.Item(2, (i - 1)).Value = comboCell.Items(3)
                        End Select    '   变坡点方式
                        If intshuliang > 0 Then
                            DuanMia = New DuanMiaoDian()
                            For j As Integer = 1 To intshuliang
                                ' This is the same column growth rule as on the left side, driven
                                ' by the right grid's own column count and naming its columns with
                                ' the YouBianPo prefix.
                                If (3 + 2 * (j - 1) >= CustomDGV_YouBianPo.ColumnCount - 1) Then
                                    CustomDGV_YouBianPo.Columns.Add("YouBianPo_PingJu" & CustomDGV_YouBianPo.ColumnCount + 1, "平距")
                                    CustomDGV_YouBianPo.Columns.Add("YouBianPo_GaoCha" & CustomDGV_YouBianPo.ColumnCount + 1, "高差")
                                End If
                                DuanMia = New DuanMiaoDian()
                                str1 = ReadPoint.ReadLine : strMen = Split(str1, ",", , CompareMethod.Text) : CountAll += 1
                                With DuanMia
                                    Try
                                        .ID = strMen(0)
                                        .PingJu = strMen(1)
                                        .GaoCha = strMen(2)
                                    Catch ex As Exception
                                        MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
                                    End Try
                                    CustomDGV_YouBianPo.Item(3 + 2 * (j - 1), (i - 1)).Value = .PingJu   '平距
                                    CustomDGV_YouBianPo.Item(3 + 2 * (j - 1) + 1, (i - 1)).Value = .GaoCha   '高差
                                End With
                                bianPianDMD.DuanMianDian.Add(DuanMia)
                            Next
                        End If
                    End With
                    CurrentWay.YouBianPo.Add(bianPianDMD)
                Next
            End If
            '读断链
            DGV_DuanLian.Rows.Clear()
            Try
                ' Chain-break rows have three fields. Each parsed object is appended to
                ' CurrentWay.DuanLian, which was emptied at the start, so the list ends up in file
                ' order.
                CountLine = ReadPoint.ReadLine
            Catch ex As Exception
                MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
            End Try
            If CountLine > 0 Then
                Dim DuanLianStr As String : Dim DuanLianNeirong() As String : ReDim DuanLianNeirong(2)
                Dim DuanLian1a As DuanLian
                For i As Integer = 1 To CountLine
                    DuanLian1a = New DuanLian()
                    DuanLianStr = ReadPoint.ReadLine
                    DuanLianNeirong = Split(DuanLianStr, ",", , CompareMethod.Text)
                    CountAll += 1
                    With DuanLian1a
                        Try
                            .ID = DuanLianNeirong(0)
                            .LaiZhuangHao = DuanLianNeirong(1)
                            .QuZhuangHao = DuanLianNeirong(2)
                        Catch ex As Exception
                            MsgBox("文件中第" & CountAll & "行格式有错", , Me.Text) : Exit Sub
                        End Try
                        DGV_DuanLian.Rows.Add()
                        DGV_DuanLian.Item(0, (i - 1)).Value = .ID
                        DGV_DuanLian.Item(1, (i - 1)).Value = .LaiZhuangHao
                        DGV_DuanLian.Item(2, (i - 1)).Value = .QuZhuangHao
                    End With
                    ' The append happens after the grid row is filled. A row that fails field
                    ' conversion exits before this point and is left out of the list.
                    CurrentWay.DuanLian.Add(DuanLian1a)
                Next
            End If
            ' Any lines after the last section are never read. The success message appears only
            ' when every section was read without an early exit.
            ReadPoint.Close()
            MsgBox("当前文件中数据已读出", MsgBoxStyle.Information)
        Finally
            ' This runs on success, on each early Exit Sub and on an uncaught exception, so the
            ' file handle is released on every path after the constructor. Dispose after Close has
            ' no further effect.
            If Not ReadPoint Is Nothing Then
                ReadPoint.Dispose()
            End If
        End Try
        ' This line is reached only when the load completes. The title then shows the file name
        ' stored in CurrentWay.Name at the start.
        Me.Text = "garmeria-" & CurrentWay.Name
    End Sub

#End Region

End Class
End Namespace
