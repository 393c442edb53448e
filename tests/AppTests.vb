Imports Microsoft.Win32
Imports 公路计算程序

''' <summary>公路计算程序: its start, route windows and tools, driven through their own handlers.</summary>
Public Class AppTests
    ''' <summary>Clears the trial state, as on a new machine.</summary>
    Friend Shared Sub NewMachine()
        ' Resets the trial state by deleting this registry subtree under HKEY_USERS. The False
        ' argument means a missing subtree is not an error, so a machine that was never used
        ' passes straight through.
        Registry.Users.DeleteSubKeyTree("0001100101110011", False)
    End Sub

    ''' <summary>
    ''' Gives a fresh trial, a shown main window, and the named data file loaded through the
    ''' open-route menu. The default is route.Dat, which several later tests measure against: its
    ''' straight starts at X 1000, Y 1000 and runs along +X.
    ''' </summary>
    Friend Shared Function OpenRoute(Optional ByVal name As String = "route.Dat") As FrmGongLuInput
        NewMachine()
        Dim main As New FrmGongLuInput
        main.Show()
        ' WithFile supplies the path for the menu's file dialog. The route is therefore loaded
        ' before the caller gets the window.
        WithFile(DataFile(name), Sub() main.MnuOpenOldLine.PerformClick())
        Return main
    End Function

    <Fact>
    Public Sub StartShowsTheTrialScreenThenTheMainWindow()
        NewMachine()
        ' Closes main windows left by earlier tests. Otherwise the Except below could not single
        ' out the one window that closing FrmAbout opens.
        For Each f In Application.OpenForms.OfType(Of FrmGongLuInput)().ToList()
            Messages(Sub() f.Close())
        Next
        Dim about As New FrmAbout
        about.Show()
        ' On a new machine the register button stays hidden, because the trial has uses left.
        Assert.False(about.Btn1.Visible)
        Dim before = Application.OpenForms.OfType(Of FrmGongLuInput)().ToList()
        about.Close()
        ' Closing the about screen must open exactly one new main window. Single fails if it opens
        ' none or several.
        Dim main = Application.OpenForms.OfType(Of FrmGongLuInput)().Except(before).Single()
        Assert.True(main.Visible)
        Messages(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub TrialRefusesAfterFiftyUsesAndAWrongCodeIsRefused()
        NewMachine()
        Try
            Dim passed = 0
            Dim texts = Messages(Sub()
                                     ' Counts how many CheckCon calls succeed in a row. The cap of
                                     ' 60 stops the loop if the check never refuses.
                                     While New Search().CheckCon() AndAlso passed < 60
                                         passed += 1
                                     End While
                                 End Sub)
            ' Exactly fifty uses are allowed; the fifty-first call returns False.
            Assert.Equal(50, passed)
            ' The refusal raises one message, asking the user to register, and nothing else.
            Assert.Equal({"你只能使用限制功能，请注册"}, texts)
            Dim about As FrmAbout = Nothing
            ' The constructor runs inside Messages. Once the trial is spent, creating the form may
            ' itself raise messages.
            Messages(Sub() about = New FrmAbout)
            about.Show()
            ' With the trial used up, the register button is shown and the first code box holds a
            ' 4-character value.
            Assert.True(about.Btn1.Visible)
            Assert.Equal(4, about.FistCode.Text.Length)
            ' An all-zero code must be rejected with the single wrong-registration message.
            about.SafeCode1.Text = "0000" : about.SafeCode2.Text = "0000" : about.SafeCode3.Text = "0000" : about.SafeCode4.Text = "0000"
            Assert.Equal({"注册号错误"}, Messages(Sub() about.Btn1.PerformClick()))
            Dim main As New FrmGongLuInput
            ' A refused tool menu shows the refusal message. It must not leave a LiChengToZuoBiao
            ' window open.
            Assert.Contains("你只能使用限制功能，请注册", Messages(Sub() main.MnuZuoBiaoToLicheng.PerformClick()))
            Assert.Empty(Application.OpenForms.OfType(Of LiChengToZuoBiao)())
            about.Hide()
            For Each f In Application.OpenForms.OfType(Of FrmGongLuInput)().ToList()
                Messages(Sub() f.Close())
            Next
        Finally
            ' Runs in Finally so a spent trial does not leak into other tests, even when an
            ' assertion above fails.
            NewMachine()
        End Try
    End Sub

    <Fact>
    Public Sub ImportsTheTablesAndComputesWithThem()
        NewMachine()
        Dim main As New FrmGongLuInput
        main.Show()
        WithFile(DataFile("g-xy.csv"), Sub() main.MnuXianYuan.PerformClick())
        ' g-xy.csv holds two elements. After import, the start-station box shows 1000, the first
        ' element's station.
        Assert.Equal(2, CInt(CurrentWay.XianYuan.Count))
        Assert.Equal("1000", main.TxtXianYuanQiDianZhuangHao.Text)
        Assert.Equal({"文件中第1行格式有错"}, WithFile(DataFile("bad.csv"), Sub() main.MnuSuJiaoDian.PerformClick()))
        WithFile(DataFile("g-jd.csv"), Sub() main.MnuPingJiaoDian.PerformClick())
        Dim faulty = Path.GetTempFileName()
        IO.File.WriteAllLines(faulty, {"2", IO.File.ReadAllLines(DataFile("g-jd.csv"))(1), "2,JD1,1000,x"})
        Assert.Equal({"文件中第3行格式有错"}, WithFile(faulty, Sub() main.MnuPingJiaoDian.PerformClick()))
        WithFile(DataFile("g-su.csv"), Sub() main.MnuSuJiaoDian.PerformClick())
        WithFile(DataFile("a-cg.csv"), Sub() main.MnuChaoGao.PerformClick())
        ' Two intersection points and three right-side superelevation rows are in place after the
        ' imports above.
        Assert.Equal(2, CInt(CurrentWay.PingJiaoDian.Count))
        Assert.Equal(3, CInt(CurrentWay.YouChaoGao.Count))
        ' Picks the intersection method, 3D output, manual side slopes and the superelevation
        ' option by clicking each radio button, so their handlers run.
        For Each choice In {main.RdnJiaoDianFa, main.Rdb3D, main.RdnSouDongBianPo, main.RdnGaoCiChaoGao}
            choice.PerformClick()
        Next
        ' Shoulder slope 0.04 and width 0.75 must be set before the tool window opens. The window
        ' reads them then.
        main.TxtLuJianPo.Text = "0.04" : main.YaoSuLuJianKuan.Text = "0.75"
        NoMessages(Sub() main.MnuLiChengToZuoBiao.PerformClick())
        Dim frm = Application.OpenForms.OfType(Of LiChengToZuoBiao)().Single()
        frm.TxtJiSuanLiCheng.Text = "625" : frm.TxtJuZhong.Text = "5"
        frm.TxtToolXieJiaoDu.Text = "90" : frm.TxtToolXieJiaoFen.Text = "" : frm.TxtToolXieJIaoMiao.Text = ""
        NoMessages(Sub() frm.BtmLichengToZuoBiao.PerformClick())
        ' Station 625 at offset 5, square to the line: the straight runs along +X from (1000,
        ' 1000), so X = 1000 + 625 and Y = 1000 + 5.
        Assert.Equal(1625.0, CDbl(frm.TxtToolXP.Text), 3)
        Assert.Equal(1005.0, CDbl(frm.TxtToolYP.Text), 3)
        ' Design height 106.25 at station 625 (1% from 100) plus 5 m across a 2.625% cross slope:
        ' 106.25 + 0.13125.
        Assert.Equal(106.25 + 5 * 2.625 / 100, CDbl(frm.TxtToolH.Text), 4)
        ' At the last section's station, and with that section alone, the right side has its 6%.
        frm.TxtJiSuanLiCheng.Text = "1000"
        NoMessages(Sub() frm.BtmLichengToZuoBiao.PerformClick())
        ' At station 1000 the design height is 110 and the right side is at 6%. The point 5 m out
        ' is therefore 110 + 0.3.
        Assert.Equal(110 + 5 * 6 / 100, CDbl(frm.TxtToolH.Text), 4)
        Dim one As New ChaoGaoLineWay
        one.Add(New ChaoGaoYuanSu With {.ID = 1, .Licheng = 1000, .LuMianKuan = 7.5, .LumianPoDu = 6})
        ' A superelevation line with one row returns that row's slope at its own station: 5 × 6 /
        ' 100 = 0.3.
        Assert.Equal(5 * 6 / 100, one.GetGaoCha(1000, 5), 6)
        frm.Close()
        Messages(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub StationAndCoordinatesWithStakeOutFromAControlPoint()
        Dim main = OpenRoute()
        Dim points = Path.Combine(Path.GetTempPath(), "app-points.csv")
        IO.File.Copy(DataFile("g-kz.csv"), points, True)
        NoMessages(Sub() main.MnuLiChengToZuoBiao.PerformClick())
        Dim frm = Application.OpenForms.OfType(Of LiChengToZuoBiao)().Single()
        ' ClickOn is used instead of setting Checked, so the checkbox's own click handler runs.
        ClickOn(frm.CekFangYang)
        ' Reading the control points reports success once. Item 1 of the list then fills the
        ' station X with 1200.
        Assert.Equal({"当前文件中数据已读出"}, WithFile(points, Sub() ClickOn(frm.ChkReadStation)))
        frm.CbmStationPoint.SelectedIndex = 1
        Assert.Equal("1200", frm.TxtStationX.Text)
        frm.TxtStationName.Text = "K3" : frm.TxtStationX.Text = "1300" : frm.TxtStationY.Text = "990"
        ' Adds a new station K3 at (1300, 990) as a control point. The file length check after
        ' closing shows it was appended.
        Assert.Equal({"当前测站点已加入为控制点"}, Messages(Sub() frm.BtmJiaoRuConPoint.PerformClick()))
        frm.TxtJiSuanLiCheng.Text = "100" : frm.TxtJuZhong.Text = "5"
        frm.TxtToolXieJiaoDu.Text = "90" : frm.TxtToolXieJiaoFen.Text = "0" : frm.TxtToolXieJIaoMiao.Text = "0"
        NoMessages(Sub() frm.BtmLichengToZuoBiao.PerformClick())
        ' Station 100, offset 5 on route.Dat gives (1100, 1005).
        Assert.Equal(1100.0, CDbl(frm.TxtToolXP.Text), 3)
        Assert.Equal(1005.0, CDbl(frm.TxtToolYP.Text), 3)
        ' Distance from K3 (1300, 990) to (1100, 1005) is √(200² + 15²). The azimuth box shows
        ' zero degrees as 0º0'0''.
        Assert.Equal(Math.Sqrt(200 ^ 2 + 15 ^ 2), CDbl(frm.TxtDistance.Text), 3)
        Assert.Equal("0º0'0''", frm.TxtQiXianFangWei.Text)
        frm.TxtToolXP.Text = "1250" : frm.TxtToolYP.Text = "997"
        ' Reverse: (1250, 997) lies 250 along the straight and 3 to the right-hand side, which has
        ' negative offsets. Its distance to K3 is √(50² + 7²).
        NoMessages(Sub() frm.BtnZuoBiaoToLicheng.PerformClick())
        Assert.Equal(250.0, CDbl(frm.TxtJiSuanLiCheng.Text), 3)
        Assert.Equal(-3.0, CDbl(frm.TxtJuZhong.Text), 3)
        Assert.Equal(Math.Sqrt(50 ^ 2 + 7 ^ 2), CDbl(frm.TxtDistance.Text), 3)
        Messages(Sub() frm.Close())
        ' Closing the window wrote the two read points plus K3 back. The file went from two lines
        ' to three.
        Assert.Equal(3, IO.File.ReadAllLines(points).Length)
        IO.File.WriteAllLines(points, {IO.File.ReadAllLines(points)(0), "bad"})
        NoMessages(Sub() main.MnuLiChengToZuoBiao.PerformClick())
        frm = Application.OpenForms.OfType(Of LiChengToZuoBiao)().Single()
        Assert.Equal({"文件中第2行格式有错"}, WithFile(points, Sub() ClickOn(frm.ChkReadStation)))
        NoMessages(Sub() frm.Close())
        ' After a failed read, closing rewrites only the one point that loaded, so the file has
        ' two lines.
        Assert.Equal(2, IO.File.ReadAllLines(points).Length)
        For Each f In Application.OpenForms.OfType(Of FrmGongLuInput)().ToList()
            Messages(Sub() f.Close())
        Next
    End Sub

    <Fact>
    Public Sub RouteIsSavedSavedAsNewAndReopened()
        NewMachine()
        Dim main As New FrmGongLuInput
        main.Show()
        ' Starts a new route so the saved file holds just the two imports below.
        main.MenuNewWay.PerformClick()
        WithFile(DataFile("g-jd.csv"), Sub() main.MnuPingJiaoDian.PerformClick())
        WithFile(DataFile("g-su.csv"), Sub() main.MnuSuJiaoDian.PerformClick())
        Dim first = Path.Combine(Path.GetTempPath(), "app-route.Dat"), second = Path.Combine(Path.GetTempPath(), "app-route-2.Dat")
        IO.File.Delete(first) : IO.File.Delete(second)
        ' Save and Save As each report once. Both files must come out line-for-line identical.
        Assert.Equal({"当前线路数据已保存"}, WithFile(first, Sub() main.MenuSaveCurrentData.PerformClick()))
        Assert.Equal({"当前线路数据已保存"}, WithFile(second, Sub() main.MenuSaveAs.PerformClick()))
        Assert.Equal(IO.File.ReadAllLines(first), IO.File.ReadAllLines(second))
        main.MenuNewWay.PerformClick()
        ' A new route empties the intersection list and clears the name.
        Assert.Equal(0, CInt(CurrentWay.PingJiaoDian.Count))
        Assert.Equal("", CurrentWay.Name)
        WithFile(second, Sub() main.MnuOpenOldLine.PerformClick())
        ' Opening the same file twice must not double the list. The serial combo has three entries
        ' and shows 3, with two points and the second point's X at 2000.
        WithFile(second, Sub() main.MnuOpenOldLine.PerformClick())
        Assert.Equal({"3", "3"}, {main.CmbXuHao.Text, CStr(main.CmbXuHao.Items.Count)})
        Assert.Equal(2, CInt(CurrentWay.PingJiaoDian.Count))
        Assert.Equal(2000.0, CDbl(CurrentWay.PingJiaoDian(2).x), 6)
        Assert.Equal(2, CInt(CurrentWay.SuJiaoDian.Count))
        ' Closing after reopening asks about unsaved changes. The one message starts with the
        ' modified-route prompt.
        Assert.StartsWith("你修改了当前线路", Messages(Sub() main.Close()).Single())
    End Sub

    <Fact>
    Public Sub BatchCoordinatesAreWrittenToACsvFile()
        Dim main = OpenRoute()
        NoMessages(Sub() main.MnuPiLianJiSuan.PerformClick())
        Dim frm = Application.OpenForms.OfType(Of LianXuJiSuan)().Single()
        ' Stations 100 to 140 every 20 m, 4 m to the right (negative offset). That makes three
        ' points: 100, 120 and 140.
        frm.TxtJiSuanQiZhuangHao.Text = "100" : frm.TxtJiSuanZongDianLICHeng.Text = "140"
        frm.TxtPianJu.Text = "-4" : frm.TxtJianJu.Text = "20"
        NoMessages(Sub() frm.BtnStartCal.PerformClick())
        Assert.Equal(3, frm.CmbDian.Items.Count)
        Dim file = Path.Combine(Path.GetTempPath(), "app-batch.csv")
        IO.File.Delete(file)
        Assert.Equal({"数据写入成功"}, WithFile(file, Sub() frm.BtnWriteToFile.PerformClick()))
        Dim lines = IO.File.ReadAllLines(file)
        ' The header is the default column order. After it come three data rows.
        Assert.Equal("序号,桩号,X,Y,H", lines(0))
        Assert.Equal(4, lines.Length)
        Dim row = lines(1).Split(","c).Select(Function(v) CDbl(v)).ToArray()
        ' First row: number 1, station 100, X 1000 + 100, Y 1000 − 4.
        Assert.Equal({1, 100, 1100, 996}, row.Take(4).ToArray())
        ' Moves Y and then the station into the output list, one item at a time. The header
        ' becomes number, Y, station in that order.
        frm.LstTO.SelectedItem = "Y" : frm.BtnDanXuanTo.PerformClick()
        frm.LstTO.SelectedItem = "桩号" : frm.BtnDanXuanTo.PerformClick()
        IO.File.Delete(file)
        WithFile(file, Sub() frm.BtnWriteToFile.PerformClick())
        ' Row 3 is the third point: number 3, Y 996, station 140.
        Assert.Equal({"序号,Y,桩号", "3,996,140"}, {IO.File.ReadAllLines(file)(0), IO.File.ReadAllLines(file)(3)})
        frm.Close()
        Messages(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub CommonCalculationsOnAllFourTabs()
        NewMachine()
        Dim main As New FrmGongLuInput
        main.Show()
        main.MnuZuoBiaoZF.PerformClick()
        Dim frm = Application.OpenForms.OfType(Of ZuoBiaoJiSuan)().Single()
        frm.TabControTool.SelectedIndex = 0
        frm.TxtAX.Text = "1000" : frm.TxtAY.Text = "1000"
        frm.TxtFanngDu.Text = "30" : frm.TxtFanngfen.Text = "0" : frm.TxtFanngMiao.Text = "0" : frm.txtPingJu.Text = "100"
        NoMessages(Sub() frm.BtnZuoBianRec.PerformClick())
        ' Polar from (1000, 1000) at azimuth 30° and distance 100: X = 1000 + 100·cos30° =
        ' 1086.6025 and Y = 1000 + 100·sin30° = 1050.
        Assert.Equal(1086.6025, CDbl(frm.txtQianDianX.Text), 4)
        Assert.Equal(1050.0, CDbl(frm.TxtQianDianY.Text), 4)
        frm.txtQianDianX.Text = "1000" : frm.TxtQianDianY.Text = "1100"
        NoMessages(Sub() frm.BtnZuoBianPol.PerformClick())
        ' The inverse from (1000, 1000) to (1000, 1100) gives distance 100 and azimuth 90. Both
        ' appear as whole numbers.
        Assert.Equal({"100", "90"}, {frm.txtPingJu.Text, frm.TxtFanngDu.Text})

        frm.TabControTool.SelectedIndex = 1
        ' Radii of 1E+30 make the 100 m element a straight along azimuth 0 from (1000, 1000).
        frm.TxtToolRA.Text = "1E+30" : frm.TxtTooolRB.Text = "1E+30" : frm.TxtToolLS.Text = "100"
        frm.TxtToolXA.Text = "1000" : frm.TxtToolYA.Text = "1000" : frm.TxtToolFangweiDu.Text = "0"
        frm.RdnZenSuan.PerformClick()
        frm.TxtToolJuADian.Text = "50" : frm.TxtToolPianJu.Text = "2"
        frm.TxtToolXieJiaoDu.Text = "90" : frm.TxtToolXieJiaoFen.Text = "" : frm.TxtToolXieJIaoMiao.Text = ""
        NoMessages(Sub() frm.BtnToolXianYuanOK.PerformClick())
        ' 50 m along and 2 to the left of that straight gives (1050, 1002).
        Assert.Equal(1050.0, CDbl(frm.TxtToolXP.Text), 4)
        Assert.Equal(1002.0, CDbl(frm.TxtToolYP.Text), 4)
        frm.RdnFanSuan.PerformClick()
        frm.TxtToolXP.Text = "1030" : frm.TxtToolYP.Text = "995"
        NoMessages(Sub() frm.BtnToolXianYuanOK.PerformClick())
        ' Reverse: (1030, 995) is 30 m along and 5 to the right, reported as −5.
        Assert.Equal(30.0, CDbl(frm.TxtToolJuADian.Text), 3)
        Assert.Equal(-5.0, CDbl(frm.TxtToolPianJu.Text), 3)

        frm.TabControTool.SelectedIndex = 2
        frm.TxtFirstStartX.Text = "1000" : frm.TxtFirstStartY.Text = "1000"
        frm.TxtFirstEndX.Text = "1000" : frm.TxtFirstEndY.Text = "1100"
        frm.TxtChangeX.Text = "10" : frm.TxtChangeY.Text = "0"
        NoMessages(Sub() frm.BtmSiGongCal.PerformClick())
        ' The first axis runs from (1000, 1000) to (1000, 1100), so the rotation is 90°. Local
        ' (10, 0) maps to (1000, 1010).
        Assert.Equal({"90", "1000", "1010"}, {frm.TxtXuanZuanDu.Text, frm.TxtResultX.Text, frm.TxtResultY.Text})
        frm.TxtChangeX.Text = "1000" : frm.TxtChangeY.Text = "1010"
        NoMessages(Sub() frm.BtmDaDiCal.PerformClick())
        ' The other direction takes (1000, 1010) back to local (10, 0).
        Assert.Equal({"10", "0"}, {frm.TxtResultX.Text, frm.TxtResultY.Text})
        ' From here the rotation comes from the typed degree, minute and second boxes rather than
        ' from the two axis points.
        frm.ChkYongJiaoDu.Checked = True
        Dim rotated = Function(du As String)
                          frm.TxtXuanZuanDu.Text = du : frm.TxtXuanZuanFen.Text = "30" : frm.TxtXuanZuanMiao.Text = "0"
                          NoMessages(Sub() frm.BtmSiGongCal.PerformClick())
                          Return {frm.TxtResultX.Text, frm.TxtResultY.Text}
                      End Function
        ' 329°30' and −30°30' name the same rotation. The minutes must take the sign of the
        ' negative degrees for the two results to match.
        Assert.Equal(rotated("329"), rotated("-30"))

        frm.TabControTool.SelectedIndex = 3
        frm.TxtZhuiPoXo.Text = "1000" : frm.TxtZhuiPoYo.Text = "1000" : frm.TxtZhuiPoHo.Text = "100"
        frm.TxtZhuiPoab.Text = "1" : frm.TxtZhuiPoAPo.Text = "1" : frm.TxtZhuiPoAfangWei.Text = "45"
        frm.TxtZhuiPoSiX.Text = "1003" : frm.TxtZhuiPoSiY.Text = "1004" : frm.TxtZhuiPoSiH.Text = "96"
        NoMessages(Sub() frm.BtmZhuiPoCal.PerformClick())
        ' The point is 5 m from the apex in plan (a 3-4-5 triangle) and 4 m below it. With slope
        ' ratio 1 the expected reading is 1.
        Assert.Equal(1.0, CDbl(frm.TxtZhuiPoReGao.Text), 3)
        frm.Close()
        Messages(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub TunnelSectionIsSavedReadAndUsedInBothModes()
        Dim main = OpenRoute()
        main.MnuSuiDong.PerformClick()
        Dim frm = Application.OpenForms.OfType(Of SuiDong)().Single()
        ' Enters node 1 as a 10 m straight (infinite radii) from (0, 0) at azimuth 0, then saves
        ' the section.
        frm.CmbJieDian.Text = "1"
        frm.TxtXianyuanX.Text = "0" : frm.TxtXianyuanY.Text = "0" : frm.TxtQiDianFangWei.Text = "0"
        frm.TxtXianyuanQiR.Text = "1E+30" : frm.TxtXianYuanZhongR.Text = "1E+30" : frm.TxtXianyuanLs.Text = "10"
        NoMessages(Sub() frm.BtnNext.PerformClick())
        Dim file = Path.Combine(Path.GetTempPath(), "app-section.csv")
        IO.File.Delete(file)
        Assert.Equal({"设计断面数据已保存"}, WithFile(file, Sub() frm.BtnWrite.PerformClick()))
        ' The section file is a count line followed by one line per node: node, X, Y, azimuth,
        ' start radius, end radius, length.
        Assert.Equal({"1", "1,0,0,0,1E+30,1E+30,10"}, IO.File.ReadAllLines(file))
        WithFile(file, Sub() frm.BtnRead.PerformClick())
        ' Reading the file back and ticking the section box puts the loaded section in use for the
        ' calculations below.
        ClickOn(frm.ChkSuDuanMian)
        frm.RdnDanDu.Checked = True
        frm.TxtSiCeX.Text = "5" : frm.TxtSiCeY.Text = "2" : frm.TxtSiCeH.Text = "0"
        NoMessages(Sub() frm.BtnStartCal.PerformClick())
        ' Standalone mode measures the point (5, 2, 0) against the section directly.
        Assert.Equal(2.0, CDbl(frm.TxtChaoWa.Text), 3)
        frm.RdnJiaoRuXianLu.Checked = True
        frm.TxtSiCeX.Text = "1100" : frm.TxtSiCeY.Text = "1002" : frm.TxtSiCeH.Text = "103"
        NoMessages(Sub() frm.BtnStartCal.PerformClick())
        ' Route mode first places (1100, 1002, 103) on route.Dat at station 100, offset 2. It then
        ' gives the same section result as standalone mode.
        Assert.Equal(100.0, CDbl(frm.TxtZhuangHao.Text), 3)
        Assert.Equal(2.0, CDbl(frm.TxtPianJu.Text), 3)
        Assert.Equal(2.0, CDbl(frm.TxtChaoWa.Text), 3)
        ' Horseshoe: floor at 0, walls at offsets ±5 up to 3, crown arc R 5 centred at height 3.
        ClickOn(frm.ChkSuDuanMian)
        Assert.Equal({"当前文件中数据已读出"}, WithFile(DataFile("a-horseshoe.csv"), Sub() frm.BtnRead.PerformClick()))
        ClickOn(frm.ChkSuDuanMian)
        frm.RdnDanDu.Checked = True
        frm.TxtSiCeX.Text = "6" : frm.TxtSiCeY.Text = "0"
        NoMessages(Sub() frm.BtnStartCal.PerformClick())
        ' X is height and Y is offset here. At height 6 the crown (top 3 + 5 = 8) is 2 above and
        ' the floor 6 below. The arc's half-width is √(25 − 9) = 4 on each side.
        Assert.Equal({2.0, 6.0, 4.0, 4.0}, {frm.TxtShang, frm.TxtXia, frm.TxtZuo, frm.TxtYou}.Select(Function(b) CDbl(b.Text)))
        frm.TxtSiCeX.Text = "1.5" : frm.TxtSiCeY.Text = "2"
        NoMessages(Sub() frm.BtnStartCal.PerformClick())
        ' At height 1.5 the wall stands at offset 5. A point at offset 2 is therefore 3 from the
        ' right wall.
        Assert.Equal(3.0, CDbl(frm.TxtYou.Text), 3)
        frm.Close()
        Messages(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub CrossSectionPointsAreStoredPerSectionAndWrittenOnClose()
        Dim main = OpenRoute()
        NoMessages(Sub() main.MenuItem3.PerformClick())
        Dim frm = Application.OpenForms.OfType(Of DuanMianCeLiang)().Single()
        Dim file = Path.Combine(Path.GetTempPath(), "app-sections.csv")
        IO.File.Delete(file)
        ' Two points on section 300 and one on section 400. The results are kept per station and
        ' written under each station line.
        For Each p In {("300", "1300", "996", "102"), ("300", "1300", "1005", "101"), ("400", "1400", "997", "103")}
            frm.TxtSuoCeZhuanHao.Text = p.Item1
            frm.TxtSiCeX.Text = p.Item2 : frm.TxtSiCeY.Text = p.Item3 : frm.TxtSiCeH.Text = p.Item4
            NoMessages(Sub() frm.BtnStartCal.PerformClick())
            Assert.True(IsNumeric(frm.TxtResult.Text))
            WithFile(file, Sub() frm.BtnWriteResults.PerformClick())
        Next
        ' Closing the window writes the file. It holds each station followed by its point lines,
        ' and ends with an empty line.
        Messages(Sub() frm.Close())
        Dim lines = IO.File.ReadAllLines(file)
        Assert.Equal(6, lines.Length)
        Assert.Equal({"300", "4,-1", "5,-2", "400", "3,-1", ""}, lines)
        Messages(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub CutAndFillSlopeStakeOut()
        Dim main = OpenRoute()
        NoMessages(Sub() main.MnuBianPo.PerformClick())
        Dim frm = Application.OpenForms.OfType(Of BianPoJiSuan)().Single()
        frm.TxtSiCeX.Text = "1200" : frm.TxtSiCeY.Text = "1012" : frm.TxtSiCeH.Text = "98"
        NoMessages(Sub() frm.BtnStartCal.PerformClick())
        ' The measured point (1200, 1012) lies at station 200 on route.Dat. The sign of the offset
        ' is not checked, only its size of 12.
        Assert.Equal(200.0, CDbl(frm.TxtZhuangHao.Text), 3)
        Assert.Equal(12.0, Math.Abs(CDbl(frm.TxtPianJu.Text)), 3)
        ' The three result boxes must read exactly 4, −3 and −4 as text.
        Assert.Equal({"4", "-3", "-4"}, {frm.TxtChaoWa.Text, frm.TxtJuFirstGao.Text, frm.TxtJuZhongGao.Text})
        Dim section As New BianPoDuanMian
        ' A section with two points, each with height difference 0.4, must be classed as a cut
        ' slope.
        For Each gaoCha In {0.4, 0.4}
            section.DuanMianDian.Add(New DuanMiaoDian With {.ID = section.DuanMianDian.Count + 1, .GaoCha = gaoCha})
        Next
        Assert.Equal(BianPoWaTian.WaFangBianPo, section.WaOrTian)
        frm.Close()
        Messages(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub PavementStringlineByLevelAndWithoutMeasuring()
        Dim main = OpenRoute()
        NoMessages(Sub() main.MnuLuMianGuaXian.PerformClick())
        Dim frm = Application.OpenForms.OfType(Of LuMianGuaXian)().Single()
        frm.RadnLevelStation.PerformClick()
        ' Level mode: benchmark 100 plus backsight 1.5 gives 101.5. Minus foresight 0.4 gives a
        ' measured height of 101.1.
        frm.TBXBenchMarkH.Text = "100" : frm.TxtHousidusu.Text = "1.5" : frm.TxtQianSiduSu.Text = "0.4"
        frm.TxtZhuangHao.Text = "100" : frm.TxtPianJu.Text = "3"
        NoMessages(Sub() frm.BtnStartCal.PerformClick())
        Assert.Equal(101.1, CDbl(frm.TxtSiCeH.Text), 4)
        Assert.Equal(101.0, CDbl(frm.TxtSeJiGao.Text), 4)
        ' Design height at station 100 is 101, so the fill/cut reading is 101.1 − 101 = 0.1.
        Assert.Equal(0.1, CDbl(frm.TxtChaoWa.Text), 4)
        ' Without measuring, only the design height is computed: 105 at station 500.
        ClickOn(frm.CBXBuyaoCeLiang)
        frm.TxtZhuangHao.Text = "500" : frm.TxtPianJu.Text = "-2"
        NoMessages(Sub() frm.BtnStartCal.PerformClick())
        Assert.Equal(105.0, CDbl(frm.TxtSeJiGao.Text), 4)
        frm.Close()
        Messages(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub KeypadFillsABoxInEachToolWindow()
        Dim main = OpenRoute()
        ' Each tuple is the menu that opens a tool window, the window's type and the name of a
        ' text box on it. Member looks the box up by that name.
        Dim windows As New List(Of (MenuItem, Type, String)) From {
            (main.MnuZuoBiaoZF, GetType(ZuoBiaoJiSuan), "TxtAX"), (main.MnuSuiDong, GetType(SuiDong), "TxtXianyuanX"),
            (main.MnuLiChengToZuoBiao, GetType(LiChengToZuoBiao), "TxtJiSuanLiCheng"), (main.MnuPiLianJiSuan, GetType(LianXuJiSuan), "TxtPianJu"),
            (main.MenuItem3, GetType(DuanMianCeLiang), "TxtSuoCeZhuanHao"), (main.MnuLuMianGuaXian, GetType(LuMianGuaXian), "TxtSiCeX"),
            (main.MnuBianPo, GetType(BianPoJiSuan), "TxtSiCeX")}
        For Each w In windows
            NoMessages(Sub() w.Item1.PerformClick())
            Dim frm = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType() Is w.Item2)
            Dim box = CType(Member(frm, w.Item3), TextBox)
            ' The window's name is passed as the failure message, so a failure shows which
            ' window's keypad went wrong.
            Assert.True(TypeOnKeypad(box, "12.5") = 1, w.Item2.Name)
            Assert.Equal("12.5", box.Text)
            Messages(Sub() frm.Close())
        Next
        Messages(Sub() main.Close())
    End Sub

    ''' <summary>
    ''' The control must sit inside a TabPage. The loop climbs Parent links until it reaches one.
    ''' </summary>
    Private Shared Function PageOf(ByVal c As Control) As TabPage
        While Not TypeOf c Is TabPage
            c = c.Parent
        End While
        Return CType(c, TabPage)
    End Function

    ''' <summary>
    ''' Fills each box with its text, clicks the step button, and requires that no message appears.
    ''' On failure it lists the messages and every box's value.
    ''' </summary>
    Private Shared Sub Enter(ByVal main As FrmGongLuInput, ByVal nextButton As Button, ByVal ParamArray boxes() As (TextBox, String))
        For Each b In boxes
            b.Item1.Text = b.Item2
        Next
        Dim texts = Messages(Sub() nextButton.PerformClick())
        Assert.True(texts.Count = 0, String.Join("|", texts) & " / " & String.Join(",", boxes.Select(Function(b) b.Item1.Name & "=" & b.Item1.Text)))
    End Sub

    <Fact>
    Public Sub RouteEnteredOnTheTabsByIntersectionPointsAndByElements()
        NewMachine()
        Dim main As New FrmGongLuInput
        main.Show()
        main.TabCnlXianLuCanSu.SelectedTab = main.pagePingJiaoDian
        ' Three intersection points at stations 0, 500 and 1000 with R 100 and no spirals. The
        ' line turns 90° at (1500, 1000).
        For Each jd In {("0", "1000", "1000"), ("500", "1500", "1000"), ("1000", "1500", "1500")}
            Enter(main, main.BtnNext, (main.textLicheng, jd.Item1), (main.TxtQidianX, jd.Item2), (main.TxtQidianY, jd.Item3),
                  (main.TxtLs1, "0"), (main.TxtLs2, "0"), (main.TxtR, "100"))
        Next
        Assert.Equal(3, CInt(CurrentWay.PingJiaoDian.Count))
        For Each su In {("0", "100"), ("1000", "110")}
            ' Selects the vertical-curve tab again before each entry, since the step button may
            ' move the view.
            main.TabCnlXianLuCanSu.SelectedTab = CType(main.PlnSuJiaoDian.Parent, TabPage)
            Enter(main, main.BtnSuQuXianNext, (main.TxtSuQiDianLiCheng, su.Item1), (main.TxtSuQiDianGaoCheng, su.Item2), (main.TxtSuQuXiaR, "1000"))
        Next
        Assert.Equal(2, CInt(CurrentWay.SuJiaoDian.Count))
        main.Rdb3D.PerformClick()
        main.TabCnlXianLuCanSu.SelectedTab = PageOf(main.TxtChaoGaoZuoLiCheng)
        For Each cg In {"0", "500", "1000"}
            ' Three left superelevation rows of width 7.5 at 2%, after 3D is chosen.
            Enter(main, main.BtmChaoGaoZuoNext, (main.TxtChaoGaoZuoLiCheng, cg), (main.TxtChaoGaoZuoLuKuan, "7.5"), (main.TxtChaoGaoZuoPoDu, "2"))
        Next
        Assert.Equal(3, CInt(CurrentWay.ZuoChaoGao.Count))
        main.TabCnlXianLuCanSu.SelectedTab = PageOf(main.TxtZuoBianPoLicheng)
        ' The slope needs one section step (2 across, −1 down) entered before the slope row that
        ' uses it.
        main.TxtZuoPoDuanMianPingJu.Text = "2" : main.TxtZuoPoDuanMianGaoCha.Text = "-1"
        NoMessages(Sub() main.BtmZuoPoDuanMianNext.PerformClick())
        Enter(main, main.BtmZuoBianPoNext, (main.TxtZuoBianPoLicheng, "0"))
        Assert.Equal(1, CInt(CurrentWay.ZuoBianPo.Count))
        main.YaoSuLuJianKuan.Text = "0.75" : main.TxtLuJianPo.Text = "0.04"
        NoMessages(Sub() main.MnuLiChengToZuoBiao.PerformClick())
        Dim frm = Application.OpenForms.OfType(Of LiChengToZuoBiao)().Single()
        ' Station 300 is on the first straight. The 90° curve with R 100 has a tangent of 100, so
        ' it runs from station 400 for π·50 and ends at (1500, 1100). Station 700 then lies 700 −
        ' (400 + π·50) further along +Y.
        For Each p In {("300", 1300.0, 1000.0), ("700", 1500.0, 1100 + 700 - (400 + Math.PI * 50))}
            frm.TxtJiSuanLiCheng.Text = p.Item1 : frm.TxtJuZhong.Text = "0" : frm.TxtToolXieJiaoDu.Text = "90"
            NoMessages(Sub() frm.BtmLichengToZuoBiao.PerformClick())
            Assert.Equal(p.Item2, CDbl(frm.TxtToolXP.Text), 3)
            Assert.Equal(p.Item3, CDbl(frm.TxtToolYP.Text), 3)
        Next
        frm.Close()

        main.RdnXianYuanFa.PerformClick()
        main.TabCnlXianLuCanSu.SelectedTab = CType(main.PnlXianYuan.Parent, TabPage)
        Enter(main, main.BtnXianYuanNext, (main.TxtXianYuanQiDianZhuangHao, "0"), (main.TxtXianyuanX, "1000"), (main.TxtXianyuanY, "1000"),
              (main.TxtQiDianFangWei, "0"), (main.TxtXianyuanQiR, "1E+30"), (main.TxtXianYuanZhongR, "1E+30"), (main.TxtXianyuanLs, "500"))
        ' After a 500 m element from station 0, the form moves on to the next element's start:
        ' station 500 at X 1500.
        Assert.Equal("500", main.TxtXianYuanQiDianZhuangHao.Text)
        Assert.Equal(1500.0, CDbl(main.TxtXianyuanX.Text), 3)
        Assert.Equal(1, CInt(CurrentWay.XianYuan.Count))
        NoMessages(Sub() main.MnuZuoBiaoToLicheng.PerformClick())
        frm = Application.OpenForms.OfType(Of LiChengToZuoBiao)().Single()
        ' With the element method, (1200, 1003) is station 200, offset +3, and (1200, 996) is
        ' station 200, offset −4.
        For Each p In {("1003", 3.0), ("996", -4.0)}
            frm.TxtToolXP.Text = "1200" : frm.TxtToolYP.Text = p.Item1
            NoMessages(Sub() frm.BtnZuoBiaoToLicheng.PerformClick())
            Assert.Equal(200.0, CDbl(frm.TxtJiSuanLiCheng.Text), 3)
            Assert.Equal(p.Item2, CDbl(frm.TxtJuZhong.Text), 3)
        Next
        frm.Close()
        main.TabCnlXianLuCanSu.SelectedTab = CType(main.PlnSuJiaoDian.Parent, TabPage)
        ClickOn(main.CkbDuanLian)
        ' A chain break from old station 600 to new station 610 is stored as one entry.
        Enter(main, main.BtnDuanLianNext, (main.TxtDuanLianLaoZhuangHao, "600"), (main.TxtDuanLianQuZhuangHao, "610"))
        Assert.Equal(1, CInt(CurrentWay.DuanLian.Count))
        Messages(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub NewRouteDropsTheOldRoutesChainBreak()
        NewMachine()
        Dim main As New FrmGongLuInput
        main.Show()
        main.RdnXianYuanFa.PerformClick()
        main.RdbPingMian.PerformClick()
        Dim gapFree = Path.Combine(Path.GetTempPath(), "app-xy.csv")
        IO.File.WriteAllText(gapFree, IO.File.ReadAllText(DataFile("a-xy.csv")).Replace(",1260,", ",1250,"))
        ' Station 1300 on the route with the break 1250 -> 1260, then on the same route without it.
        For Each route In {(DataFile("a-xy.csv"), 3270.5676, 2079.7113), (gapFree, 3280.5384, 2078.948)}
            main.MenuNewWay.PerformClick()
            WithFile(route.Item1, Sub() main.MnuXianYuan.PerformClick())
            WithFile(DataFile("a-su.csv"), Sub() main.MnuSuJiaoDian.PerformClick())
            NoMessages(Sub() main.MnuLiChengToZuoBiao.PerformClick())
            Dim frm = Application.OpenForms.OfType(Of LiChengToZuoBiao)().Single()
            frm.TxtJiSuanLiCheng.Text = "1300" : frm.TxtJuZhong.Text = "0" : frm.TxtToolXieJiaoDu.Text = "90"
            NoMessages(Sub() frm.BtmLichengToZuoBiao.PerformClick())
            Assert.Equal(route.Item2, CDbl(frm.TxtToolXP.Text), 3)
            Assert.Equal(route.Item3, CDbl(frm.TxtToolYP.Text), 3)
            frm.Close()
        Next
        Messages(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub NewRouteRestartsTheNumberedLists()
        Dim main = OpenRoute()
        main.MenuNewWay.PerformClick()
        main.TabCnlXianLuCanSu.SelectedTab = main.pagePingJiaoDian
        For Each jd In {("0", "1000"), ("500", "1500")}
            Enter(main, main.BtnNext, (main.textLicheng, jd.Item1), (main.TxtQidianX, jd.Item2), (main.TxtQidianY, "1000"),
                  (main.TxtLs1, "0"), (main.TxtLs2, "0"), (main.TxtR, "100"))
        Next
        ' After opening a route and starting a new one, two new points leave the serial list at 1,
        ' 2, 3. The numbering must not continue from the opened route.
        Assert.Equal({1, 2, 3}, main.CmbXuHao.Items.Cast(Of Object)().Select(Function(i) CInt(i)))
        Messages(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub WholeMinuteAnglesAreReadAndShownExactly()
        Dim a = Calculate.RadToDuFenMiao((1 + 1 / 60) * Math.PI / 180)
        ' 1°1' must split into whole numbers 1 and 1 with 0 seconds, not 1°0'59.999''.
        Assert.Equal((1L, 1L, 0.0), (a.du, a.mm, a.ss))
        ' DegToRad takes degrees.minutes, so 45.3 means 45°30', which is 45.5°.
        Assert.Equal((45 + 30 / 60) * Math.PI / 180, Calculate.DegToRad(45.3), 12)
    End Sub

    <Fact>
    Public Sub AutomaticSuperelevationHasNoStepWhereTheFirstSpiralsSidesStartToTurn()
        NewMachine()
        Dim main As New FrmGongLuInput
        main.Show()
        Dim widened = Path.Combine(Path.GetTempPath(), "app-jd.csv")
        ' Changes the field after 500 from 0 to 1 in the intersection file.
        IO.File.WriteAllText(widened, IO.File.ReadAllText(DataFile("a-jd.csv")).Replace(",500,0,", ",500,1,"))
        WithFile(widened, Sub() main.MnuPingJiaoDian.PerformClick())
        Dim longer = Path.Combine(Path.GetTempPath(), "app-su.csv")
        ' Moves the second vertical point to station 2000 at height 120, keeping the 1% grade over
        ' the stations sampled below.
        IO.File.WriteAllText(longer, IO.File.ReadAllText(DataFile("g-su.csv")).Replace("2,1000,110,", "2,2000,120,"))
        WithFile(longer, Sub() main.MnuSuJiaoDian.PerformClick())
        For Each choice In {main.RdnJiaoDianFa, main.Rdb3D, main.RdnZiDongBianPo}
            choice.PerformClick()
        Next
        ' Pavement width 15 at crossfall 0.02 and shoulder 0.75 at 0.04 feed the automatic
        ' superelevation.
        main.YaoSuLuMianKuan.Text = "15" : main.TxtLuMianKuan.Text = "0.02"
        main.YaoSuLuJianKuan.Text = "0.75" : main.TxtLuJianPo.Text = "0.04"
        NoMessages(Sub() main.MnuLiChengToZuoBiao.PerformClick())
        Dim frm = Application.OpenForms.OfType(Of LiChengToZuoBiao)().Single()
        ' ZH is at 449.18, and the outer side starts to turn 50 m on (2 * 0.02 / 0.08 * Ls).
        Dim h As New List(Of Double)
        For Each station In {"449.0", "449.4", "499.0", "499.4"}
            For Each offset In {"-3", "3"}
                frm.TxtJiSuanLiCheng.Text = station : frm.TxtJuZhong.Text = offset : frm.TxtToolXieJiaoDu.Text = "90"
                NoMessages(Sub() frm.BtmLichengToZuoBiao.PerformClick())
                h.Add(CDbl(frm.TxtToolH.Text))
            Next
        Next
        ' h runs station by station, left offset then right. So h(i + 2) − h(i) is the 0.4 m
        ' change at one offset across 449.18 and across the turning point. The grade alone adds
        ' about 0.004, so a step would fall outside 0 to 0.01.
        For Each i In {0, 1, 4, 5}
            Assert.InRange(h(i + 2) - h(i), 0.0, 0.01)
        Next
        NoMessages(Sub()
            ' At the curve's HZ the point is the one just before it.
            Dim hz = CurrentWay.PingJiaoDian(2).HZLiCheng
            ' Compares exactly HZ with a point a millionth of a metre before it. The position must
            ' not jump at the curve's end.
            Dim atHz = CurrentWay.GetWayCoordinates(New LiChengPoint With {.Licheng = hz}, Math.PI / 2)
            Dim nearHz = CurrentWay.GetWayCoordinates(New LiChengPoint With {.Licheng = hz - 0.000001}, Math.PI / 2)
            Assert.Equal(nearHz.x, atHz.x, 3) : Assert.Equal(nearHz.y, atHz.y, 3)
            ' Linear widening 1 on the second spiral, 25 m before HZ, about either axis.
            main.RdnXianXingJiaoKuan.PerformClick()
            For Each axis In {main.RdnZongXingZhuan, main.RdnNeiBianZhuan}
                ' The tool window is closed and reopened after each axis choice, so the new
                ' setting is in effect.
                axis.PerformClick()
                frm.Close()
                NoMessages(Sub() main.MnuLiChengToZuoBiao.PerformClick())
                frm = Application.OpenForms.OfType(Of LiChengToZuoBiao)().Single()
                Dim p = CurrentWay.GetWayCoordinates(New LiChengPoint With {.Licheng = hz - 25}, Math.PI / 2, 3)
                ' The 50 m turn-in is half the spiral, so Ls is 100. At 25 m before HZ, widening
                ' of 1 at HZ leaves 1 × 25 / 100 = 0.25 in total over both sides.
                Assert.Equal(0.25, p.ZuoJiaKuan + p.YouJiaKuan, 6)
            Next
        End Sub)
        frm.Close()
        Messages(Sub() main.Close())
    End Sub
End Class
