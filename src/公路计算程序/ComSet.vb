' Collects serial-port settings for a total-station brand and hands them to whoever listens for
' PortOK. The constructor lists the machine's serial ports and selects the first brand, which
' fills every setting combo with that brand's defaults. The user can still change any combo
' afterwards, or restore the index-0 defaults with the reset button. On confirm, each combo's
' selected index or item is mapped into the shared CurrToTalStationPort value, and that value is
' raised with PortOK.
Imports System.IO.Ports

Namespace 公路计算程序
Public Class ComSet
    '定义事件
    Public Event PortOK(ByVal NeedOpenPortName As PortAtt)

    ''' <summary>
    ''' Filled field by field on each confirm click, then passed with PortOK. A field whose Select
    ''' Case matches no case keeps the value it held before.
    ''' </summary>
    Private CurrToTalStationPort As PortAtt

    Public Sub New()

        '此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化。
        Dim PortName As String
        ' The ports are added in the order GetPortNames returns them, so index 0 below means the
        ' first port that call reported.
        For Each PortName In SerialPort.GetPortNames()
            CmbCOM.Items.Add(PortName)
        Next
        ' Setting this raises SelectedIndexChanged, which already applies the index-0 defaults.
        ' CmbCOM may be empty when the machine has no serial ports, so index 0 is set only if present.
        CmbTotalstation.SelectedIndex = 0
        If CmbCOM.Items.Count > 0 Then CmbCOM.SelectedIndex = 0
        ' These indices point into item lists defined in the designer, so reordering those items
        ' changes the defaults without any change here.
        CmbBaudSpeed.SelectedIndex = 4
        CmbDadaDit.SelectedIndex = 3
        CmbStopDit.SelectedIndex = 0
        CmbDataControl.SelectedIndex = 0
        CmbCheckDit.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Restores the same port settings the brand at index 0 uses, but leaves the brand selection
    ''' itself unchanged.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtmCOMInt.Click
        If CmbCOM.Items.Count > 0 Then CmbCOM.SelectedIndex = 0
        CmbBaudSpeed.SelectedIndex = 4
        CmbDadaDit.SelectedIndex = 3
        CmbStopDit.SelectedIndex = 0
        CmbDataControl.SelectedIndex = 0
        CmbCheckDit.SelectedIndex = 0
    End Sub

    Private Sub BtnConnect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtmOK.Click
        ' Each Case number must match the position of the brand in CmbTotalstation's item list.
        Select Case CmbTotalstation.SelectedIndex
            Case 0
                CurrToTalStationPort.TotalName = TotalStation.TOTALSTATION_Leica
            Case 1
                CurrToTalStationPort.TotalName = TotalStation.TOTALSTATION_SuiJia
            Case 2
                CurrToTalStationPort.TotalName = TotalStation.TOTALSTATION_Topcon
            Case 3
                CurrToTalStationPort.TotalName = TotalStation.TOTALSTATION_Nikon
            Case 4
                CurrToTalStationPort.TotalName = TotalStation.TOTALSTATION_South
            Case 5
                CurrToTalStationPort.TotalName = TotalStation.TOTALSTATION_BinDe
        End Select
        ' When the machine has no serial ports, SelectedItem is Nothing, so PortName receives
        ' Nothing.
        CurrToTalStationPort.PortName = CmbCOM.SelectedItem
        ' BaudRate and DataBits are converted implicitly from the selected item, so these combos
        ' must hold numeric items.
        CurrToTalStationPort.BaudRate = CmbBaudSpeed.SelectedItem()
        CurrToTalStationPort.DataBits = CmbDadaDit.SelectedItem()
        ' The cases map to the combo positions in the order One, Two, OnePointFive.
        Select Case CmbStopDit.SelectedIndex
            Case 0
                CurrToTalStationPort.StopBits = StopBits.One
            Case 1
                CurrToTalStationPort.StopBits = StopBits.Two
            Case 2
                CurrToTalStationPort.StopBits = StopBits.OnePointFive
        End Select
        Select Case CmbCheckDit.SelectedIndex
            Case 0
                CurrToTalStationPort.Parity = Parity.None
            Case 1
                CurrToTalStationPort.Parity = Parity.Odd
            Case 2
                CurrToTalStationPort.Parity = Parity.Even
            Case 3
                CurrToTalStationPort.Parity = Parity.Mark
            Case 4
                CurrToTalStationPort.Parity = Parity.Space
        End Select
        Select Case CmbDataControl.SelectedIndex
            Case 0
                CurrToTalStationPort.Handshake = Handshake.None
            Case 1
                CurrToTalStationPort.Handshake = Handshake.XOnXOff
            Case 2
                CurrToTalStationPort.Handshake = Handshake.RequestToSend
            Case 3
                CurrToTalStationPort.Handshake = Handshake.RequestToSendXOnXOff
        End Select
        ' Only reports the assembled settings; opening the port is left to the event's handlers.
        RaiseEvent PortOK(CurrToTalStationPort)
    End Sub


    ''' <summary>
    ''' Each brand block rewrites all six setting combos, so picking a brand discards any manual
    ''' edits. For example, brand index 2 sets CmbCheckDit to 1 and CmbDataControl to 0, which the
    ''' confirm handler maps to Parity.Odd and Handshake.None.
    ''' </summary>
    Private Sub CmbTotalstation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTotalstation.SelectedIndexChanged
        '徕卡默认设置
        If CmbTotalstation.SelectedIndex = 0 Then
            If CmbCOM.Items.Count > 0 Then CmbCOM.SelectedIndex = 0
            CmbBaudSpeed.SelectedIndex = 4
            CmbDadaDit.SelectedIndex = 3
            CmbStopDit.SelectedIndex = 0
            CmbDataControl.SelectedIndex = 0
            CmbCheckDit.SelectedIndex = 0
        End If
        '索佳
        If CmbTotalstation.SelectedIndex = 1 Then
            If CmbCOM.Items.Count > 0 Then CmbCOM.SelectedIndex = 0
            CmbBaudSpeed.SelectedIndex = 3
            CmbDadaDit.SelectedIndex = 3
            CmbStopDit.SelectedIndex = 0
            CmbDataControl.SelectedIndex = 0
            CmbCheckDit.SelectedIndex = 0
        End If
        '拓普康
        If CmbTotalstation.SelectedIndex = 2 Then
            If CmbCOM.Items.Count > 0 Then CmbCOM.SelectedIndex = 0
            CmbBaudSpeed.SelectedIndex = 0
            CmbDadaDit.SelectedIndex = 2
            CmbStopDit.SelectedIndex = 0
            CmbDataControl.SelectedIndex = 0
            CmbCheckDit.SelectedIndex = 1
        End If
        '尼康
        If CmbTotalstation.SelectedIndex = 3 Then
            If CmbCOM.Items.Count > 0 Then CmbCOM.SelectedIndex = 0
            CmbBaudSpeed.SelectedIndex = 0
            CmbDadaDit.SelectedIndex = 2
            CmbStopDit.SelectedIndex = 0
            CmbDataControl.SelectedIndex = 0
            CmbCheckDit.SelectedIndex = 1
        End If

        '南方
        If CmbTotalstation.SelectedIndex = 4 Then
            If CmbCOM.Items.Count > 0 Then CmbCOM.SelectedIndex = 0
            CmbBaudSpeed.SelectedIndex = 0
            CmbDadaDit.SelectedIndex = 3
            CmbStopDit.SelectedIndex = 0
            CmbDataControl.SelectedIndex = 0
            CmbCheckDit.SelectedIndex = 0
        End If

        '宾得
        If CmbTotalstation.SelectedIndex = 5 Then
            If CmbCOM.Items.Count > 0 Then CmbCOM.SelectedIndex = 0
            CmbBaudSpeed.SelectedIndex = 3
            CmbDadaDit.SelectedIndex = 3
            CmbStopDit.SelectedIndex = 0
            ' Index 1 maps to Handshake.XOnXOff in the confirm handler, making brand 5 the only
            ' brand whose defaults use flow control.
            CmbDataControl.SelectedIndex = 1
            CmbCheckDit.SelectedIndex = 0
        End If

    End Sub
End Class
End Namespace
