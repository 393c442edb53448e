Imports 公路计算程序

''' <summary>What the program joins: the keypad and the total-station port dialog.</summary>
Public Class JoinTests
    <Fact>
    Public Sub KeypadValueComesBackAndDoesNotReopen()
        Dim frm As New FrmGongLuInput
        frm.Show()
        ' Selects the plan page before the radius box is used.
        frm.TabCnlXianLuCanSu.SelectedTab = frm.pagePingJiaoDian
        Dim openings = 0
        Dim preset As String = Nothing
        WithDialogs(Sub(f)
                        Dim pad = TryCast(f, NumInput)
                        If pad Is Nothing Then Return
                        openings += 1
                        preset = pad.TxtNumInput.Text
                        pad.TxtNumInput.Text = "250.5"
                        pad.BtnOK.PerformClick()
                    End Sub,
                    Sub()
                        ' The text typed before focusing must appear as the keypad's preset.
                        frm.TxtR.Text = "300"
                        frm.TxtR.Focus()
                        ' The condition never holds, so this waits the whole limit, leaving time
                        ' for a second keypad to open.
                        WaitFor(Function() False, 2)
                    End Sub)
        Assert.Equal("300", preset)
        Assert.Equal("250.5", frm.TxtR.Text)
        ' Exactly one opening, 250.5 in the box, and focus no longer on it.
        Assert.Equal(1, openings)
        Assert.False(frm.TxtR.Focused)
        Messages(Sub() frm.Close())
    End Sub

    <Fact>
    Public Sub PortOkGivesTheFormsTotalStationThePortAndBaudRate()
        ' Started with brand, point and port name; StopStation in Finally runs even if an
        ' assertion fails.
        Dim station = StartStation("suijia", "1", "2", "3", "/dev/ttyUSB3")
        Try
            Dim frm As New LuMianGuaXian
            frm.Show()
            WithDialogs(Sub(f)
                            Dim dlg = TryCast(f, ComSet)
                            If dlg Is Nothing Then Return
                            ' Index 1 is the SuiJia entry, as the TotalName check confirms.
                            dlg.CmbTotalstation.SelectedIndex = 1
                            dlg.CmbCOM.SelectedItem = "/dev/ttyUSB3"
                            dlg.CmbBaudSpeed.SelectedItem = "4800"
                            dlg.BtmOK.PerformClick()
                        End Sub,
                        Sub() frm.MenuOpCom.PerformClick())
            ' CurrTotalStation is private and read through Member.
            Dim port = CType(Member(frm, "CurrTotalStation"), TotalStationPort)
            Assert.Equal("/dev/ttyUSB3", port.PortName)
            Assert.Equal(4800, port.BaudRate)
            Assert.Equal(TotalStation.TOTALSTATION_SuiJia, port.TotalName)
            Assert.True(port.IsOpen)
            port.Close()
            frm.Close()
        Finally
            StopStation(station)
        End Try
    End Sub
End Class
