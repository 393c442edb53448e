' Loads left and right superelevation tables from a text file, mirrors the form's option buttons
' and text boxes into the shared CurrentWay design object, and switches the drawing panel for each
' calculation tab. UpdateJieMian is the single point where form state reaches CurrentWay and its
' four sub-objects (PingJiaoDian, XianYuan, ZuoChaoGao, YouChaoGao), and XuanXiangKaChenged calls
' it before any panel is switched. The menu items and TabControl1 both route through
' XuanXiangKaChenged. The grid context-menu handlers act on whichever DataGridView opened
' RightClickMenu, and copy and paste share the CellObject field.
Imports System.Math 
Imports System.windows.Forms

Namespace garmeria
Partial Public Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects a count line, that many "ID,station,width,slope" rows for the left side, then a
    ''' second count line and its rows for the right side. For example, "2" followed by two rows
    ''' fills DGV_ZuoChaoGao rows 0 and 1, and the next line is read as the right-side count.
    ''' </summary>
    Private Sub ToolChaoGao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolChaoGao.Click
        ' Tracks the current file line number so that each error message can name the line that
        ' failed to parse.
        Dim FileNumbers As Long
        TabCnlXianLuCanSu.SelectedTab = TabCnlXianLuCanSu.TabPages.Item(3)

        Dim Fd As New OpenFileDialog
        Dim chaogao As ChaoGaoYuanSu
        Fd.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        Fd.ShowDialog()
        Dim FileName As String = Fd.FileName
        ' A cancelled dialog leaves FileName empty, so nothing is opened.
        If FileName = "" Then '修改
            MsgBox("没有读取到任何数据", MsgBoxStyle.OkOnly, Text)
            Exit Sub
        End If
        Dim reader As New System.IO.StreamReader(FileName)
        ' Using disposes the reader on every Exit Sub path below, so an early exit on a bad line
        ' needs no explicit Close.
        Using (reader)
            FileNumbers = FileNumbers + 1 '记录文件中的行号
            Dim counts As Long

            Try
                counts = CLng(reader.ReadLine)
            Catch ex As Exception '捕捉类型转换过程中可能发生的错误
                MsgBox("文件中第" & FileNumbers & "行格式有错", MsgBoxStyle.OkOnly, Text)
                Exit Sub '退出本函数
            End Try

            ' A count of zero or less leaves the left grid and list untouched, but reading still
            ' continues with the right-side count line.
            If counts > 0 Then
                ' The grid and list are cleared before parsing, so a bad row partway through
                ' leaves only the rows read before it.
                DGV_ZuoChaoGao.Rows.Clear()
                CurrentWay.ZuoChaoGao.Clear()
                Dim str As String
                Dim j As Integer
                Dim strs() As String
                ' Grid row j - 1 is filled for file row j, because each iteration adds exactly one
                ' row before writing its cells.
                For j = 1 To counts
                    chaogao = New ChaoGaoYuanSu
                    str = reader.ReadLine
                    ReDim strs(3)
                    ' Split replaces the array made by ReDim. A line with fewer than four fields
                    ' makes strs(3) throw, and the Catch reports that as a format error on this
                    ' line.
                    strs = Split(str, ",", , CompareMethod.Text)
                    FileNumbers = FileNumbers + 1 '记录文件中的行号
                    Try
                        With chaogao
                            .ID = CInt(strs(0))
                            .ZhuangHao = CDbl(strs(1))
                            .LuMianKuan = CDbl(strs(2))
                            .LumianPoDu = CDbl(strs(3))
                            DGV_ZuoChaoGao.Rows.Add()
                            DGV_ZuoChaoGao(0, j - 1).Value = .ID
                            DGV_ZuoChaoGao(1, j - 1).Value = .ZhuangHao
                            DGV_ZuoChaoGao(2, j - 1).Value = .LuMianKuan
                            DGV_ZuoChaoGao(3, j - 1).Value = .LumianPoDu
                        End With
                    Catch ex As Exception '捕捉类型转换过程中可能发生的错误
                        MsgBox("文件中第" & FileNumbers & "行格式有错", MsgBoxStyle.OkOnly, Text)
                        Exit Sub '退出本函数
                    End Try
                Next
            End If

            ' The second count is parsed the same way as the first, but it fills the right-side
            ' grid and list.
            FileNumbers = FileNumbers + 1 '记录文件中的行号
            Try
                counts = CLng(reader.ReadLine)
            Catch ex As Exception '捕捉类型转换过程中可能发生的错误
                MsgBox("文件中第" & FileNumbers & "行格式有错", MsgBoxStyle.OkOnly, Text)
                Exit Sub '退出本函数
            End Try

            If counts > 0 Then
                DGV_YouChaoGao.Rows.Clear()
                CurrentWay.YouChaoGao.Clear()
                Dim str As String
                Dim j As Integer
                Dim strs() As String
                For j = 1 To counts
                    chaogao = New ChaoGaoYuanSu
                    str = reader.ReadLine
                    ReDim strs(3)
                    strs = Split(str, ",", , CompareMethod.Text)
                    FileNumbers = FileNumbers + 1 '记录文件中的行号
                    Try
                        With chaogao
                            .ID = CInt(strs(0))
                            .ZhuangHao = CDbl(strs(1))
                            .LuMianKuan = CDbl(strs(2))
                            .LumianPoDu = CDbl(strs(3))
                            DGV_YouChaoGao.Rows.Add()
                            DGV_YouChaoGao(0, j - 1).Value = .ID
                            DGV_YouChaoGao(1, j - 1).Value = .ZhuangHao
                            DGV_YouChaoGao(2, j - 1).Value = .LuMianKuan
                            DGV_YouChaoGao(3, j - 1).Value = .LumianPoDu
                        End With
                    Catch ex As Exception '捕捉类型转换过程中可能发生的错误
                        MsgBox("文件中第" & FileNumbers & "行格式有错", MsgBoxStyle.OkOnly, Text)
                        Exit Sub '退出本函数
                    End Try
                Next
            End If
            reader.Close()
            MsgBox("当前文件中数据已读出", MsgBoxStyle.Information, Text)
        End Using
    End Sub

    Private Sub ToolExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the status-bar text whenever one of the listed option buttons is clicked. Clicks on
    ''' other option buttons do not refresh it.
    ''' </summary>
    Private Sub ZuangTaiLan() Handles RdnNeiBianZhuan.Click, RdnXianXingChaoGao.Click, RdnGaoCiChaoGao.Click, RdnZongXingZhuan.Click, RdnGaoCiJiaKuan.Click, RdnXianXingJiaoKuan.Click
        Dim jiekuan As String = ""
        Dim jisuangzehe As String = ""
        Dim jiakuan As String = ""
        Dim mianchaogao As String = ""
        Dim chaogaovar As String = ""
        Dim bianposhoudong As String = ""
        Dim bianposhoudongvar As String = ""
        Dim zhuangtai As String = ""
        Dim xuanzhuanzhou As String = ""
        If RdnJiaoDianFa.Checked Then '状态栏变化
            jiekuan = "计算采用：交点法"
        Else : jiekuan = "计算采用：线元法"
        End If
        If RdbPingMian.Checked Then
            jisuangzehe = "+平面坐标"
        End If
        If RdbPinMianZhongXin.Checked Then
            jisuangzehe = "+平面坐标+中心高程"
        End If
        ' These checks run in order, and each one overwrites the last, so the option checked last
        ' in this sequence decides the text.
        If RdbLuXianWaTian.Checked Then
            jisuangzehe = "+控填边坡控制"
        End If
        If Rdb3D.Checked Then
            jisuangzehe = "+路面三维坐标"
        End If
        ' Widening, slope and rotation parts are added only in 3D mode, and the other modes show
        ' just the method and the calculation type.
        If Rdb3D.Checked Then
            If RdnXianXingJiaoKuan.Checked Then
                jiakuan = "+线性加宽"
            Else : jiakuan = "+高次加宽"
            End If
            If RdnSouDongBianPo.Checked Then
                bianposhoudong = "+手动变坡"
                If RdnXianXingChaoGao.Checked Then
                    mianchaogao = "+线性超高"
                Else : mianchaogao = "+抛物线超高"
                End If
            Else
                bianposhoudong = "+自动变坡"
                mianchaogao = "+线性超高"
                If RdnZongXingZhuan.Checked Then
                    xuanzhuanzhou = "+中心旋转"
                Else : xuanzhuanzhou = "+内边旋转"
                End If
            End If
        End If
        ' For example, intersection method with 3D, linear widening and automatic slope with
        ' centre rotation gives "计算采用：交点法+路面三维坐标+自动变坡+线性加宽+线性超高+中心旋转".
        zhuangtai = zhuangtai + jiekuan + jisuangzehe + bianposhoudong + jiakuan + mianchaogao + xuanzhuanzhou
        ToolStripStatusJisuanZehe.Text = zhuangtai
    End Sub

    ''' <summary>
    ''' Returns False when a 3D input fails validation, and otherwise returns Not AppNeedReg.
    ''' Settings written before a failed check stay in CurrentWay, because nothing is rolled back.
    ''' </summary>
    Private Function UpdateJieMian() As Boolean
        '利用窗体Control/Radio/Text值对设计数据修改
        If AppNeedReg Then
            RaiseEvent NeedZuCe()
        End If

        ' The method and calculation-mode flags are written first and without validation, so they
        ' change even when a later check returns False.
        If RdnJiaoDianFa.Checked Then
            CurrentWay.PinMianFangFa = FangFa.JiaoDian
        Else : CurrentWay.PinMianFangFa = FangFa.XianYuan
        End If

        ' Exactly one of the three mode flags ends up True when one of these buttons is checked.
        If RdbPingMian.Checked Then
            CurrentWay.PinMianJiSuan = True
            CurrentWay.PinMianAndCenter = False
            CurrentWay.PinMian3D = False
        End If

        If RdbPinMianZhongXin.Checked Then
            CurrentWay.PinMianJiSuan = False
            CurrentWay.PinMianAndCenter = True
            CurrentWay.PinMian3D = False
        End If

        If Rdb3D.Checked Then
            CurrentWay.PinMianJiSuan = False
            CurrentWay.PinMianAndCenter = False
            CurrentWay.PinMian3D = True

            ' The widening and superelevation choices are copied into every sub-object that holds
            ' its own copy, so that all calculations use the same transition type.
            If RdnXianXingJiaoKuan.Checked Then
                CurrentWay.JiaKuanGuoDu = JiaKuanFangsi.XianXIng
                CurrentWay.PingJiaoDian.JiaKuanGuoDu = JiaKuanFangsi.XianXIng
                CurrentWay.XianYuan.JiaKuanGuoDu = JiaKuanFangsi.XianXIng
                CurrentWay.ZuoChaoGao.JiaKuanGuoDu = JiaKuanFangsi.XianXIng
                CurrentWay.YouChaoGao.JiaKuanGuoDu = JiaKuanFangsi.XianXIng
            Else
                CurrentWay.JiaKuanGuoDu = JiaKuanFangsi.PaoWuXian
                CurrentWay.PingJiaoDian.JiaKuanGuoDu = JiaKuanFangsi.PaoWuXian
                CurrentWay.XianYuan.JiaKuanGuoDu = JiaKuanFangsi.PaoWuXian
                CurrentWay.ZuoChaoGao.JiaKuanGuoDu = JiaKuanFangsi.PaoWuXian
                CurrentWay.YouChaoGao.JiaKuanGuoDu = JiaKuanFangsi.PaoWuXian
            End If

            If RdnXianXingChaoGao.Checked Then
                CurrentWay.ChaoGaoGuoDu = ChaoGaoFangSi.XianXingChaoGao
                CurrentWay.PingJiaoDian.ChaoGaoGuoDu = ChaoGaoFangSi.XianXingChaoGao
                CurrentWay.XianYuan.ChaoGaoGuoDu = ChaoGaoFangSi.XianXingChaoGao
                CurrentWay.ZuoChaoGao.GuoDuFangShi = ChaoGaoFangSi.XianXingChaoGao
                CurrentWay.YouChaoGao.GuoDuFangShi = ChaoGaoFangSi.XianXingChaoGao
            Else
                CurrentWay.ChaoGaoGuoDu = ChaoGaoFangSi.PaoWuXianChaoGao
                CurrentWay.PingJiaoDian.ChaoGaoGuoDu = ChaoGaoFangSi.PaoWuXianChaoGao
                CurrentWay.XianYuan.ChaoGaoGuoDu = ChaoGaoFangSi.PaoWuXianChaoGao
                CurrentWay.ZuoChaoGao.GuoDuFangShi = ChaoGaoFangSi.PaoWuXianChaoGao
                CurrentWay.YouChaoGao.GuoDuFangShi = ChaoGaoFangSi.PaoWuXianChaoGao
            End If

            If RdnZongXingZhuan.Checked Then
                CurrentWay.XuanZhuanZhou = XuanZhuanFangSi.ZhongXing
                CurrentWay.PingJiaoDian.XuanZhuanZhou = XuanZhuanFangSi.ZhongXing
            Else
                CurrentWay.XuanZhuanZhou = XuanZhuanFangSi.NenBian
                CurrentWay.PingJiaoDian.XuanZhuanZhou = XuanZhuanFangSi.NenBian
            End If
            ' In manual mode the width and crown slope are not read from the form. CurrentWay's
            ' existing values are still copied to the sub-objects below.
            If RdnSouDongBianPo.Checked Then
                CurrentWay.CaoGaoJiSuanFangSi = JiSuanFangSi.SouDong
            Else
                CurrentWay.CaoGaoJiSuanFangSi = JiSuanFangSi.ZhiDong
                ' IsNumeric is checked first, so the comparison below can convert the text without
                ' throwing. The full width must be greater than 0, while the crown slope may be 0.
                If Not IsNumeric(YaoSuLuMianKuan.Text) Then
                    MsgBox("请指定路面的全宽!", MsgBoxStyle.Exclamation, "类型错误")
                    YaoSuLuMianKuan.Text = ""
                    Return False
                End If
                If YaoSuLuMianKuan.Text <= 0 Then
                    MsgBox("路面的全宽要大于0!", MsgBoxStyle.Exclamation, "类型错误")
                    YaoSuLuMianKuan.Text = ""
                    Return False
                End If
                If Not IsNumeric(TxtLuMianKuan.Text) Then
                    MsgBox("请指定路拱横坡!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtLuMianKuan.Text = ""
                    Return False
                End If
                If TxtLuMianKuan.Text < 0 Then
                    MsgBox("路拱横坡要大于0!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtLuMianKuan.Text = ""
                    Return False
                End If
                CurrentWay.LuMiangKuanDu = YaoSuLuMianKuan.Text
                CurrentWay.LuMianHenPo = TxtLuMianKuan.Text
            End If
            ' Shoulder width and slope are validated in both slope modes, and each may be 0.
            If Not IsNumeric(YaoSuLuJianKuan.Text) Then
                MsgBox("请指定路肩宽!", MsgBoxStyle.Exclamation, "类型错误")
                YaoSuLuJianKuan.Text = ""
                Return False
            End If
            If YaoSuLuJianKuan.Text < 0 Then
                MsgBox("路肩宽要大于等于0!", MsgBoxStyle.Exclamation, "类型错误")
                YaoSuLuJianKuan.Text = ""
                Return False
            End If
            If Not IsNumeric(TxtLuJianPo.Text) Then
                MsgBox("请指定路肩横坡!", MsgBoxStyle.Exclamation, "类型错误")
                TxtLuJianPo.Text = ""
                Return False
            End If
            If TxtLuJianPo.Text < 0 Then
                MsgBox("路面肩坡要大于等于0!", MsgBoxStyle.Exclamation, "类型错误")
                TxtLuJianPo.Text = ""
                Return False
            End If
            '全宽与路拱横坡赋给两个横断面
            CurrentWay.PingJiaoDian.LuMiangKuanDu = CurrentWay.LuMiangKuanDu
            CurrentWay.PingJiaoDian.LuMianHenPo = CurrentWay.LuMianHenPo
            CurrentWay.XianYuan.LuMiangKuanDu = CurrentWay.LuMiangKuanDu
            CurrentWay.XianYuan.LuMianHenPo = CurrentWay.LuMianHenPo

            CurrentWay.LuJianKuan = YaoSuLuJianKuan.Text
            CurrentWay.LuJianHenPo = TxtLuJianPo.Text
            CurrentWay.PingJiaoDian.LuJianKuan = YaoSuLuJianKuan.Text
            CurrentWay.PingJiaoDian.LuJianHenPo = TxtLuJianPo.Text
            CurrentWay.XianYuan.LuJianKuan = YaoSuLuJianKuan.Text
            CurrentWay.XianYuan.LuJianHenPo = TxtLuJianPo.Text
        End If
        ' NeedCuSiHuanWay is raised before CurrentWay.UpDate, so handlers see the new settings
        ' before the design object recomputes.
        RaiseEvent NeedCuSiHuanWay()

        ' UpDate is skipped while AppNeedReg is set, and that same flag makes the function return
        ' False.
        If Not AppNeedReg Then
            CurrentWay.UpDate()
        End If
        Return Not (AppNeedReg)
    End Function


    Private Sub RightClickMenu_Clar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightClickMenu_Clar.Click
        ' SourceControl is the grid that was right-clicked to open the menu, so one set of
        ' handlers serves every grid that uses RightClickMenu.
        Dim cusidatagrid As DataGridView = RightClickMenu.SourceControl
        cusidatagrid.Rows.Clear()
    End Sub
    Private Sub RightClickMenu_DelLastRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightClickMenu_DelLastRow.Click
        '会删除最后一行
        Dim cusidatagrid As DataGridView = RightClickMenu.SourceControl
        ' Index Count - 2 is taken as the last data row, one above the final row, so a grid
        ' holding only that final row is left alone.
        If cusidatagrid.Rows.Count < 2 Then
            Exit Sub
        End If
        cusidatagrid.Rows.Remove(cusidatagrid.Rows(cusidatagrid.Rows.Count - 2))
    End Sub
    Private Sub RightClickMenu_AddRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightClickMenu_AddRow.Click
        Dim cusidatagrid As DataGridView = RightClickMenu.SourceControl
        cusidatagrid.Rows.Add()
    End Sub
    Private Sub RightClickMenu_CopyCell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightClickMenu_CopyCell.Click
        Dim cusidatagrid As DataGridView = RightClickMenu.SourceControl
        ' The value is kept in CellObject until the next copy, so one copy can be pasted into many
        ' cells or grids.
        Me.CellObject = cusidatagrid.CurrentCell.Value
    End Sub
    Private Sub RightClickMenu_PasteCell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightClickMenu_PasteCell.Click
        Dim cusidatagrid As DataGridView = RightClickMenu.SourceControl
        cusidatagrid.CurrentCell.Value = Me.CellObject
    End Sub

    Private Sub RightClickMenu_DataOutToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightClickMenu_DataOutToExcel.Click
        Dim xiangsuneirong As DataGridView = New DataGridView
        Try
            ' If the menu was opened over a control that is not a DataGridView, the cast fails and
            ' nothing is exported.
            xiangsuneirong = CType(RightClickMenu.SourceControl, DataGridView)
        Catch ex As Exception
            MsgBox("你没有选定表格,请确认指向当前的表格是活动的", , Me.Text)
            Exit Sub
        End Try
        Dim xlsheet As Object
        Dim xlapp, xlbooks As Object
        Try
            ' Excel is driven through late binding on Object variables, so each call on xlapp and
            ' xlsheet is resolved at run time.
            xlapp = New Excel.ApplicationClass
            xlapp.Visible = True
        Catch ex As Exception
            MsgBox("不能打开Excel,没有数据被输出", , Me.Text)
            Exit Sub
        End Try
        xlbooks = xlapp.Workbooks.Add
        xlsheet = xlbooks.ActiveSheet
        Dim row, col As Integer
        ' The last row (the new-entry row) is not exported. Excel cells are 1-based and row 1
        ' holds the headers, so grid cell (col 0, row 0) goes to sheet cell (2, 1).
        For col = 0 To xiangsuneirong.Columns.Count - 1
            xlsheet.Cells(1, col + 1) = xiangsuneirong.Columns(col).HeaderCell.Value
        Next col
        For row = 0 To xiangsuneirong.RowCount - 2
            For col = 0 To xiangsuneirong.Columns.Count - 1
                xlsheet.Cells(row + 2, col + 1) = xiangsuneirong(col, row).Value
            Next col
        Next row
        ' Focus returns to the form after the sheet is filled, so the completion message appears
        ' over it.
        Me.Activate()
        MsgBox("输出完成，请在EXCEL中检查输出内容", , Me.Text)
    End Sub

    '2008-7-25
    Private Sub XuanXiangKaChenged()
        Dim t As PictureBox
        Dim standstr As String
        ' If validation fails, the method exits before any panel is hidden, so the current drawing
        ' stays on screen.
        If Not UpdateJieMian() Then  ' 改变窗体空间数据更新到设计对象
            Exit Sub
        End If

        ' Every control in Panel1 is hidden first, and the Select Case then shows at most one
        ' picture, docked to fill the panel.
        For Each t In SplitContainer2.Panel1.Controls
            t.Visible = False
        Next

        Select Case TabControl1.SelectedIndex
            Case 0
                Me.PictureBox_ZuoBiaoToZhuangHao.Dock = DockStyle.Fill
                Me.PictureBox_ZuoBiaoToZhuangHao.Visible = True
            Case 1
                ' The range label shows start and end stations only when they differ, and
                ' otherwise it shows the bare caption.
                If Me.CurrentWay.QiZhuangHao <> Me.CurrentWay.ZhongZhuangHao Then
                    standstr = "计算范围：" & CurrentWay.QiZhuangHao & "到" & CurrentWay.ZhongZhuangHao & "中，"
                    Me.ToolStrip2.Items("ToolStripLabe_waySTtoEnd").Text = standstr
                Else
                    Me.ToolStrip2.Items("ToolStripLabe_waySTtoEnd").Text = "计算范围:"
                End If
                Me.PictureBox_PiLiangJiSuan.Dock = DockStyle.Fill
                Me.PictureBox_PiLiangJiSuan.Visible = True

            Case 2
                ' SuiDongChenged is raised both before and after the tunnel picture is shown.
                RaiseEvent SuiDongChenged()
                Me.PictureBox_SuiDongDuanMian.Dock = DockStyle.Fill
                Me.PictureBox_SuiDongDuanMian.Visible = True
                RaiseEvent SuiDongChenged()
                Exit Sub
            Case 3
                Me.PictureBox_ZhuiPo.Dock = DockStyle.Fill
                Me.PictureBox_ZhuiPo.Visible = True
            Case 4
                Me.PictureBox_DanXianYuan.Dock = DockStyle.Fill
                Me.PictureBox_DanXianYuan.Visible = True
            Case 5
                ' Tab 5 raises its event and resets the combo box but shows no picture, so Panel1
                ' stays empty. Tab 7, and any index not listed, also leave it empty.
                RaiseEvent DaDiToSiGongChenge()
                ToolStripCBXdaditosigong_dianOrAngle.SelectedIndex = 0
                Exit Sub
            Case 6
                Me.PictureBox_DaDiToSiGong.Dock = DockStyle.Fill
                Me.PictureBox_DaDiToSiGong.Visible = True
                ToolStripCBXdaditosigong_dianOrAngle.SelectedIndex = 0
            Case 7
                Exit Sub
        End Select
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        XuanXiangKaChenged()
    End Sub

    '执行项选项卡控制改变,调用选项卡
    Private Sub CalZhangHaoToZuoBiao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalZuoBiaoToZhangHao.Click, CalZhangHaoToZuoBiao.Click
        ' Setting SelectedIndex to a new value raises SelectedIndexChanged, which already calls
        ' XuanXiangKaChenged. The explicit call makes the refresh happen even when this tab is
        ' already selected, in which case no change event fires.
        TabControl1.SelectedIndex = 0
        XuanXiangKaChenged()
    End Sub

    Private Sub CalPingLiangJiSuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalPingLiangJiSuan.Click
        TabControl1.SelectedIndex = 1
        XuanXiangKaChenged()
    End Sub

    Private Sub CalSuiDaoKongZhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalSuiDaoKongZhi.Click
        TabControl1.SelectedIndex = 2
        XuanXiangKaChenged()
    End Sub

    Private Sub CalZhuiPo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalZhuiPo.Click
        TabControl1.SelectedIndex = 3
        XuanXiangKaChenged()
    End Sub

    Private Sub CalDanXianYuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalDanXianYuan.Click
        TabControl1.SelectedIndex = 4
        XuanXiangKaChenged()
    End Sub

    Private Sub CalZiJiaoToJiZuoBiao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalZiJiaoToJiZuoBiao.Click
        TabControl1.SelectedIndex = 5
        XuanXiangKaChenged()
    End Sub

    Private Sub CalDaDiToSiGong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalDaDiToSiGong.Click
        TabControl1.SelectedIndex = 6
        XuanXiangKaChenged()
    End Sub

End Class
End Namespace
