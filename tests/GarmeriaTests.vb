Imports garmeria

''' <summary>garmeria: its one window, GongLuGongCheng, driven through its own handlers.</summary>
Public Class GarmeriaTests
    ''' <summary>The window with a straight route due north from (1000, 1000) at station 0 to
    ''' (2000, 1000) at 1000, rising from 100 to 110, entered in the grids.</summary>
    Friend Shared Function WindowWithRoute() As GongLuGongCheng
        Dim w As New GongLuGongCheng
        w.Show()
        w.DGV_PingJiaoDian.Rows.Add(1, "JD0", 0, 1000, 1000, 0, 0, 0, 0, 0)
        w.DGV_PingJiaoDian.Rows.Add(2, "JD1", 1000, 2000, 1000, 0, 0, 0, 0, 0)
        w.DGV_SuQuXian.Rows.Add(1, 0, 100, 0)
        w.DGV_SuQuXian.Rows.Add(2, 1000, 110, 0)
        Return w
    End Function

    Friend Shared Sub CloseWindow(ByVal w As GongLuGongCheng)
        Messages(Sub() w.Close())
    End Sub

    Friend Shared Function Cell(ByVal grid As DataGridView, ByVal col As Integer, ByVal row As Integer) As Double
        Return CDbl(grid(col, row).Value)
    End Function

    <Fact>
    Public Sub StationToCoordinatesAndBack()
        Dim w = WindowWithRoute()
        w.TABZuoBiao_DGV.Rows.Add(1, 100, 5, 90)
        w.ToolStrip1.Items("ToolStripTextBox_KongZi_X").Text = "1000"
        w.ToolStrip1.Items("ToolStripTextBox_KongZi_Y").Text = "1000"
        NoMessages(Sub() w.TabZuoBiaoToolBut_ZHtoZB.PerformClick())
        Assert.Equal(1100.0, Cell(w.TABZuoBiao_DGV, 4, 0), 4)
        Assert.Equal(1005.0, Cell(w.TABZuoBiao_DGV, 5, 0), 4)
        Assert.Equal(101.0, Cell(w.TABZuoBiao_DGV, 6, 0), 4)
        Assert.Equal(Math.Sqrt(100 ^ 2 + 5 ^ 2), Cell(w.TABZuoBiao_DGV, 8, 0), 3)
        w.TABZuoBiao_DGV.Rows.Clear()
        w.TABZuoBiao_DGV.Rows.Add(1, "", "", 90, 1250, 997)
        NoMessages(Sub() w.TabZuoBiaoToolBut_ZBtoZH.PerformClick())
        Assert.Equal(250.0, Cell(w.TABZuoBiao_DGV, 1, 0), 3)
        Assert.Equal(-3.0, Cell(w.TABZuoBiao_DGV, 2, 0), 3)
        CloseWindow(w)
    End Sub
End Class
