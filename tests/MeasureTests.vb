Imports 公路计算程序

''' <summary>
''' Measuring with the total-station stand-in in each window of 公路计算程序: 联接全站仪 → ComSet OK →
''' 测量; the stand-in's point fills the window's boxes and the window computes with it.
''' </summary>
Public Class MeasureTests

    ''' <summary>Opens window T through the main menu item, measures the point (x, y, h) with the
    ''' stand-in of brand, and waits until done holds; returns the messages shown meanwhile.</summary>
    Private Shared Function Measure(Of T As Form)(ByVal open As Func(Of FrmGongLuInput, MenuItem), ByVal brand As String, ByVal x As String, ByVal y As String, ByVal h As String,
                                                 ByVal prepare As Action(Of T), ByVal done As Func(Of T, List(Of String), Boolean), ByVal check As Action(Of T), Optional ByVal trigger As String = "MenuCeLiang") As List(Of String)
        Dim main = AppTests.OpenRoute()
        ' Each brand gets its own port name: "/dev/ttyUSB1" plus the brand's index, so "leica"
        ' gives /dev/ttyUSB10 and "binde" gives /dev/ttyUSB15. The same index picks the brand in
        ' Connect.
        Dim port = "/dev/ttyUSB1" & Array.IndexOf({"leica", "suijia", "topcon", "nikon", "south", "binde"}, brand)
        Dim station = StartStation(brand, x, y, h, port)
        open(main).PerformClick()
        ' Single fails unless exactly one window of type T is open after the menu click.
        Dim frm = Application.OpenForms.OfType(Of T)().Single()
        Dim texts As New List(Of String)
        Try
            ' prepare runs before connecting, so anything typed there is in place when the point
            ' arrives.
            prepare(frm)
            Connect(CType(Member(frm, "MenuOpCom"), MenuItem), Array.IndexOf({"leica", "suijia", "topcon", "nikon", "south", "binde"}, brand), port)
            WithDialogs(Sub(f)
                            ' Message boxes are recorded and closed so the wait is not held up.
                            ' The list is what done can inspect and what Measure returns.
                            If MessageText(f) IsNot Nothing Then texts.Add(MessageText(f)) : f.Close()
                        End Sub,
                        Sub()
                            Dim control = Member(frm, trigger)
                            ' trigger names a private member that is either a Button or a
                            ' MenuItem.
                            If TypeOf control Is Button Then CType(control, Button).PerformClick() Else CType(control, MenuItem).PerformClick()
                            ' done is polled until it holds; otherwise the assertion fails with
                            ' the given text.
                            Assert.True(WaitFor(Function() done(frm, texts)), "the window computed with the measured point")
                        End Sub)
            check(frm)
        Finally
            ' Cleanup closes the port, stops the station, and closes the window, then the main
            ' window, whose close may show a prompt.
            CType(Member(frm, "CurrTotalStation"), TotalStationPort).Close()
            StopStation(station)
            frm.Close()
            Messages(Sub() main.Close())
        End Try
        Return texts
    End Function

    <Fact>
    Public Sub LiChengToZuoBiaoFindsTheStationOfTheMeasuredPoint()
        ' Point (1100, 1005) must give station 100 and a distance of 5 from the line, checked
        ' without sign.
        Measure(Of LiChengToZuoBiao)(Function(m) m.MnuZuoBiaoToLicheng, "suijia", "1100", "1005", "101",
            Sub(f) Return, Function(f, m) f.TxtJuZhong.Text <> "",
            Sub(f)
                Assert.Equal("1100", f.TxtToolXP.Text)
                Assert.Equal("1005", f.TxtToolYP.Text)
                Assert.Equal(100.0, CDbl(f.TxtJiSuanLiCheng.Text), 3)
                Assert.Equal(5.0, Math.Abs(CDbl(f.TxtJuZhong.Text)), 3)
            End Sub)
    End Sub

    <Fact>
    Public Sub ZuoBiaoJiSuanTakesTheMeasuredPointAsTheFrontPoint()
        ' With A at (1000, 1000), the measured (1003, 1004) is 3 and 4 away, so the distance is 5.
        Measure(Of ZuoBiaoJiSuan)(Function(m) m.MnuZuoBiaoZF, "leica", "1003", "1004", "100",
            Sub(f)
                f.TxtAX.Text = "1000"
                f.TxtAY.Text = "1000"
            End Sub, Function(f, m) f.txtPingJu.Text <> "",
            Sub(f)
                Assert.Equal(1003.0, CDbl(f.txtQianDianX.Text), 3)
                Assert.Equal(5.0, CDbl(f.txtPingJu.Text), 6)
            End Sub)
    End Sub

    <Fact>
    Public Sub BianPoJiSuanLocatesTheMeasuredPoint()
        ' (1200, 1012) must give station 200 and 12 off the line, with height 98 passed through.
        Measure(Of BianPoJiSuan)(Function(m) m.MnuBianPo, "binde", "1200", "1012", "98",
            Sub(f) Return, Function(f, m) f.TxtZhuangHao.Text <> "",
            Sub(f)
                Assert.Equal(98.0, CDbl(f.TxtSiCeH.Text), 3)
                Assert.Equal(200.0, CDbl(f.TxtZhuangHao.Text), 3)
                Assert.Equal(12.0, Math.Abs(CDbl(f.TxtPianJu.Text)), 3)
            End Sub)
    End Sub

    <Fact>
    Public Sub DuanMianCeLiangLocatesTheMeasuredPoint()
        ' Station 300 is typed first; (1300, 996) must come out 4 off the line there.
        Measure(Of DuanMianCeLiang)(Function(m) m.MenuItem3, "south", "1300", "996", "102",
            Sub(f) f.TxtSuoCeZhuanHao.Text = "300", Function(f, m) f.TxtPianJu.Text <> "",
            Sub(f)
                Assert.Equal(102.0, CDbl(f.TxtSiCeH.Text), 3)
                Assert.Equal(4.0, Math.Abs(CDbl(f.TxtPianJu.Text)), 3)
                ' The second computation uses typed values instead of a measurement.
                f.TxtSuoCeZhuanHao.Text = "200" : f.TxtSiCeX.Text = "1200" : f.TxtSiCeY.Text = "1012" : f.TxtSiCeH.Text = "98"
                NoMessages(Sub() f.BtnStartCal.PerformClick())
                Assert.Equal("4", f.TxtDaoBianJu.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub LuMianGuaXianLocatesTheMeasuredPoint()
        ' Uses BtnCeLiangJiSuan as the trigger instead of the default menu item; (1400, 1003) must
        ' give station 400 and 3 off the line.
        Measure(Of LuMianGuaXian)(Function(m) m.MnuLuMianGuaXian, "suijia", "1400", "1003", "104.5",
            Sub(f) Return, Function(f, m) f.TxtZhuangHao.Text <> "",
            Sub(f)
                Assert.Equal(400.0, CDbl(f.TxtZhuangHao.Text), 3)
                Assert.Equal(3.0, Math.Abs(CDbl(f.TxtPianJu.Text)), 3)
            End Sub, "BtnCeLiangJiSuan")
    End Sub

    <Fact>
    Public Sub SuiDongTakesTheMeasuredPoint()
        ' Done as soon as any message shows, since no section data is loaded. The point must still
        ' fill the boxes, and the no-section message must be among the texts.
        Dim texts = Measure(Of SuiDong)(Function(m) m.MnuSuiDong, "binde", "1500", "1002", "106",
            Sub(f) Return, Function(f, m) m.Count > 0,
            Sub(f)
                Assert.Equal(1500.0, CDbl(f.TxtSiCeX.Text), 3)
                Assert.Equal(106.0, CDbl(f.TxtSiCeH.Text), 3)
            End Sub)
        Assert.Contains("还没有输入断面数据，无法计算", texts)
    End Sub
End Class
