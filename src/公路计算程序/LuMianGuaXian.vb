' Works out the design elevation of a road surface point from its station and offset and, when a
' measured elevation exists, the difference between measured and design. The check box and radio
' buttons choose one of three paths: station and offset typed with no measurement, total station
' X/Y/H turned into station and offset by the current road, or level readings turned into an
' elevation. Cal does the calculation for all three paths. It is fed by the start button and by
' the total station's coordinate event, and CheckYiQi decides which inputs are enabled. Each
' result can be added once as a comma-separated line to a file picked on the first save.
Namespace 公路计算程序
Public Class LuMianGuaXian

    ''' <summary>
    ''' Raised by both instrument radio buttons and handled by this form itself, so every instrument
    ''' switch runs CheckYiQi.
    ''' </summary>
    Private Event YiQiGaiBian()
    Private SeCeDianX As Double
    Private SeCeDianY As Double
    ''' <summary>
    ''' Measured minus design elevation from the last Cal that had a measurement; its sign chooses
    ''' the text shown in Label6.
    ''' </summary>
    Private Result As Double
    ''' <summary>
    ''' Kept non-negative; within half of it from zero offset, the design elevation equals p.H.
    ''' </summary>
    Private ZhongYangKuan As Double
    ''' <summary>
    ''' Subtracted from the computed elevation; unlike the width it keeps its sign, so a negative
    ''' value raises the result.
    ''' </summary>
    Private JieGouChenHou As Double
    Public Sub New()
        ' 该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' Runs before the handler is wired so the enabled controls match whichever radio button
        ' starts checked.
        CheckYiQi()
        ' PortOK is wired by hand rather than with Handles; its handler passes the chosen port
        ' settings to the total station object.
        AddHandler FrmCurrSetPort.PortOK, AddressOf FrmCurrSetPort_PortOK
    End Sub

    Private Sub RadnTotalStation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadnTotalStation.Click
        RaiseEvent YiQiGaiBian()
    End Sub
    Private Sub RadnLevelStation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadnLevelStation.Click
        RaiseEvent YiQiGaiBian()
    End Sub
    Private Sub LuMianGuaXian_YiQiGaiBian() Handles Me.YiQiGaiBian
        CheckYiQi()
    End Sub
    ''' <summary>
    ''' Enables the total station inputs or the level inputs, never both, and gives the form the
    ''' port context menu only in total station mode.
    ''' </summary>
    Private Sub CheckYiQi()
        If RadnTotalStation.Checked Then
            Label1.Enabled = True
            Label2.Enabled = True
            Label3.Enabled = True
            TxtSiCeX.Enabled = True
            TxtSiCeY.Enabled = True
            TxtSiCeH.Enabled = True
            BtnCeLiangJiSuan.Enabled = True
            Label9.Enabled = False
            Label10.Enabled = False
            Label11.Enabled = False
            Label12.Enabled = False
            TBXBenchMarkH.Enabled = False
            TxtHousidusu.Enabled = False
            TBXShiXianGao.Enabled = False
            TxtQianSiduSu.Enabled = False
            Me.ContextMenu = ContextMenuOpenCom
        Else
            Label1.Enabled = False
            Label2.Enabled = False
            Label3.Enabled = False
            TxtSiCeX.Enabled = False
            TxtSiCeY.Enabled = False
            TxtSiCeH.Enabled = False
            BtnCeLiangJiSuan.Enabled = False
            Label9.Enabled = True
            Label10.Enabled = True
            Label11.Enabled = True
            Label12.Enabled = True
            TBXBenchMarkH.Enabled = True
            TxtHousidusu.Enabled = True
            TBXShiXianGao.Enabled = True
            TxtQianSiduSu.Enabled = True
            Me.ContextMenu = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Shared GotFocus handler for the numeric boxes: the box's text is replaced with whatever
    ''' MainProgram.InputNum returns for it.
    ''' </summary>
    Private Sub NumberInput(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSiCeY.GotFocus, TxtSiCeH.GotFocus, TxtSiCeX.GotFocus, TxtHousidusu.GotFocus, TxtQianSiduSu.GotFocus, TxtZhuangHao.GotFocus, TxtPianJu.GotFocus, TBXZhongYangKuan.GotFocus, TxtJieGouChengHou.GotFocus, TBXBenchMarkH.GotFocus
        Dim c As New TextBox
        c = sender
        c.Text = MainProgram.InputNum(c)
    End Sub
    ''' <summary>
    ''' Checks the inputs for the active mode and fills p with Licheng and offset. It then asks the
    ''' current road for the elevations there and writes the design elevation, plus the difference
    ''' unless no measurement is wanted. Any invalid required box shows a message, is cleared and
    ''' ends the run before anything is calculated.
    ''' </summary>
    Private Sub Cal()
        Dim _sjg As Double
        Dim _scd As Double
        Dim _scd1 As Double
        ' Blank or non-numeric width and thickness count as zero instead of stopping the
        ' calculation.
        If IsNumeric(TBXZhongYangKuan.Text) Then
            ZhongYangKuan = Math.Abs(CDbl(TBXZhongYangKuan.Text))
        Else
            ZhongYangKuan = 0
        End If
        If IsNumeric(TxtJieGouChengHou.Text) Then
            JieGouChenHou = CDbl(TxtJieGouChengHou.Text)
        Else
            JieGouChenHou = 0
        End If

        Dim p As New LiChengPoint

        If CBXBuyaoCeLiang.Checked Then
            If Not IsNumeric(TxtZhuangHao.Text) Then
                MsgBox("请输入桩号!", MsgBoxStyle.Exclamation, "类型错误")
                TxtZhuangHao.Text = ""
                Exit Sub
            End If
            If Not IsNumeric(TxtPianJu.Text) Then
                MsgBox("请输入桩号上的偏距!", MsgBoxStyle.Exclamation, "类型错误")
                Me.TxtPianJu.Text = ""
                Exit Sub
            End If
            ' The typed station goes through ZhuangHaoToLiCheng before it is stored in p.Licheng;
            ' the total station branch converts back with LiChengToZhuangHao for display.
            p.Licheng = MainProgram.CurrentWay.DuanLian.ZhuangHaoToLiCheng(CDbl(TxtZhuangHao.Text), "")
            p.PianJu = CDbl(Me.TxtPianJu.Text)
        Else

            If RadnTotalStation.Checked Then
                If Not IsNumeric(TxtSiCeX.Text) Then
                    MsgBox("实测X需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtSiCeX.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtSiCeY.Text) Then
                    MsgBox("实测Y需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtSiCeY.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtSiCeH.Text) Then
                    MsgBox("实测H需要数值!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtSiCeH.Text = ""
                    Exit Sub
                End If

                ' A numeric value already in the station box is passed to GetWayLiCheng; otherwise
                ' 0 is passed.
                If IsNumeric(TxtZhuangHao.Text) Then
                    _scd1 = CDbl(TxtZhuangHao.Text)
                Else
                    _scd1 = 0
                End If

                ' Station and offset come from the measured X and Y and are written back to the
                ' boxes, rounded to 4 decimals, so a later save records them.
                p = MainProgram.CurrentWay.GetWayLiCheng(CDbl(TxtSiCeX.Text), CDbl(TxtSiCeY.Text), _scd1)
                TxtZhuangHao.Text = Math.Round(MainProgram.CurrentWay.DuanLian.LiChengToZhuangHao(p.Licheng), 4)
                TxtPianJu.Text = Math.Round(p.PianJu, 4)
            Else
                If Not IsNumeric(TBXBenchMarkH.Text) Then
                    MsgBox("请输入后视点高程", MsgBoxStyle.Exclamation, "类型错误")
                    TBXBenchMarkH.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtHousidusu.Text) Then
                    MsgBox("请输入后视读数", MsgBoxStyle.Exclamation, "类型错误")
                    TxtHousidusu.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtQianSiduSu.Text) Then
                    MsgBox("请输入前视读数", MsgBoxStyle.Exclamation, "类型错误")
                    TxtQianSiduSu.Text = ""
                    Exit Sub
                End If

                ' Instrument height is benchmark elevation plus backsight, e.g. 100.000 + 1.500 =
                ' 101.500; it is written before the station checks, so it updates even when they
                ' fail.
                TBXShiXianGao.Text = CDbl(TBXBenchMarkH.Text) + CDbl(TxtHousidusu.Text)


                If Not IsNumeric(TxtZhuangHao.Text) Then
                    MsgBox("请输入桩号!", MsgBoxStyle.Exclamation, "类型错误")
                    TxtZhuangHao.Text = ""
                    Exit Sub
                End If
                If Not IsNumeric(TxtPianJu.Text) Then
                    MsgBox("请输入桩号上的偏距!", MsgBoxStyle.Exclamation, "类型错误")
                    Me.TxtPianJu.Text = ""
                    Exit Sub
                End If
                p.Licheng = MainProgram.CurrentWay.DuanLian.ZhuangHaoToLiCheng(CDbl(TxtZhuangHao.Text), "")
                p.PianJu = CDbl(Me.TxtPianJu.Text)

                ' Measured elevation is instrument height minus foresight, e.g. 101.500 - 1.320 =
                ' 100.180. It goes into the same box the total station fills, so the comparison
                ' below is identical for both instruments.
                TxtSiCeH.Text = CDbl(TBXShiXianGao.Text) - CDbl(TxtQianSiduSu.Text)
            End If
        End If

        ' Returns p with H and PianJuH filled; the offset goes in both inside p and as the third
        ' argument.
        p = MainProgram.CurrentWay.GetWayCoordinates(p, 90, p.PianJu)

        ' Slope per unit of offset between p.H and PianJuH; zero offset gives zero slope so
        ' nothing divides by zero.
        If p.PianJu <> 0 Then
            _scd = (p.PianJuH - p.H) / Math.Abs(p.PianJu)
        Else
            _scd = 0
        End If
        ' Example: width 2, offset -5, H 100, PianJuH 99.9 gives slope -0.02 and 100 + (5 - 1) ×
        ' -0.02 = 99.92, and thickness 0.2 then makes it 99.72.
        If Math.Abs(p.PianJu) <= 0.5 * ZhongYangKuan Then '在中央带
            _sjg = p.H
        Else
            _sjg = (p.H + (Math.Abs(p.PianJu) - 0.5 * ZhongYangKuan) * _scd)
        End If
        _sjg = _sjg - JieGouChenHou
        TxtSeJiGao.Text = Math.Round(_sjg, 4)

        If Not CBXBuyaoCeLiang.Checked Then
            ' Continuing the example, a measured 99.75 gives 0.03, which is positive, so Label6
            ' shows 下; zero or negative shows 上.
            Result = CDbl(TxtSiCeH.Text) - _sjg
            If Result > 0 Then
                Label6.Text = "下"
                Label6.ForeColor = Color.Red

            Else
                Label6.Text = "上"
                Label6.ForeColor = Color.Red
            End If
            TxtChaoWa.Text = Math.Round(Result, 4)
        End If
        ' Saving is possible only after a calculation and is switched off after one save, so each
        ' result is written once.
        BtnSavePoint.Enabled = True

    End Sub
    Private Sub BtnStartCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStartCal.Click
        Me.Cal()
    End Sub
    ''' <summary>
    ''' Checking disables both instruments, all their inputs and the difference output. Unchecking
    ''' restores the radio buttons and lets CheckYiQi re-enable the inputs for the checked
    ''' instrument.
    ''' </summary>
    Private Sub CBXBuyaoCeLiang_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBXBuyaoCeLiang.CheckStateChanged
        If CBXBuyaoCeLiang.Checked Then
            RadnTotalStation.Enabled = False
            RadnLevelStation.Enabled = False
            Label1.Enabled = False
            Label2.Enabled = False
            Label3.Enabled = False
            TxtSiCeX.Enabled = False
            TxtSiCeY.Enabled = False
            TxtSiCeH.Enabled = False
            BtnCeLiangJiSuan.Enabled = False
            Label9.Enabled = False
            Label10.Enabled = False
            Label11.Enabled = False
            Label12.Enabled = False
            TBXBenchMarkH.Enabled = False
            TxtHousidusu.Enabled = False
            TBXShiXianGao.Enabled = False
            TxtQianSiduSu.Enabled = False
            Me.ContextMenu = Nothing
            Label6.Enabled = False
            TxtChaoWa.Enabled = False
        Else
            Label6.Enabled = True
            TxtChaoWa.Enabled = True
            RadnTotalStation.Enabled = True
            RadnLevelStation.Enabled = True
            CheckYiQi()
        End If
    End Sub

    ''' <summary>
    ''' Kept after the first save, so later saves add to the same file without asking again.
    ''' </summary>
    Private CurrentFileName As String = ""
    Private WriteData As String = ""
    Private Sub BtnSavePoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSavePoint.Click

        WriteData = ""
        If CurrentFileName = "" Then '当前文件未选择,选择文件
            Dim FileSave As New SaveFileDialog
            FileSave.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|" & _
                "文本文件  (*.txt)|*.TXT|" & _
                "数据文件  (*.Dat)|*.Dat|" & _
                "所有文件  (*.* )|*.*"
            ' Cancelling leaves FileName empty, which the next check turns into no save.
            FileSave.ShowDialog()
            CurrentFileName = FileSave.FileName
        End If
        If CurrentFileName = "" Then Exit Sub
        ' Opened for appending, so each save adds one line and earlier rows stay.
        Using SW As New System.IO.StreamWriter(CurrentFileName, True)

            ' Columns depend on the mode: three with no measurement, seven for total station,
            ' eight for level. No header is written, so mixing modes gives rows of different
            ' widths.
            If CBXBuyaoCeLiang.Checked Then
                WriteData = TxtZhuangHao.Text & "," & TxtPianJu.Text & "," & TxtSeJiGao.Text
            ElseIf RadnTotalStation.Checked Then
                WriteData = TxtZhuangHao.Text & "," & TxtPianJu.Text & "," & TxtSeJiGao.Text & "," & TxtChaoWa.Text & "," & TxtSiCeX.Text & "," & TxtSiCeY.Text & "," & TxtSiCeH.Text
            ElseIf RadnLevelStation.Checked Then
                WriteData = TxtZhuangHao.Text & "," & TxtPianJu.Text & "," & TxtSeJiGao.Text & "," & TxtChaoWa.Text & "," & TBXBenchMarkH.Text & "," & TxtHousidusu.Text & "," & TxtQianSiduSu.Text & "," & TxtSiCeH.Text
            End If

            SW.WriteLine(WriteData)
        End Using
        BtnSavePoint.Enabled = False

    End Sub

    Private WithEvents CurrTotalStation As New TotalStationPort
    Private WithEvents FrmCurrSetPort As New ComSet
    Private CurrPortatt As PortAtt

    Private Sub MenuOpCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOpCom.Click
        FrmCurrSetPort.ShowDialog()
    End Sub

    ''' <summary>
    ''' Keeps the chosen port settings, hands them to the total station object through RecivePoint,
    ''' then closes the settings dialog.
    ''' </summary>
    Private Sub FrmCurrSetPort_PortOK(ByVal NeedOpenPortName As PortAtt)
        CurrPortatt = NeedOpenPortName
        CurrTotalStation.RecivePoint(CurrPortatt)
        FrmCurrSetPort.Close()
    End Sub

    Private Sub MenuDuanKaiquanZhanYi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDuanKaiquanZhanYi.Click
        CurrTotalStation.Close()
    End Sub
    ''' <summary>
    ''' Every control update and the calculation go through the Invoke-based helpers below, so this
    ''' event works even when raised off the UI thread.
    ''' </summary>
    Private Sub CurrTotalStation_GetedCoor() Handles CurrTotalStation.GetedCoor
        SetText(TxtSiCeX, CurrTotalStation.MeasCoordinate.X)
        SetText(TxtSiCeY, CurrTotalStation.MeasCoordinate.Y)
        SetText(TxtSiCeH, CurrTotalStation.MeasCoordinate.H)
        ComStartCal()
    End Sub
    Private Delegate Sub ComDataCal()
    ''' <summary>
    ''' Re-invokes itself on the UI thread when needed, so Cal touches controls only from the thread
    ''' that owns them.
    ''' </summary>
    Private Sub ComStartCal()
        If Me.InvokeRequired Then
            Dim c As New ComDataCal(AddressOf ComStartCal)
            Me.Invoke(c)
        Else
            Me.Cal()
        End If
    End Sub


    Private Delegate Sub SetTextCallback(ByVal ComTextBox As TextBox, ByVal text As String)
    ''' <summary>
    ''' Same pattern as ComStartCal, with the box and text packed into the Invoke argument array.
    ''' </summary>
    Private Sub SetText(ByVal ComTextBox As TextBox, ByVal text As String)
        If ComTextBox.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetText)
            Me.Invoke(d, New Object() {ComTextBox, text})
        Else
            ComTextBox.Text = text
        End If
    End Sub
    ''' <summary>
    ''' Both the menu item and the button ask the total station to measure; the coordinates return
    ''' later through GetedCoor.
    ''' </summary>
    Private Sub MenuCeLiang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCeLiang.Click, BtnCeLiangJiSuan.Click
        CurrTotalStation.SendOrderToStation()
    End Sub

    Private Sub LuMianGuaXian_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Up Then

        End If
        If e.KeyCode = Keys.Down Then

        End If
        If e.KeyCode = Keys.Left Then

        End If
        If e.KeyCode = Keys.Right Then

        End If
        ' Enter also requests a measurement, the same as the menu item and button.
        If e.KeyCode = Keys.Enter Then
            CurrTotalStation.SendOrderToStation()
        End If
    End Sub

End Class
End Namespace
