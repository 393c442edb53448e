Imports System.Reflection
Imports 公路计算程序

''' <summary>TotalStationPort's reading of each brand's line, from an instrument that sends it.</summary>
Public Class StationLineTests
    ''' <summary>Sends line on a pseudo-terminal, lets the port's DataReceived handler read it, and
    ''' returns the point and how many GetedCoor were raised, with the messages shown.</summary>
    Private Shared Function Read(ByVal brand As TotalStation, ByVal line As String, ByRef point As CoordinatePoint, ByRef texts As List(Of String)) As Integer
        Const port = "/dev/ttyUSB20"
        Dim lineFile = Path.GetTempFileName()
        File.WriteAllText(lineFile, line & vbCrLf)
        ' socat creates a pseudo-terminal linked at port and writes the line file to it every 0.3
        ' s in a loop, so bytes are already waiting whenever the port is opened.
        Dim sender = Process.Start(New ProcessStartInfo("socat", $"pty,raw,echo=0,link={port} SYSTEM:'while cat {lineFile}; do sleep 0.3; done'") With {.UseShellExecute = False})
        Dim tsp As New TotalStationPort With {.PortName = port, .NewLine = vbCrLf, .ReadTimeout = 2000}
        Dim raised = 0
        ' Counts GetedCoor raises; the test expects exactly one for a good line and none for a
        ' faulty or incomplete one.
        AddHandler tsp.GetedCoor, Sub() raised += 1
        Try
            Assert.True(WaitFor(Function() File.Exists(port), 5))
            tsp.TotalName = brand
            tsp.Open()
            Assert.True(WaitFor(Function() tsp.BytesToRead > 0, 5))
            ' The handler is invoked directly by reflection, with tsp as sender, only once bytes
            ' are buffered, so the read runs on this thread inside Messages, which collects and
            ' closes any message box it shows.
            texts = Messages(Sub() GetType(TotalStationPort).GetMethod("TotalStationPort_DataReceived", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tsp, {tsp, Nothing}))
            point = tsp.MeasCoordinate
        Finally
            tsp.Close()
            StopStation(sender)
        End Try
        Return raised
    End Function

    <Fact>
    Public Sub EachBrandsLineGivesThePointAndAFaultyLineIsReported()
        ' point is cleared before each good case so a value left from an earlier case cannot pass
        ' the asserts.
        Dim point As CoordinatePoint, texts As List(Of String) = Nothing
        Dim good = {
            (TotalStation.TOTALSTATION_Leica, "*110001+0000000000000007 21.324+0000000000000000 22.324+0000000009000000 31..00+0000000000000000 81..00+0000000004000456 82..00+0000000003000123 83..00+0000000000012500 "),
            (TotalStation.TOTALSTATION_SuiJia, "Ed,0,0,0,3000.123,4000.456,12.5"),
            (TotalStation.TOTALSTATION_South, "U+3000123+4000456+12500" & ChrW(3)),
            (TotalStation.TOTALSTATION_South, "??U+3000123+4000456+12500" & ChrW(3)),
            (TotalStation.TOTALSTATION_BinDe, "X = 3000.123 Y = 4000.456 Z = 12.5")}
        For Each c In good
            point = Nothing
            Assert.True(Read(c.Item1, c.Item2, point, texts) = 1, c.Item2)
            Assert.Equal(3000.123, point.x, 6)
            Assert.Equal(4000.456, point.Y, 6)
            Assert.Equal(12.5, point.H, 6)
            Assert.Empty(texts)
        Next
        ' Non-numeric coordinates, and a BinDe line with only X, each raise nothing and show
        ' exactly one error message.
        For Each c In {(TotalStation.TOTALSTATION_SuiJia, "Ed,0,0,0,abc,4000.456,12.5"), (TotalStation.TOTALSTATION_BinDe, "X = abc Y = 4000.456 Z = 12.5"), (TotalStation.TOTALSTATION_BinDe, "X = 3000.123")}
            Assert.Equal(0, Read(c.Item1, c.Item2, point, texts))
            Assert.Equal({"坐标有错，请重新测量"}, texts)
        Next
        ' A Leica line cut off before its coordinate words raises nothing and, unlike the faulty
        ' lines, shows no message.
        Assert.Equal(0, Read(TotalStation.TOTALSTATION_Leica, "*110001+0000000000000007 21.324+0000000000000000", point, texts))
        Assert.Empty(texts)
    End Sub
End Class
