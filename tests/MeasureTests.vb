Imports 公路计算程序

''' <summary>Measuring with the total-station stand-in in each window of 公路计算程序.</summary>
Public Class MeasureTests
    Private Shared Function OpenRoute() As FrmGongLuInput
        Dim main As New FrmGongLuInput
        main.Show()
        WithFile(DataFile("route.Dat"), Sub() main.MnuOpenOldLine.PerformClick())
        Return main
    End Function

    <Fact>
    Public Sub LiChengToZuoBiaoTakesTheMeasuredPointAndFindsItsStation()
        Dim main = OpenRoute()
        Dim station = StartStation("suijia", "1100", "1005", "101", "/dev/ttyUSB11")
        main.MnuZuoBiaoToLicheng.PerformClick()
        Dim frm = Application.OpenForms.OfType(Of LiChengToZuoBiao)().Single()
        Try
            Connect(frm.MenuOpCom, 1, "/dev/ttyUSB11")
            frm.MenuCeLiang.PerformClick()
            Assert.True(WaitFor(Function() frm.TxtJuZhong.Text <> ""))
            Assert.Equal("1100", frm.TxtToolXP.Text)
            Assert.Equal("1005", frm.TxtToolYP.Text)
            Assert.Equal(100.0, CDbl(frm.TxtJiSuanLiCheng.Text), 3)
            Assert.Equal(5.0, Math.Abs(CDbl(frm.TxtJuZhong.Text)), 3)
        Finally
            CType(Member(frm, "CurrTotalStation"), TotalStationPort).Close()
            StopStation(station)
            frm.Close()
            Messages(Sub() main.Close())
        End Try
    End Sub
End Class
