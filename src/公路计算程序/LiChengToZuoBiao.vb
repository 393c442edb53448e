' A form that converts road stations to plane coordinates and back. The forward path takes a
' station, a centre-line offset and a skew angle, and gets coordinates, height and tangent bearing
' from CurrentWay. The inverse path, Cal, takes an X,Y pair and recovers the station and offset.
' When stake-out is ticked, both paths also give the polar distance and bearing from a chosen
' station point. Station points come from a comma-separated file into StationColl and the combo
' box, and are written back on closing if the count changed. A total station on a serial port can
' supply X,Y, and each reading runs Cal on the UI thread.
Namespace 公路计算程序
Public Class LiChengToZuoBiao

    ''' <summary>
    ''' 控制点文件名和路径
    ''' </summary>
    ''' <remarks></remarks>
    Dim ConPointFileName As String
    ''' <summary>
    ''' 存放控制点的集合
    ''' </summary>
    ''' <remarks></remarks>
    Dim StationColl As New Collection
    ''' <summary>
    ''' 当前点位选择项
    ''' </summary>
    ''' <remarks></remarks>
    Dim CurrentSelectStation As SelectedItem
    ''' <summary>
    ''' 点位非空与空之分
    ''' </summary>
    ''' <remarks></remarks>
    Dim TotalConPointNum As Integer


    ''' <summary>
    ''' Panel visibility follows the stake-out checkbox, and the start and end stations come from
    ''' CurrentWay. The PortOK handler is attached here because FrmCurrSetPort is declared
    ''' WithEvents, but this event is not wired through a Handles clause.
    ''' </summary>
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If CekFangYang.Checked = False Then
            PanStation.Visible = False
        Else
            PanStation.Visible = True
        End If
        TxtQidianLiCheng.Text = CurrentWay.QiZhuangHao
        TxtXianLuZongDianLICHeng.Text = CurrentWay.ZhongZhuangHao

        AddHandler FrmCurrSetPort.PortOK, AddressOf FrmCurrSetPort_PortOK
    End Sub

    ''' <summary>
    ''' The coordinate-to-station button does all its work in Cal.
    ''' </summary>
    Private Sub BtnZuoBiaoToLicheng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZuoBiaoToLicheng.Click
        Cal()
    End Sub

    ''' <summary>
    ''' Forward calculation. Each entry is validated in turn, and the first bad one clears its box
    ''' and stops the calculation. Empty minute and second boxes count as zero. The station is
    ''' converted to an internal chainage before CurrentWay computes the point at the given offset
    ''' and skew.
    ''' </summary>
    Private Sub BtmLichengToZuoBiao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtmLichengToZuoBiao.Click

        Dim XieJiaoDu As Double                   '将角度、分、秒合为一个角度
        Dim XieJiao As New LiChengPoint           '斜交点的里程与坐标
        Dim FangWeiJiao As Calculate.ddssmm       '计算切线与X轴的夹角,化为度分秒
        Dim FangYang(1) As Double                 '计算桩号的极坐标
        Dim JiSuanLiCheng, CenterOffset As Double '距中桩的距离  计算的距离
        Dim StationX, StationY As Double          '当前测站的坐标
        Dim DianWeiZhi As String

        PalXieJiao.Visible = True


        If Not IsNumeric(TxtJiSuanLiCheng.Text) Then
            MsgBox("计算桩号需要数值!", vbExclamation, "类型错误")
            TxtJiSuanLiCheng.Text = ""
            Exit Sub
        End If
        If Not IsNumeric(TxtJuZhong.Text) Then
            MsgBox("距中心距离需要数值!", vbExclamation, "类型错误")
            TxtJuZhong.Text = ""
            Exit Sub
        End If
        If Not IsNumeric(TxtToolXieJiaoDu.Text) Then
            MsgBox("斜交的度数需要数值!", vbExclamation, "类型错误")
            TxtToolXieJiaoDu.Text = ""
            Exit Sub
        End If
        ' Filling an empty box with "0" lets the IsNumeric check below pass, so a skew entered as
        ' degrees only is accepted.
        If TxtToolXieJiaoFen.Text = "" Then
            TxtToolXieJiaoFen.Text = "0"
        End If
        If Not IsNumeric(TxtToolXieJiaoFen.Text) Then
            MsgBox("斜交的分值需要数值!", vbExclamation, "类型错误")
            TxtToolXieJiaoFen.Text = ""
            Exit Sub
        End If
        If TxtToolXieJIaoMiao.Text = "" Then
            TxtToolXieJIaoMiao.Text = "0"
        End If
        If Not IsNumeric(TxtToolXieJIaoMiao.Text) Then
            MsgBox("斜交的秒值需要数值!", vbExclamation, "类型错误")
            TxtToolXieJIaoMiao.Text = ""
            Exit Sub
        End If
        ' The skew is converted to radians. Example: 45° 30' 0" gives (45 + 30/60 + 0/3600) ×
        ' π/180 = 45.5 × 0.017453 ≈ 0.7941 rad.
        XieJiaoDu = (CType(TxtToolXieJiaoDu.Text, Double) + CType(TxtToolXieJiaoFen.Text, Double) / 60 + CType(TxtToolXieJIaoMiao.Text, Double) / 3600) * Math.PI / 180
        JiSuanLiCheng = CType(TxtJiSuanLiCheng.Text, Double)
        CenterOffset = CType(TxtJuZhong.Text, Double)
        StationX = 0    '要放样的X坐标
        StationY = 0   '要放样的Y坐标
        ' The station point is read only when stake-out is on. Otherwise StationX and StationY
        ' stay 0 and are never used.
        If CekFangYang.Checked = True Then
            PanStation.Visible = True
            If Not IsNumeric(TxtStationX.Text) Then
                MsgBox("测站X坐标需要数值!", vbExclamation, "类型错误")
                TxtStationX.Text = ""
                Exit Sub
            End If
            If Not IsNumeric(TxtStationY.Text) Then
                MsgBox("测站Y坐标需要数值!", vbExclamation, "类型错误")
                TxtStationY.Text = ""
                Exit Sub
            End If
            StationX = CType(TxtStationX.Text, Double)
            StationY = CType(TxtStationY.Text, Double)
        End If
        ' The station typed by the user is mapped to a continuous chainage on the "平面线路"
        ' alignment, so gaps or overlaps in the chain are handled before the coordinate lookup.
        JiSuanLiCheng = CurrentWay.DuanLian.ZhuangHaoToLiCheng(JiSuanLiCheng, "平面线路")
        ' These three mode checks are independent Ifs, not an If-ElseIf chain. If more than one
        ' flag is true, each later GetWayCoordinates call replaces XieJiao, and the last one
        ' decides what is shown. If none is true, XieJiao keeps only the chainage and offset set
        ' here.
        If CurrentWay.PinMianJiSuan = True Then
            XieJiao.Licheng = JiSuanLiCheng
            XieJiao.PianJu = CenterOffset
            XieJiao = CurrentWay.GetWayCoordinates(XieJiao, XieJiaoDu)
            TxtToolH.Enabled = False
            Label1.Enabled = False
        End If
        If CurrentWay.PinMianAndCenter = True Then
            XieJiao.Licheng = JiSuanLiCheng
            XieJiao.PianJu = CenterOffset
            XieJiao = CurrentWay.GetWayCoordinates(XieJiao, XieJiaoDu)
            TxtToolH.Enabled = True
            Label1.Enabled = True
            TxtToolH.Text = Math.Round(CType(XieJiao.H, Double), 4)
        End If
        If CurrentWay.PinMian3D = True Then
            XieJiao.Licheng = JiSuanLiCheng
            XieJiao.PianJu = CenterOffset
            ' The 3D mode passes the offset as a third argument and shows PianJuH, the height at
            ' the offset point, instead of H.
            XieJiao = CurrentWay.GetWayCoordinates(XieJiao, XieJiaoDu, CenterOffset)
            TxtToolH.Enabled = True
            Label1.Enabled = True
            TxtToolH.Text = Math.Round(CType(XieJiao.PianJuH, Double), 4)
        End If
        ' The curve-position label is updated only for the JiaoDian method. Under any other method
        ' it keeps its previous text.
        If CurrentWay.PinMianFangFa = FangFa.JiaoDian Then
            Select Case XieJiao.WeiZhi
                Case LocationOfWay.DiYiHuanQu
                    DianWeiZhi = "第一缓和曲线"
                Case LocationOfWay.YuanQuXian
                    DianWeiZhi = "圆曲线上"
                Case LocationOfWay.DiErHuanQu
                    DianWeiZhi = "第二缓和曲线"
                Case Else
                    DianWeiZhi = "直线上"
            End Select
            LblDianWeiZhi.Text = "位于：" & DianWeiZhi
        End If
        TxtToolXP.Text = Math.Round(CType(XieJiao.x, Double), 4)
        TxtToolYP.Text = Math.Round(CType(XieJiao.y, Double), 4)
        If CekFangYang.Checked = True Then
            ' The station-to-point vector is converted to polar form. FangYang(0) receives the
            ' distance, and FangYang(1) receives the angle in radians, which is shown as degrees,
            ' minutes and seconds.
            Calculate.Pol_rad(XieJiao.x - StationX, XieJiao.y - StationY, FangYang)
            TxtDistance.Text = FangYang(0)
            Dim DuFenMiao As Calculate.ddssmm
            DuFenMiao = Calculate.RadToDuFenMiao(FangYang(1))
            TxtDianDu.Text = DuFenMiao.du & "º" & DuFenMiao.mm & "'" & DuFenMiao.ss & "''"
        End If
        ' The tangent bearing is the right-normal direction turned back a quarter turn. For
        ' example, RightFaxian = π (180°) gives π/2, shown as 90º0'0''.
        FangWeiJiao = Calculate.RadToDuFenMiao(XieJiao.RightFaxian - Math.PI / 2)
        TxtQiXianFangWei.Text = FangWeiJiao.du & "º" & FangWeiJiao.mm & "'" & FangWeiJiao.ss & "''"
    End Sub

    ''' <summary>
    ''' Loading starts only when the box becomes checked. Each line must read index,name,X,Y.
    ''' StationColl is not cleared first, so loading a second file adds to the points already
    ''' present.
    ''' </summary>
    Private Sub ChkReadStation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkReadStation.Click
        Dim LineOfText As String                                    '从文件中读的一行文本
        Dim StationPara(3) As String                                '测站参数
        Dim PointCounter As Long                                    '读取到文件中的第N行     
        If ChkReadStation.Checked = True Then
            Dim dlg As New OpenFileDialog
            dlg.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
            dlg.ShowDialog()
            ConPointFileName = dlg.FileName
            If ConPointFileName = "" Then
                MsgBox("没有读取到任何数据")
                Exit Sub
            End If

            ' An Exit Sub inside this Using block still disposes the reader.
            Using ms As New IO.StreamReader(ConPointFileName)
                CbmStationPoint.Items.Clear()
                Do Until ms.EndOfStream
                    PointCounter += 1
                    LineOfText = ms.ReadLine()
                    ' This array is replaced at once by the result of Split. If a line has fewer
                    ' than four fields, the indexing below throws, and the Catch reports it as a
                    ' format error.
                    StationPara = New String(3) {}
                    StationPara = Split(LineOfText, ",", -1, CompareMethod.Text)
                    Try
                        ' SelectedItem is a structure, so each Add stores its own copy, and
                        ' reusing CurrentSelectStation for every line is safe. A non-numeric
                        ' index, a non-numeric X or Y, or a name already used as a key all throw
                        ' here.
                        CurrentSelectStation.ItemIdex = CInt(StationPara(0))
                        CurrentSelectStation.ItmeName = StationPara(1)
                        CurrentSelectStation.ItemX = StationPara(2)
                        CurrentSelectStation.ItemY = StationPara(3)
                        StationColl.Add(CurrentSelectStation, CurrentSelectStation.ItmeName)
                        CbmStationPoint.Items.Add(CurrentSelectStation.ItmeName)
                        CbmStationPoint.Text = CurrentSelectStation.ItmeName
                    Catch ex As Exception
                        MsgBox("文件中第" & PointCounter & "行格式有错")
                        ' After a bad line, the baseline is taken from the points read so far.
                        ' Those points therefore do not count as a change when the form closes.
                        TotalConPointNum = StationColl.Count
                        Exit Sub
                    End Try
                Loop
                ms.Close()
                MsgBox("当前文件中数据已读出", MsgBoxStyle.Information)
            End Using
            If CbmStationPoint.Items.Count <> 0 Then
                CbmStationPoint.SelectedIndex = 0
            End If
        End If
        ' This records the count that the closing handler compares against. It also runs when the
        ' box is unchecked, resetting the baseline to the current collection.
        TotalConPointNum = StationColl.Count
    End Sub

    ''' <summary>
    ''' Adds the typed station as a control point keyed by its name. The index is Count + 1, which
    ''' matches the 1-based order the save loop writes.
    ''' </summary>
    Private Sub BtmJiaoRuConPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmJiaoRuConPoint.Click
        If TxtStationName.Text = "" Then
            MsgBox("请输入测站名")
            Exit Sub
        End If
        If Not IsNumeric(TxtStationX.Text) Then
            MsgBox("测站X坐标需要数值!", vbExclamation, "类型错误")
            TxtStationX.Text = ""
            Exit Sub
        End If
        If Not IsNumeric(TxtStationY.Text) Then
            MsgBox("测站Y坐标需要数值!", vbExclamation, "类型错误")
            TxtStationY.Text = ""
            Exit Sub
        End If
        CurrentSelectStation.ItemIdex = StationColl.Count + 1
        CurrentSelectStation.ItmeName = TxtStationName.Text
        CurrentSelectStation.ItemX = CType(TxtStationX.Text, Double)
        CurrentSelectStation.ItemY = CType(TxtStationY.Text, Double)
        Try
            StationColl.Add(CurrentSelectStation, CurrentSelectStation.ItmeName)  '判断是否
            CbmStationPoint.Items.Add(CurrentSelectStation.ItmeName)
            CbmStationPoint.Text = CurrentSelectStation.ItmeName
            MsgBox("当前测站点已加入为控制点")
        Catch ex As Exception
            StationColl.Remove(CurrentSelectStation.ItmeName)
            StationColl.Add(CurrentSelectStation, CurrentSelectStation.ItmeName)
            CbmStationPoint.Text = CurrentSelectStation.ItmeName
            MsgBox("当前测站点已加入为控制点")
        End Try
    End Sub

    Private Sub CbmStationPoint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbmStationPoint.SelectedIndexChanged
        ' The combo text is the key into StationColl. The result is copied into
        ' CurrentSelectStation and shown in the station fields.
        CurrentSelectStation = StationColl(CbmStationPoint.Text)
        TxtStationName.Text = CurrentSelectStation.ItmeName
        TxtStationX.Text = CurrentSelectStation.ItemX
        TxtStationY.Text = CurrentSelectStation.ItemY
    End Sub

    Private Sub CekFangYang_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CekFangYang.Click
        If CekFangYang.Checked = False Then
            PanStation.Visible = False
        Else
            PanStation.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Points are written back only when StationColl.Count differs from TotalConPointNum. A change
    ''' that leaves the count equal triggers no save. If no file was loaded, the user is asked for a
    ''' target. Both exit paths show FrmGongLuInput.
    ''' </summary>
    Private Sub LiChengToZuoBiao_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim PointToWrite As String                                                     '要写入的数据
        Dim WriteNum As Integer                                                      '测站的数量
        If TotalConPointNum <> StationColl.Count Then  '总点数有变化
            If ConPointFileName = "" Then
                MsgBox("你还没有指定写入的存盘文件名")
                Dim dlg As New SaveFileDialog
                dlg.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
                dlg.ShowDialog()
                ConPointFileName = dlg.FileName
            End If
            ' Cancelling the save dialog leaves the points unsaved, and FrmGongLuInput is
            ' still shown.
            If ConPointFileName = "" Then
                FrmGongLuInput.Show()
                Exit Sub
            Else
                Using mywriter As New IO.StreamWriter(ConPointFileName)
                    ' Collection indexing starts at 1. Each line is written as index,name,X,Y, the
                    ' same layout ChkReadStation_Click reads back.
                    For WriteNum = 1 To StationColl.Count
                        CurrentSelectStation = StationColl(WriteNum)  '将测站数据写入文件
                        PointToWrite = CurrentSelectStation.ItemIdex & "," & CurrentSelectStation.ItmeName & "," & CurrentSelectStation.ItemX & "," & CurrentSelectStation.ItemY
                        mywriter.WriteLine(PointToWrite)
                    Next
                End Using  'mywriter会自动关闭
            End If
        End If
        FrmGongLuInput.Show()
    End Sub


    ''' <summary>
    ''' Each listed numeric box, on gaining focus, has its text replaced by whatever InputNum
    ''' returns for that box.
    ''' </summary>
    Private Sub NumberInput(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtJiSuanLiCheng.GotFocus, TxtJuZhong.GotFocus, TxtStationX.GotFocus, TxtStationY.GotFocus, TxtToolH.GotFocus, TxtToolXieJiaoDu.GotFocus, TxtToolXieJiaoFen.GotFocus, TxtToolXieJIaoMiao.GotFocus, TxtToolXP.GotFocus, TxtToolYP.GotFocus
        Dim FormatTextBox As New TextBox
        FormatTextBox = CType(sender, TextBox)
        FormatTextBox.Text = InputNum(FormatTextBox)
    End Sub
#Region "计算"
    ''' <summary>
    ''' Inverse calculation from X,Y to station and offset. A numeric value already in the station
    ''' box is passed to GetWayLiCheng as the reference chainage, and anything else passes 0. The
    ''' chainage found is converted back to a station for display.
    ''' </summary>
    Private Sub Cal()
        Dim FangWeiJiao As Calculate.ddssmm      '计算切线与X轴的夹角,化为度分秒 
        Dim JiSuanLiCheng As Double              '反算时参考的桩号
        Dim StationX, StationY As Double         '要放样的测站的X,Y
        Dim FanSuanX, FanSuanY As Double         '反算点的X,Y
        Dim XieJiao As New LiChengPoint          '放样时的那个放样点，可能是里程点，也可是坐标点
        Dim FangYang(1) As Double                '放样的极坐标距离和角度
        Dim DianWeiZhi As String
        If Not IsNumeric(TxtToolXP.Text) Then
            MsgBox("反算点X坐标需要数值!", vbExclamation, "类型错误")
            TxtToolXP.Text = ""
            Exit Sub
        End If
        If Not IsNumeric(TxtToolYP.Text) Then
            MsgBox("反算点Y坐标需要数值!", vbExclamation, "类型错误")
            TxtToolYP.Text = ""
            Exit Sub
        End If
        FanSuanX = CType(TxtToolXP.Text, Double)
        FanSuanY = CType(TxtToolYP.Text, Double)
        If CekFangYang.Checked = True Then
            PanStation.Visible = True
            If Not IsNumeric(TxtStationX.Text) Then
                MsgBox("测站X坐标需要数值!", vbExclamation, "类型错误")
                TxtStationX.Text = ""
                Exit Sub
            End If
            If Not IsNumeric(TxtStationY.Text) Then
                MsgBox("测站Y坐标需要数值!", vbExclamation, "类型错误")
                TxtStationY.Text = ""
                Exit Sub
            End If
            StationX = CType(TxtStationX.Text, Double)
            StationY = CType(TxtStationY.Text, Double)
        End If
        If IsNumeric(TxtJiSuanLiCheng.Text) Then
            JiSuanLiCheng = CType(TxtJiSuanLiCheng.Text, Double)
        Else
            JiSuanLiCheng = 0
        End If
        XieJiao = CurrentWay.GetWayLiCheng(FanSuanX, FanSuanY, JiSuanLiCheng)
        TxtJiSuanLiCheng.Text = Math.Round(CurrentWay.DuanLian.LiChengToZhuangHao(XieJiao.Licheng), 4)
        TxtJuZhong.Text = Math.Round(XieJiao.PianJu, 4)
        If CurrentWay.PinMianJiSuan = True Then
            ' The found point is recomputed at a right-angle skew (π/2). Height, curve position
            ' and tangent bearing then come from the same GetWayCoordinates path as the forward
            ' calculation. The same last-one-wins rule applies when several mode flags are true.
            XieJiao = CurrentWay.GetWayCoordinates(XieJiao, Math.PI / 2)
            TxtToolH.Enabled = False
            Label1.Enabled = False
        End If
        If CurrentWay.PinMianAndCenter = True Then
            XieJiao = CurrentWay.GetWayCoordinates(XieJiao, Math.PI / 2)
            TxtToolH.Enabled = True
            Label1.Enabled = True
            TxtToolH.Text = Math.Round(XieJiao.H, 4)
        End If
        If CurrentWay.PinMian3D = True Then
            XieJiao = CurrentWay.GetWayCoordinates(XieJiao, Math.PI / 2, XieJiao.PianJu)
            TxtToolH.Enabled = True
            Label1.Enabled = True
            TxtToolH.Text = Math.Round(XieJiao.PianJuH, 4)
        End If
        If CurrentWay.PinMianFangFa = FangFa.JiaoDian Then
            Select Case XieJiao.WeiZhi
                Case LocationOfWay.DiYiHuanQu
                    DianWeiZhi = "第一缓和曲线"
                Case LocationOfWay.YuanQuXian
                    DianWeiZhi = "圆曲线上"
                Case LocationOfWay.DiErHuanQu
                    DianWeiZhi = "第二缓和曲线"
                Case Else
                    DianWeiZhi = "直线上"
            End Select
            LblDianWeiZhi.Text = "位于：" & DianWeiZhi
        End If
        If CekFangYang.Checked = True Then
            Calculate.Pol_rad(XieJiao.x - StationX, XieJiao.y - StationY, FangYang)
            TxtDistance.Text = FangYang(0)
            Dim DuFenMiao As Calculate.ddssmm
            DuFenMiao = Calculate.RadToDuFenMiao(FangYang(1))
            TxtDianDu.Text = DuFenMiao.du & "º" & DuFenMiao.mm & "'" & DuFenMiao.ss & "''"
        End If
        FangWeiJiao = Calculate.RadToDuFenMiao(XieJiao.RightFaxian - Math.PI / 2)
        TxtQiXianFangWei.Text = FangWeiJiao.du & "º" & FangWeiJiao.mm & "'" & FangWeiJiao.ss & "''"
        ' The skew boxes are reset to 90° 0' 0", the perpendicular used above. A following forward
        ' calculation from the displayed station and offset then starts from this same skew.
        TxtToolXieJiaoDu.Text = 90
        TxtToolXieJiaoFen.Text = 0
        TxtToolXieJIaoMiao.Text = 0.0
    End Sub
#End Region

#Region "ToolJesus"
    ''' <summary>
    ''' The serial link to the total station. Declaring it WithEvents lets GetedCoor be handled
    ''' through a Handles clause.
    ''' </summary>
    Private WithEvents CurrTotalStation As New TotalStationPort
    Private WithEvents FrmCurrSetPort As New ComSet
    Dim CurrPortatt As PortAtt

    Private Sub MenuOpCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOpCom.Click
        FrmCurrSetPort.ShowDialog()
    End Sub

    ''' <summary>
    ''' When the port settings form confirms, its attributes are kept, receiving starts on that
    ''' port, and the settings form closes.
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
    ''' This event may be raised off the UI thread, so both text writes and the calculation go
    ''' through Invoke. Invoke waits until the work is done, so the coordinates are in place before
    ''' Cal reads them.
    ''' </summary>
    Private Sub CurrTotalStation_GetedCoor() Handles CurrTotalStation.GetedCoor
        SetText(TxtToolXP, CurrTotalStation.MeasCoordinate.X)
        SetText(TxtToolYP, CurrTotalStation.MeasCoordinate.Y)
        ComStartCal()

    End Sub
    Delegate Sub ComDataCal()
    ''' <summary>
    ''' If called from another thread, this method re-invokes itself through the delegate on the
    ''' form's thread, and only there runs Cal.
    ''' </summary>
    Private Sub ComStartCal()
        If Me.InvokeRequired Then
            Dim l As New ComDataCal(AddressOf ComStartCal)
            Me.Invoke(l)
        Else
            Cal()
        End If
    End Sub
    Delegate Sub SetTextCallback(ByVal ComTextBox As TextBox, ByVal text As String)
    ''' <summary>
    ''' This follows the same marshalling pattern as ComStartCal. The box and text are passed as an
    ''' object array that matches SetTextCallback's parameters.
    ''' </summary>
    Private Sub SetText(ByVal ComTextBox As TextBox, ByVal text As String)
        If ComTextBox.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetText)
            Me.Invoke(d, New Object() {ComTextBox, text})
        Else
            ComTextBox.Text = text
        End If

    End Sub
#End Region

    Private Sub MenuCeLiang_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuCeLiang.Click
        ' Sends the measure command. The coordinates come back later through GetedCoor, which then
        ' runs Cal.
        CurrTotalStation.SendOrderToStation()
    End Sub

    Private Sub LiChengToZuoBiao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Up Then

        End If
        If e.KeyCode = Keys.Down Then

        End If
        If e.KeyCode = Keys.Left Then

        End If
        If e.KeyCode = Keys.Right Then

        End If
        ' Enter works like the measure menu item and asks the total station for a reading.
        If e.KeyCode = Keys.Enter Then
            CurrTotalStation.SendOrderToStation()
        End If
    End Sub

    ''' <summary>
    ''' 控制点的结构
    ''' </summary>
    ''' <remarks></remarks>
    Private Structure SelectedItem
        ''' <summary>
        ''' ItmeName is the key in StationColl and the text in the combo box, so it must be unique.
        ''' ItemIdex is only stored and written back.
        ''' </summary>
        Dim ItmeName As String     '文本
        Dim ItemIdex As Long        '键值
        Dim ItemX As Double
        Dim ItemY As Double
    End Structure
End Class
End Namespace
