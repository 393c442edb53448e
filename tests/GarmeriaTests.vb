Imports garmeria

''' <summary>garmeria: its one window, GongLuGongCheng, driven through its own handlers.</summary>
Public Class GarmeriaTests
    ''' <summary>The window with a straight route due north from (1000, 1000) at station 0 to
    ''' (2000, 1000) at 1000, rising from 100 to 110, entered in the grids.</summary>
    Friend Shared Function WindowWithRoute() As GongLuGongCheng
        ' Clears the file and registry key that NewMachine removes before constructing the window,
        ' because constructing a GongLuGongCheng changes the use count kept in that file (see
        ' StartCountsAUse).
        NewMachine()
        Dim w As New GongLuGongCheng
        w.Show()
        EnterRoute(w)
        Return w
    End Function

    ''' <summary>
    ''' Two plan rows put JD0 at station 0, (1000, 1000), and JD1 at station 1000, (2000, 1000),
    ''' with every other value 0. The two profile rows give height 100 at station 0 and 110 at 1000.
    ''' That is a grade of 0.01, so station 100 sits at height 101 in the tests below.
    ''' </summary>
    Friend Shared Sub EnterRoute(ByVal w As GongLuGongCheng)
        w.DGV_PingJiaoDian.Rows.Add(1, "JD0", 0, 1000, 1000, 0, 0, 0, 0, 0)
        w.DGV_PingJiaoDian.Rows.Add(2, "JD1", 1000, 2000, 1000, 0, 0, 0, 0, 0)
        w.DGV_SuQuXian.Rows.Add(1, 0, 100, 0)
        w.DGV_SuQuXian.Rows.Add(2, 1000, 110, 0)
    End Sub

    Friend Shared Sub NewMachine()
        ' File.Delete raises nothing when the file is absent, so this works whether or not an
        ' earlier test created it. The folder comes from GARMERIA_SYSTEM_DIR, the same one
        ' UsesCounted reads.
        File.Delete(Path.Combine(Environment.GetEnvironmentVariable("GARMERIA_SYSTEM_DIR"), "khlyc.dll"))
        ' Passing False keeps DeleteSubKeyTree from throwing when the key does not exist.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("0001100101110011", False)
    End Sub

    Friend Shared Sub RightClick(ByVal w As GongLuGongCheng, ByVal grid As DataGridView)
        ' SetSourceControl is non-public on ContextMenuStrip, so it is called through reflection.
        ' Afterwards RightClickMenu.SourceControl is the given grid, and the menu commands clicked
        ' next act on that grid (see the context-menu and export tests).
        GetType(ContextMenuStrip).GetMethod("SetSourceControl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.RightClickMenu, {grid})
    End Sub

    ''' <summary>Runs 桩号计算坐标 on the rows of the coordinate grid, staking out from (1000, 1000).</summary>
    Friend Shared Sub StationToCoordinates(ByVal w As GongLuGongCheng)
        ' The stake-out station is read from two text boxes looked up by name in ToolStrip1.Items.
        ' With it at (1000, 1000), the distance in column 8 of the coordinate grid is measured
        ' from the route's start.
        w.ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text = "1000"
        w.ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text = "1000"
        ' Computing clicks are wrapped in NoMessages; the Messages wrapper is used instead
        ' wherever a message is expected.
        NoMessages(Sub() w.TabZuoBiaoToolBut_ZHtoZB.PerformClick())
    End Sub

    Friend Shared Sub CloseWindow(ByVal w As GongLuGongCheng)
        ' Closing goes through Messages rather than NoMessages, because closing can show a prompt
        ' (SavedRouteReopensWithItsPointsAndMode checks its text).
        Messages(Sub() w.Close())
    End Sub

    Friend Shared Function Cell(ByVal grid As DataGridView, ByVal col As Integer, ByVal row As Integer) As Double
        ' Cell values come back as Object; CDbl turns both the numbers the tests added and the
        ' results the window wrote into Double for the tolerance compares.
        Return CDbl(grid(col, row).Value)
    End Function

    <Fact>
    Public Sub StationToCoordinatesAndBack()
        Dim w = WindowWithRoute()
        ' The row holds number, station 100, offset 5 and angle 90. On the straight route this
        ' lands at X 1100, Y 1005 and height 100 + 100 × 0.01 = 101.
        w.TABZuoBiao_DGV.Rows.Add(1, 100, 5, 90)
        StationToCoordinates(w)
        Assert.Equal(1100.0, Cell(w.TABZuoBiao_DGV, 4, 0), 4)
        Assert.Equal(1005.0, Cell(w.TABZuoBiao_DGV, 5, 0), 4)
        Assert.Equal(101.0, Cell(w.TABZuoBiao_DGV, 6, 0), 4)
        ' Column 8 is the distance from the stake-out station (1000, 1000): √(100² + 5²) ≈
        ' 100.125.
        Assert.Equal(Math.Sqrt(100 ^ 2 + 5 ^ 2), Cell(w.TABZuoBiao_DGV, 8, 0), 3)
        w.TABZuoBiao_DGV.Rows.Clear()
        ' Station and offset are left empty and X 1250, Y 997 are given, so the reverse command
        ' fills them. 1250 − 1000 = 250 along the route, and 997 is 3 below the line's Y of 1000,
        ' giving offset −3. A positive offset therefore lies toward larger Y, matching 5 → 1005
        ' above.
        w.TABZuoBiao_DGV.Rows.Add(1, "", "", 90, 1250, 997)
        NoMessages(Sub() w.TabZuoBiaoToolBut_ZBtoZH.PerformClick())
        Assert.Equal(250.0, Cell(w.TABZuoBiao_DGV, 1, 0), 3)
        Assert.Equal(-3.0, Cell(w.TABZuoBiao_DGV, 2, 0), 3)
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub SavedRouteReopensWithItsPointsAndMode()
        Dim file = Path.Combine(Path.GetTempPath(), "garmeria-route.Dat")
        Dim w = WindowWithRoute()
        ' RdbPinMianZhongXin is set here so the reopen below can be checked to restore it and to
        ' leave RdbLuXianWaTian cleared.
        NoMessages(Sub() w.RdbPinMianZhongXin.PerformClick())
        Dim copy = Path.Combine(Path.GetTempPath(), "garmeria-route-copy.Dat")
        ' Both files are deleted first so the saves create them fresh.
        IO.File.Delete(file) : IO.File.Delete(copy)
        ' The empty arrays assert that neither Save nor Save As showed a message. The files are
        ' then compared line by line, so both commands must write the same text for the same
        ' route.
        Assert.Equal(New String() {}, WithFile(file, Sub() w.ToolSaveCurrentWay.PerformClick()))
        Assert.Equal(New String() {}, WithFile(copy, Sub() w.ToolSaveAsCurrentWay.PerformClick()))
        Assert.Equal(IO.File.ReadAllLines(file), IO.File.ReadAllLines(copy))
        ' After a new route the plan grid counts 1 row, against 3 once the two entered rows are
        ' read back.
        NoMessages(Sub() w.ToolNewWay.PerformClick())
        Assert.Equal(1, w.DGV_PingJiaoDian.Rows.Count)
        WithFile(file, Sub() w.ToolOpenOldWay.PerformClick())
        Assert.True(w.RdbPinMianZhongXin.Checked)
        Assert.False(w.RdbLuXianWaTian.Checked)
        Assert.Equal(3, w.DGV_PingJiaoDian.Rows.Count)
        ' Column 3 of the second row holds JD1's X, 2000, as entered.
        Assert.Equal(2000.0, Cell(w.DGV_PingJiaoDian, 3, 1), 6)
        ' Width, shoulder slope and 3D are changed after reopening and saved over the same file.
        ' The second reopen then shows whether the slope text comes back exactly as typed.
        w.YaoSuLuMianKuan.Text = "15" : w.TxtLuJianPo.Text = "0.04"
        NoMessages(Sub() w.Rdb3D.PerformClick())
        NoMessages(Sub() w.ToolSaveCurrentWay.PerformClick())
        NoMessages(Sub() w.ToolNewWay.PerformClick())
        WithFile(file, Sub() w.ToolOpenOldWay.PerformClick())
        Assert.Equal("0.04", w.TxtLuJianPo.Text)
        w.TABZuoBiao_DGV.Rows.Add(1, 100, 5, 90)
        ' Staking again after two reopens must give the same 1100 and 1005 as before.
        StationToCoordinates(w)
        Assert.Equal(1100.0, Cell(w.TABZuoBiao_DGV, 4, 0), 4)
        Assert.Equal(1005.0, Cell(w.TABZuoBiao_DGV, 5, 0), 4)
        ' Gathers every ToolStripMenuItem held in a non-public instance field of the window and
        ' keeps the shortcut keys of those that have one.
        Dim shortcuts = GetType(GongLuGongCheng).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Select(Function(m) TryCast(m.GetValue(w), ToolStripMenuItem)).Where(Function(m) m IsNot Nothing AndAlso m.ShortcutKeys <> Keys.None).Select(Function(m) m.ShortcutKeys).ToList()
        ' Equal counts before and after Distinct mean no two menu items share a shortcut. Ctrl+C
        ' and Ctrl+X must also stay unassigned.
        Assert.Equal(shortcuts.Count, shortcuts.Distinct().Count())
        Assert.DoesNotContain(Keys.Control Or Keys.C, shortcuts)
        Assert.DoesNotContain(Keys.Control Or Keys.X, shortcuts)
        ' Single fails unless closing shows exactly one message, and that message must be the
        ' modified-route prompt.
        Dim prompt = Messages(Sub() w.Close()).Single()
        Assert.StartsWith("你修改了当前线路", prompt)
    End Sub

    <Fact>
    Public Sub BatchRunsAscendingAndDescendingAtTheOffset()
        Dim w = WindowWithRoute()
        ' Runs the same batch twice, once from 100 up to 140 and once from 140 down to 100.
        For Each range In {("100", "140"), ("140", "100")}
            w.ToolStripTbx_StartZhuangHao.Text = range.Item1
            w.ToolStripTbx_EndZhuangHao.Text = range.Item2
            w.ToolStripTbx_PianJu.Text = "-4"
            ' Offset −4 and spacing 20 give stations 100, 120 and 140, for which the grid is
            ' expected to count 4 rows.
            w.ToolStripTbx_JianJu.Text = "20"
            NoMessages(Sub() w.ToolStripButton_PianLianStart.PerformClick())
            Assert.Equal(4, w.DataGridView1.Rows.Count)
            ' Ascending order puts station 100 at row 0 and descending puts it at row 2. The other
            ' end, station 140 with X 1140, is at row 2 − first either way.
            Dim first = If(range.Item1 = "100", 0, 2)
            Assert.Equal(1100.0, Cell(w.DataGridView1, 3, first), 4)
            ' Offset −4 moves Y from 1000 to 996, the side opposite to positive offsets.
            Assert.Equal(996.0, Cell(w.DataGridView1, 4, first), 4)
            Assert.Equal(101.0, Cell(w.DataGridView1, 5, first), 4)
            Assert.Equal(1140.0, Cell(w.DataGridView1, 3, 2 - first), 4)
        Next
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub ManualSuperelevationIsUsedIn3DModeOnANewRoute()
        ' Built directly rather than through WindowWithRoute, so that 3D and manual options are
        ' set before a new route is started and entered.
        NewMachine()
        Dim w As New GongLuGongCheng
        w.Show()
        NoMessages(Sub() w.Rdb3D.PerformClick())
        NoMessages(Sub() w.RdnSouDongBianPo.PerformClick())
        ' The route and tables are entered after ToolNewWay, so the heights below also show that
        ' the options chosen earlier survive starting a new route.
        NoMessages(Sub() w.ToolNewWay.PerformClick())
        EnterRoute(w)
        ' Left table: station, width 7.5 and slope 2 at every station, a constant 2%.
        w.DGV_ZuoChaoGao.Rows.Add(1, 0, 7.5, 2)
        w.DGV_ZuoChaoGao.Rows.Add(2, 500, 7.5, 2)
        w.DGV_ZuoChaoGao.Rows.Add(3, 1000, 7.5, 2)
        ' Right table: −3% at stations 0 and 500, then 5% at 1000, so only the 500–1000 section
        ' changes slope.
        w.DGV_YouChaoGao.Rows.Add(1, 0, 7.5, -3)
        w.DGV_YouChaoGao.Rows.Add(2, 500, 7.5, -3)
        w.DGV_YouChaoGao.Rows.Add(3, 1000, 7.5, 5)
        ' Shoulder width and slope are set, but every staked offset is 5, inside the 7.5 width.
        ' Only the table slopes therefore enter the expected heights.
        w.YaoSuLuJianKuan.Text = "0.75"
        w.TxtLuJianPo.Text = "4"
        w.TABZuoBiao_DGV.Rows.Add(1, 100, 5, 90)
        ' Same station on the other side. Positive offsets use the right table and negative ones
        ' the left, as the expected heights 101 − 5 × 0.03 and 101 + 5 × 0.02 show.
        w.TABZuoBiao_DGV.Rows.Add(2, 100, -5, 90)
        w.TABZuoBiao_DGV.Rows.Add(3, 625, 5, 90)
        w.TABZuoBiao_DGV.Rows.Add(4, 1000, 5, 90)
        ' Selected after the tables are filled and just before staking; the expected height at 625
        ' is the parabolic value traced below under this option.
        NoMessages(Sub() w.RdnGaoCiChaoGao.PerformClick())
        StationToCoordinates(w)
        Assert.Equal(101 - 0.15, Cell(w.TABZuoBiao_DGV, 6, 0), 4)
        Assert.Equal(101 + 0.1, Cell(w.TABZuoBiao_DGV, 6, 1), 4)
        ' A quarter into the parabolic rise from -3 to 5: -3 + 8 * (3/16 - 2/64) = -1.75.
        Assert.Equal(106.25 - 5 * 0.0175, Cell(w.TABZuoBiao_DGV, 6, 2), 4)
        ' At the last section's station the right side has its 5%.
        Assert.Equal(110 + 5 * 0.05, Cell(w.TABZuoBiao_DGV, 6, 3), 4)
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub GridContextMenuNumbersAddsDeletesCopiesAndPastes()
        Dim w = WindowWithRoute()
        Dim grid = w.DGV_PingJiaoDian
        RightClick(w, grid)
        ' AddRow brings the count to 4, and the first column then reads 1, 2, 3 down the rows.
        w.RightClickMenu_AddRow.PerformClick()
        Assert.Equal(4, grid.Rows.Count)
        Assert.Equal({1, 2, 3}, Enumerable.Range(0, 3).Select(Function(i) CInt(grid(0, i).Value)))
        grid.CurrentCell = grid(3, 1)
        ' Copies row 1's X cell, 2000, and pastes it into the same column of the added row.
        w.RightClickMenu_CopyCell.PerformClick()
        grid.CurrentCell = grid(3, 2)
        w.RightClickMenu_PasteCell.PerformClick()
        Assert.Equal(2000.0, Cell(grid, 3, 2), 6)
        ' DelLastRow takes the count back to 3, and Clar leaves only 1.
        w.RightClickMenu_DelLastRow.PerformClick()
        Assert.Equal(3, grid.Rows.Count)
        w.RightClickMenu_Clar.PerformClick()
        Assert.Equal(1, grid.Rows.Count)
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub GridExportsToExcel()
        Dim w = WindowWithRoute()
        ' Deleting first makes the later read prove that the export wrote the file.
        File.Delete(Microsoft.Office.Interop.Excel.Worksheet.FileName)
        RightClick(w, w.DGV_SuQuXian)
        Dim texts = Messages(Sub() w.RightClickMenu_DataOutToExcel.PerformClick())
        Assert.Equal({"输出完成，请在EXCEL中检查输出内容"}, texts)
        ' Expects a header line plus one comma-separated line per entered profile row. The last
        ' line is the second row, 2, 1000, 110, 0.
        Dim lines = File.ReadAllLines(Microsoft.Office.Interop.Excel.Worksheet.FileName)
        Assert.Equal(3, lines.Length)
        Assert.StartsWith("序号,", lines(0))
        Assert.Equal("2,1000,110,0", lines(2))
        CloseWindow(w)
    End Sub

    Private Shared Function UsesCounted() As Integer
        ' The use count is the first line of the file NewMachine deletes, parsed as an integer.
        ' File.ReadAllLines throws on a missing file, so callers read it only after a window has
        ' been constructed.
        Return CInt(File.ReadAllLines(Path.Combine(Environment.GetEnvironmentVariable("GARMERIA_SYSTEM_DIR"), "khlyc.dll"))(0))
    End Function

    <Fact>
    Public Sub AboutShowsTheSerialInFourGroups()
        NewMachine()
        Dim w As New GongLuGongCheng
        w.Show()
        Dim serial As String = Nothing
        ' Forms other than AboutMe are ignored. The about box's four serial boxes are read and
        ' then closed with its OK button.
        WithDialogs(Sub(f)
                        Dim about = TryCast(f, AboutMe)
                        If about Is Nothing Then Return
                        serial = String.Join(" ", about.TextBoxXuliehao1.Text, about.TextBoxXuliehao2.Text, about.TextBoxXuliehao3.Text, about.TextBoxXuliehao4.Text)
                        about.ButtonAboutMeOk.PerformClick()
                    End Sub, Sub() w.AboutToolStripMenuItem.PerformClick())
        ' Four groups of four uppercase hex digits joined by single spaces.
        Assert.Matches("^[0-9A-F]{4} [0-9A-F]{4} [0-9A-F]{4} [0-9A-F]{4}$", serial)
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub StartCountsAUse()
        NewMachine()
        ' Constructed without Show; building the window is what counts a use, and it also
        ' recreates the file before the count is read.
        Dim first As New GongLuGongCheng
        Dim count = UsesCounted()
        ' A second construction must raise the count by exactly one, and a fresh state needs no
        ' registration.
        Dim second As New GongLuGongCheng
        Assert.Equal(count + 1, UsesCounted())
        Assert.False(second.AppNeedReg)
        first.Dispose()
        second.Dispose()
    End Sub

    <Fact>
    Public Sub UsedUpTrialAsksForRegistrationAndAWrongCodeChangesNothing()
        NewMachine()
        Try
            Dim checks = 0
            ' Calls CheckMe until it returns False. The cap of 60 ends the loop if it never does,
            ' and the range check then fails.
            While New CheckZuCe().CheckMe() AndAlso checks < 60
                checks += 1
            End While
            ' A fresh state is expected to pass between 45 and 50 checks.
            Assert.InRange(checks, 45, 50)
            Dim w = New GongLuGongCheng
            w.Show()
            Assert.True(w.AppNeedReg)
            EnterRoute(w)
            ' Count taken before the blocked computation, to show below that a refused use is not
            ' counted.
            Dim count = UsesCounted()
            Dim serial As String = Nothing
            Dim texts As New List(Of String)
            WithDialogs(Sub(f)
                            ' Message boxes are recorded and closed. The first must be the
                            ' registration-needed message, and the about box follows it.
                            If MessageText(f) IsNot Nothing Then texts.Add(MessageText(f)) : f.Close() : Return
                            Dim about = TryCast(f, AboutMe)
                            If about Is Nothing Then Return
                            serial = String.Join(" ", about.TextBoxXuliehao1.Text, about.TextBoxXuliehao2.Text, about.TextBoxXuliehao3.Text, about.TextBoxXuliehao4.Text)
                            ' A registration code the assertions expect to be rejected is entered
                            ' and confirmed. Registration must still be needed, the count must be
                            ' unchanged and CheckMe must stay False.
                            about.TextBoxZuCeHao1.Text = "0000" : about.TextBoxZuCeHao2.Text = "0000" : about.TextBoxZuCeHao3.Text = "0000" : about.TextBoxZuCeHao4.Text = "0000"
                            about.ButtonAboutMeOk.PerformClick()
                        End Sub, Sub() w.TabZuoBiaoToolBut_ZHtoZB.PerformClick())
            Assert.Equal("你需要注册后才能继续使用本软件", texts.First())
            Assert.Matches("^[0-9A-F]{4} [0-9A-F]{4} [0-9A-F]{4} [0-9A-F]{4}$", serial)
            Assert.True(w.AppNeedReg)
            Assert.Equal(count, UsesCounted())
            Assert.False(New CheckZuCe().CheckMe())
            Messages(Sub() w.Close())
        Finally
            ' Runs even when an assertion fails, so the used-up trial does not carry into other
            ' tests.
            NewMachine()
        End Try
    End Sub

    <Fact>
    Public Sub ImportsTheTablesAndReportsAFaultyFile()
        NewMachine()
        Dim w As New GongLuGongCheng
        w.Show()
        ' Each import is expected to show exactly the one data-read message.
        Assert.Equal({"当前文件中数据已读出"}, WithFile(DataFile("g-jd.csv"), Sub() w.ToolPingJiaoDian.PerformClick()))
        Assert.Equal({"当前文件中数据已读出"}, WithFile(DataFile("g-su.csv"), Sub() w.ToolSuJiaoDian.PerformClick()))
        Assert.Equal({"当前文件中数据已读出"}, WithFile(DataFile("g-cg.csv"), Sub() w.ToolChaoGao.PerformClick()))
        ' After the imports, the plan grid counts 3 rows and the right superelevation grid 4.
        Assert.Equal(3, w.DGV_PingJiaoDian.Rows.Count)
        Assert.Equal(4, w.DGV_YouChaoGao.Rows.Count)
        NoMessages(Sub() w.Rdb3D.PerformClick())
        NoMessages(Sub() w.RdnSouDongBianPo.PerformClick())
        w.YaoSuLuJianKuan.Text = "0.75"
        w.TxtLuJianPo.Text = "4"
        w.TABZuoBiao_DGV.Rows.Add(1, 100, 5, 90)
        ' Station 100 at offset 5 gives the same Y and height as the manual superelevation test,
        ' 101 − 5 × 0.03. The imported files therefore match that route with −3% on the right at
        ' station 100.
        StationToCoordinates(w)
        Assert.Equal(1005.0, Cell(w.TABZuoBiao_DGV, 5, 0), 4)
        Assert.Equal(101 - 0.15, Cell(w.TABZuoBiao_DGV, 6, 0), 4)
        Assert.Equal({"文件中第1行格式有错"}, WithFile(DataFile("bad.csv"), Sub() w.ToolSuJiaoDian.PerformClick()))
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub RectangularToPolarAndBack()
        NewMachine()
        Dim w As New GongLuGongCheng
        w.Show()
        NoMessages(Sub() w.CalZiJiaoToJiZuoBiao.PerformClick())
        ' Start (1000, 1000), bearing 30°0′0″, distance 100. X = 1000 + 100 cos 30° ≈ 1086.6025
        ' and Y = 1000 + 100 sin 30° = 1050, so bearings turn from the X axis toward Y.
        w.TxtAX.Text = "1000" : w.TxtAY.Text = "1000"
        w.TxtFanngDu.Text = "30" : w.TxtFanngfen.Text = "0" : w.TxtFanngMiao.Text = "0" : w.txtPingJu.Text = "100"
        NoMessages(Sub() w.BtnZuoBianRec.PerformClick())
        Assert.Equal(1086.6025, CDbl(w.txtQianDianX.Text), 4)
        Assert.Equal(1050.0, CDbl(w.TxtQianDianY.Text), 4)
        w.txtQianDianX.Text = "1086.6025404" : w.TxtQianDianY.Text = "1050"
        ' The reverse command must take the front point back to distance 100 and to exactly 30, 0,
        ' 0 in the degree, minute and second boxes.
        NoMessages(Sub() w.BtnZuoBianPol.PerformClick())
        Assert.Equal(100.0, CDbl(w.txtPingJu.Text), 6)
        Assert.Equal({"30", "0", "0"}, {w.TxtFanngDu.Text, w.TxtFanngfen.Text, w.TxtFanngMiao.Text})
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub AngleJustUnderAWholeMinuteIsShownCarried()
        ' 30° less 0.004″ is 29°59′59.996″. Seconds that round to 60 must be carried, giving
        ' 30°0′0″ rather than 29°59′60″.
        Dim a = MainFunctionAndSub.RadToDuFenMiao((30 - 0.004 / 3600) * Math.PI / 180)
        Assert.Equal((30L, 0L, 0.0), (a.du, a.mm, a.ss))
        a = MainFunctionAndSub.RadToDuFenMiao((45 + 30 / 60 + 15.5 / 3600) * Math.PI / 180)
        Assert.Equal((45L, 30L, 15.5), (a.du, a.mm, a.ss))
        ' (1 + 1/60)° must come back as 1°1′0″ despite floating-point error in the minute.
        a = MainFunctionAndSub.RadToDuFenMiao((1 + 1 / 60) * Math.PI / 180)
        Assert.Equal((1L, 1L, 0.0), (a.du, a.mm, a.ss))
        ' DegToRad reads 45.3 as degrees and minutes, 45°30′ = 45.5°, not as 45.3 decimal degrees.
        Assert.Equal((45 + 30 / 60) * Math.PI / 180, MainFunctionAndSub.DegToRad(45.3), 12)
    End Sub

    <Fact>
    Public Sub ControlPointsAreReadAndAdded()
        NewMachine()
        Dim w As New GongLuGongCheng
        w.Show()
        ' The file fills the combo with K1 and K2 and puts the first point's X into the station
        ' box.
        Assert.Equal({"当前文件中数据已读出"}, WithFile(DataFile("g-kz.csv"), Sub() w.ToolStripTextBox_ReadPoint.PerformClick()))
        Assert.Equal({"K1", "K2"}, w.ToolStripComboBoxKongZhiDian.Items.Cast(Of String)())
        Assert.Equal("1000", w.ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text)
        ' Selecting K2 loads its coordinates, here Y 1010.
        w.ToolStripComboBoxKongZhiDian.SelectedIndex = 1
        Assert.Equal("1010", w.ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text)
        ' A new name with typed coordinates is added by JiaRu, growing the list to three.
        w.ToolStripComboBoxKongZhiDian.Text = "K3"
        w.ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text = "1300"
        w.ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text = "990"
        Assert.Equal({"当前测站点已加入为控制点"}, Messages(Sub() w.ToolStripTextBox_JiaRu.PerformClick()))
        Assert.Equal(3, w.ToolStripComboBoxKongZhiDian.Items.Count)
        ' A file with a bad line is not overwritten when the page loses focus.
        Dim points = Path.Combine(Path.GetTempPath(), "g-points.csv")
        IO.File.WriteAllLines(points, {IO.File.ReadAllLines(DataFile("g-kz.csv"))(0), "bad"})
        Assert.Equal({"文件中第2行格式有错"}, WithFile(points, Sub() w.ToolStripTextBox_ReadPoint.PerformClick()))
        ' OnLostFocus is protected, so it is invoked through reflection on the page. The file must
        ' still have its two lines afterwards.
        NoMessages(Sub() GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.Page_ZuoBiao, {EventArgs.Empty}))
        Assert.Equal(2, IO.File.ReadAllLines(points).Length)
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub ConeSlopeGivesTheMeasuredPointsHeightOffTheSlope()
        NewMachine()
        Dim w As New GongLuGongCheng
        w.Show()
        ' The centre X box must be 85 pixels wide.
        Assert.Equal(85, w.ToolStripTBX_ZhuiPo_YuanXingX.Bounds.Width)
        ' With both ratio boxes at 1 and angle 0, the results match a surface falling 1 per metre
        ' from height 100 at the centre. The first point is 5 away, so the surface is at 95 and
        ' the measured 96 is 1 above. The second is 10 away, so the surface is at 90 and 88 is 2
        ' below.
        w.ToolStripTBX_ZhuiPo_YuanXingX.Text = "1000" : w.ToolStripTBX_ZhuiPo_YuanXingY.Text = "1000" : w.ToolStripTBX_ZhuiPo_YuanXingH.Text = "100"
        w.ToolStripTBX_ZhuiPo_ab.Text = "1" : w.ToolStripTBX_ZhuiPo_am.Text = "1"
        w.ToolStripTBX_ZhuiPo_aDu.Text = "0" : w.ToolStripTBX_ZhuiPo_aFen.Text = "0" : w.ToolStripTBX_ZhuiPo_aMiao.Text = "0"
        w.CustomDataGridView_ZhuiPo.Rows.Add(1, 1003, 1004, 96)
        w.CustomDataGridView_ZhuiPo.Rows.Add(2, 1006, 1008, 88)
        NoMessages(Sub() w.ToolStripTBX_ZhuiPo_Cal.PerformClick())
        Assert.Equal(1.0, Cell(w.CustomDataGridView_ZhuiPo, 4, 0), 3)
        ' A point above gets its value in column 4 and a point below in column 5, with "/" in the
        ' other column.
        Assert.Equal("/", w.CustomDataGridView_ZhuiPo(5, 0).Value)
        Assert.Equal("/", w.CustomDataGridView_ZhuiPo(4, 1).Value)
        Assert.Equal(-2.0, Cell(w.CustomDataGridView_ZhuiPo, 5, 1), 3)
        Assert.Equal("向中移：1", w.CustomDataGridView_ZhuiPo(6, 0).Value)
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub SurveyToSiteCoordinatesAndBack()
        NewMachine()
        Dim w As New GongLuGongCheng
        w.Show()
        WithFile(DataFile("g-dd.csv"), Sub() w.ToolStripCBXdaditosigong_ReadData.PerformClick())
        ' The data file gives the grid a count of 3 rows.
        Assert.Equal(3, w.CustomDataGridView_DaDiToSiGong.Rows.Count)
        w.ToolStripdaditosigong_QiDianX.Text = "1000" : w.ToolStripdaditosigong_QiDianY.Text = "1000"
        ' Origin (1000, 1000), mode index 1 and bearing 90°. The first point comes out 10 along
        ' and 0 across, the second 5 across on either side.
        w.ToolStripCBXdaditosigong_dianOrAngle.SelectedIndex = 1
        w.ToolStripdaditosigong_FangWuiDu.Text = "90" : w.ToolStripdaditosigong_FangWuiFen.Text = "0" : w.ToolStripdaditosigong_FangWuiMiao.Text = "0"
        NoMessages(Sub() w.ToolStripCBXdaditosigong_Cal.PerformClick())
        Assert.Equal(10.0, Cell(w.CustomDataGridView_DaDiToSiGong, 3, 0), 4)
        Assert.Equal(0.0, Cell(w.CustomDataGridView_DaDiToSiGong, 4, 0), 4)
        Assert.Equal(5.0, Math.Abs(Cell(w.CustomDataGridView_DaDiToSiGong, 4, 1)), 4)
        ' Toggles the direction. Site point (10, 0) must map back to (1000, 1010), so 10 along a
        ' 90° axis moves Y only.
        w.ToolStripButton_dadiOrSiGong.PerformClick()
        w.CustomDataGridView_DaDiToSiGong(1, 0).Value = 10
        w.CustomDataGridView_DaDiToSiGong(2, 0).Value = 0
        NoMessages(Sub() w.ToolStripCBXdaditosigong_Cal.PerformClick())
        Assert.Equal(1000.0, Cell(w.CustomDataGridView_DaDiToSiGong, 3, 0), 4)
        Assert.Equal(1010.0, Cell(w.CustomDataGridView_DaDiToSiGong, 4, 0), 4)
        ' Each call sets the degrees and 30 minutes, computes, and returns the first point's
        ' results rounded to 6 places.
        Dim rotated = Function(du As String)
                          w.ToolStripdaditosigong_FangWuiDu.Text = du : w.ToolStripdaditosigong_FangWuiFen.Text = "30"
                          NoMessages(Sub() w.ToolStripCBXdaditosigong_Cal.PerformClick())
                          Return {Math.Round(Cell(w.CustomDataGridView_DaDiToSiGong, 3, 0), 6), Math.Round(Cell(w.CustomDataGridView_DaDiToSiGong, 4, 0), 6)}
                      End Function
        ' 329°30′ is 329.5°. −30°30′ must be read as −30.5°, which is 329.5° less 360, so both
        ' give the same result.
        Assert.Equal(rotated("329"), rotated("-30"))
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub OneElementForwardAndReverse()
        NewMachine()
        Dim w As New GongLuGongCheng
        w.Show()
        ' Radii of 1E+30 at both ends make the 100-long element a straight, starting at (1000,
        ' 1000) with bearing 0.
        w.ToolStrip_Page_DanDianYuan_QidianR.Text = "1E+30" : w.ToolStrip_Page_DanDianYuan_ZhongDianR.Text = "1E+30"
        w.ToolStrip_Page_DanDianYuan_QidianChang.Text = "100"
        w.ToolStrip_Page_DanDianYuan_QidianX.Text = "1000" : w.ToolStrip_Page_DanDianYuan_QidianY.Text = "1000"
        w.ToolStrip_Page_DanDianYuan_QidianDu.Text = "0"
        WithFile(DataFile("g-dxy.csv"), Sub() w.ToolStrip_Page_DanDianYuan_ReadData.PerformClick())
        ' Station 150 lies beyond the 100-long element, so that row gets the out-of-range text in
        ' column 7 while in-range rows leave it empty.
        w.DataGridVieW_Page_DanXianYuan.Rows.Add(3, 150, 0)
        w.DataGridVieW_Page_DanXianYuan.CurrentCell = w.DataGridVieW_Page_DanXianYuan(1, 0)
        For Each row As DataGridViewRow In w.DataGridVieW_Page_DanXianYuan.Rows
            ' Column 3 is set to 90 on every data row; IsNewRow skips the grid's empty entry row.
            If Not row.IsNewRow Then row.Cells(3).Value = 90
        Next
        NoMessages(Sub() w.ToolStrip_Page_DanDianYuan_Cal.PerformClick())
        ' The first file row must give X 1050, Y 1002, and the second Y 997, on the other side of
        ' the line.
        Assert.Equal(1050.0, Cell(w.DataGridVieW_Page_DanXianYuan, 4, 0), 4)
        Assert.Equal(1002.0, Cell(w.DataGridVieW_Page_DanXianYuan, 5, 0), 4)
        Assert.Equal(997.0, Cell(w.DataGridVieW_Page_DanXianYuan, 5, 1), 4)
        Assert.Equal({Nothing, Nothing, "所计算的点超出线路范围"}, Enumerable.Range(0, 3).Select(Function(i) w.DataGridVieW_Page_DanXianYuan(7, i).Value))
        w.DataGridVieW_Page_DanXianYuan.Rows.RemoveAt(2)
        ' QieHuan switches direction. With one row left, the point (1030, 995) must give station
        ' 30 and offset −5.
        w.ToolStrip_Page_DanDianYuan_QieHuan.PerformClick()
        w.DataGridVieW_Page_DanXianYuan.Rows.RemoveAt(1)
        w.DataGridVieW_Page_DanXianYuan(1, 0).Value = 1030
        w.DataGridVieW_Page_DanXianYuan(2, 0).Value = 995
        NoMessages(Sub() w.ToolStrip_Page_DanDianYuan_Cal.PerformClick())
        Assert.Equal(30.0, Cell(w.DataGridVieW_Page_DanXianYuan, 4, 0), 3)
        Assert.Equal(-5.0, Cell(w.DataGridVieW_Page_DanXianYuan, 5, 0), 3)
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub RouteByElementsEnteredAndImported()
        NewMachine()
        Dim w As New GongLuGongCheng
        w.Show()
        ' Two elements of length 500 with radii 1E+30, so both are straights: one from (1000,
        ' 1000) at station 0, the other from (1500, 1000) at 500.
        NoMessages(Sub() w.RdnXianYuanFa.PerformClick())
        w.DGV_XianYuan.Rows.Add(1, 0, 1000, 1000, 0, 1.0E+30, 1.0E+30, 500)
        w.DGV_XianYuan.Rows.Add(2, 500, 1500, 1000, 0, 1.0E+30, 1.0E+30, 500)
        w.DGV_SuQuXian.Rows.Add(1, 0, 100, 0)
        w.DGV_SuQuXian.Rows.Add(2, 1000, 110, 0)
        ' Station 600 is 100 into the second element, hence X 1600; offset 5 gives Y 1005.
        w.TABZuoBiao_DGV.Rows.Add(1, 600, 5, 90)
        StationToCoordinates(w)
        Assert.Equal(1600.0, Cell(w.TABZuoBiao_DGV, 4, 0), 4)
        Assert.Equal(1005.0, Cell(w.TABZuoBiao_DGV, 5, 0), 4)
        ' Importing replaces the hand-entered elements. The grid then counts 3 rows, and station
        ' 200 gives X 1200.
        Assert.Equal({"当前文件中数据已读出"}, WithFile(DataFile("g-xy.csv"), Sub() w.ToolXianYuan.PerformClick()))
        Assert.Equal(3, w.DGV_XianYuan.Rows.Count)
        w.TABZuoBiao_DGV(1, 0).Value = 200
        StationToCoordinates(w)
        Assert.Equal(1200.0, Cell(w.TABZuoBiao_DGV, 4, 0), 4)
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub TunnelSectionOverAndUnderBreakInBothModes()
        Dim w = WindowWithRoute()
        NoMessages(Sub() w.CalSuiDaoKongZhi.PerformClick())
        ' Reading the section fills the input grid; row 0, column 6 is 10.
        WithFile(DataFile("g-sd.csv"), Sub() w.ToolStripSuiDong_ReadDuanMian.PerformClick())
        Assert.Equal(10.0, Cell(w.CustomDataGridView_suiDongInput, 6, 0), 6)
        Dim saved = Path.Combine(Path.GetTempPath(), "garmeria-section.csv")
        IO.File.Delete(saved)
        ' Saving right after reading must reproduce the file line for line.
        Assert.Equal({"设计断面数据已保存"}, WithFile(saved, Sub() w.ToolStripSuiDong_SsaveDuanMian.PerformClick()))
        Assert.Equal(File.ReadAllLines(DataFile("g-sd.csv")), File.ReadAllLines(saved))
        w.CustomDataGridView_suiDongInput(4, 0).Value = 5 : w.CustomDataGridView_suiDongInput(5, 0).Value = 5
        w.CustomDataGridView_suiDongInput(6, 0).Value = 31.4159
        IO.File.Delete(saved)
        Assert.Equal({"设计断面数据已保存"}, WithFile(saved, Sub() w.ToolStripSuiDong_SsaveDuanMian.PerformClick()))
        ' After the edits, the saved file is a first line of 1 followed by the row's cells in
        ' order, comma-separated, with the edited values as typed.
        Assert.Equal({"1", "1,0,0,0,5,5,31.4159"}, File.ReadAllLines(saved))
        WithFile(DataFile("g-sd.csv"), Sub() w.ToolStripSuiDong_ReadDuanMian.PerformClick())
        ' The file is read again to restore the section, and InputOrCal then switches to the
        ' measured-point side.
        w.ToolStripSuiDong_InputOrCal.PerformClick()
        WithFile(DataFile("g-sdp.csv"), Sub() w.ToolStripSuiDong_ReadSiCeDian.PerformClick())
        NoMessages(Sub() w.ToolStripSuiDong_CalDuanMian.PerformClick())
        Dim grid = w.CustomDataGridView_suiDongOutput
        ' One measured point gives 2 in column 5, the other −3 in column 4.
        Assert.Equal(2.0, Cell(grid, 5, 0), 3)
        Assert.Equal(-3.0, Cell(grid, 4, 1), 3)
        ' Xscale and Yscale are private and read through Member; both must be positive after a
        ' computation.
        Assert.True(CDbl(Member(w, "Xscale")) > 0 AndAlso CDbl(Member(w, "Yscale")) > 0)
        ' Route index 1 with its own point file. This computation may show messages, so it is
        ' wrapped in Messages.
        w.ToolStripSuiDong_selectXianLu.SelectedIndex = 1
        WithFile(DataFile("g-sdr.csv"), Sub() w.ToolStripSuiDong_ReadSiCeDian.PerformClick())
        Messages(Sub() w.ToolStripSuiDong_CalDuanMian.PerformClick())
        Assert.Equal(100.0, Cell(grid, 6, 0), 3)
        Assert.Equal(2.0, Cell(grid, 7, 0), 3)
        Assert.Equal(2.0, Cell(grid, 5, 0), 3)
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub AutomaticSuperelevationHasNoStepWhereTheFirstSpiralsSidesStartToTurn()
        NewMachine()
        Dim w As New GongLuGongCheng
        w.Show()
        NoMessages(Sub() w.Rdb3D.PerformClick())
        NoMessages(Sub() w.RdnZiDongBianPo.PerformClick())
        w.DGV_PingJiaoDian.Rows.Add(1, "JD0", 0, 1000, 1000, 0, 0, 0, 0, 0)
        w.DGV_PingJiaoDian.Rows.Add(2, "JD1", 1000, 2000, 1000, 100, 100, 500, 0, 0.06)
        w.DGV_PingJiaoDian.Rows.Add(3, "JD2", 2000, 2000, 2000, 0, 0, 0, 0, 0)
        w.DGV_SuQuXian.Rows.Add(1, 0, 100, 0)
        w.DGV_SuQuXian.Rows.Add(2, 2000, 120, 0)
        w.YaoSuLuMianKuan.Text = "15" : w.TxtLuMianKuan.Text = "0.02"
        w.YaoSuLuJianKuan.Text = "0.75" : w.TxtLuJianPo.Text = "0.04"
        ' ZH is at 449.18, and the outer side starts to turn 50 m on (2 * 0.02 / 0.08 * Ls).
        For Each station In {449.0, 449.4, 499.0, 499.4}
            ' Each station gets a point 3 to each side; the row numbers come from the grid's
            ' running count.
            For Each offset In {-3, 3}
                w.TABZuoBiao_DGV.Rows.Add(w.TABZuoBiao_DGV.Rows.Count, station, offset, 90)
            Next
        Next
        StationToCoordinates(w)
        ' Rows 0, 1, 4 and 5 are the two sides at 449.0 and 499.0, and row + 2 is the same side
        ' 0.4 further on. The centreline rises 0.01 per metre (100 to 120 over 2000), which is
        ' 0.004 over 0.4. A difference within 0 to 0.01 allows that grade but no step in
        ' crossfall.
        For Each row In {0, 1, 4, 5}
            Assert.InRange(Cell(w.TABZuoBiao_DGV, 6, row + 2) - Cell(w.TABZuoBiao_DGV, 6, row), 0.0, 0.01)
        Next
        ' At the curve's HZ, which the line works out within a few units of its last digit from
        ' the one the IP gives, the point is the one just before it.
        Dim way As HighWay = Member(w, "CurrentWay")
        ' Takes the HZ station's raw bits so the loop can step through neighbouring doubles.
        Dim hz = BitConverter.DoubleToInt64Bits(way.PingJiaoDian.Item(2).HZLiCheng)
        ' Reference point taken a micrometre before HZ.
        Dim nearHz = way.GetWayCoordinates(New LiChengPoint With {.Licheng = BitConverter.Int64BitsToDouble(hz) - 0.000001}, Math.PI / 2, True)
        ' For each of the 129 doubles from 64 units of the last place below HZ to 64 above, the
        ' coordinates must match the reference to 3 decimals.
        For k = -64 To 64
            Dim atHz = way.GetWayCoordinates(New LiChengPoint With {.Licheng = BitConverter.Int64BitsToDouble(hz + k)}, Math.PI / 2, True)
            Assert.Equal(nearHz.x, atHz.x, 3) : Assert.Equal(nearHz.y, atHz.y, 3)
        Next
        CloseWindow(w)
    End Sub

    <Fact>
    Public Sub CrossfallAutomaticOnAStraightAndManualWithWidening()
        Dim w = WindowWithRoute()
        NoMessages(Sub() w.Rdb3D.PerformClick())
        NoMessages(Sub() w.RdnZiDongBianPo.PerformClick())
        w.YaoSuLuMianKuan.Text = "15" : w.TxtLuMianKuan.Text = "0.02"
        w.YaoSuLuJianKuan.Text = "0.75" : w.TxtLuJianPo.Text = "0.04"
        w.TABZuoBiao_DGV.Rows.Add(1, 100, 5, 90)
        StationToCoordinates(w)
        ' Automatic mode on the straight gives crossfall 0.02 over offset 5: 101 − 0.1 = 100.9.
        Assert.Equal(101 - 5 * 0.02, Cell(w.TABZuoBiao_DGV, 6, 0), 4)
        NoMessages(Sub() w.RdnSouDongBianPo.PerformClick())
        ' Both tables get −3% with width 7.5 up to station 500, widening to 9.5 at 1000.
        For Each table In {w.DGV_ZuoChaoGao, w.DGV_YouChaoGao}
            table.Rows.Add(1, 0, 7.5, -3)
            table.Rows.Add(2, 500, 7.5, -3)
            table.Rows.Add(3, 1000, 9.5, -3)
        Next
        w.TABZuoBiao_DGV.Rows.Clear()
        w.TABZuoBiao_DGV.Rows.Add(1, 750, 9, 90)
        StationToCoordinates(w)
        ' At 750, halfway from 500 to 1000, the width is 8.5 and the centre height 107.5. Offset 9
        ' is 8.5 at 3% plus 0.5 on the shoulder at 0.04: 107.5 − 0.255 − 0.02 = 107.225.
        Assert.Equal(107.5 - 8.5 * 0.03 - 0.5 * 0.04, Cell(w.TABZuoBiao_DGV, 6, 0), 4)
        CloseWindow(w)
    End Sub
End Class
