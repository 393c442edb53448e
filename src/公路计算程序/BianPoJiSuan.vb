' Turns a measured point (X, Y, H), typed in or received from a total station, into a position
' against the current road: its chainage, offset, how far it is from the slope, and its heights.
' It then draws the slope section, the point and the centre line directly on the form. Confirming
' the port dialog starts receiving from the instrument. Each received coordinate is written into
' the three text boxes, and Cal is then run on the UI thread. Cal stores the point in
' SeCeDianX/SeCeDianY and fills MovtResult, and both are used for the displayed values and the
' drawing.
Imports System.IO.Ports


Namespace 公路计算程序
Public Class BianPoJiSuan
    ''' <summary>
    ''' 测站坐标
    ''' </summary>
    ''' <remarks></remarks>
    Dim SeCeDianX As Double
    ''' <summary>
    ''' Cal sets these to the point's offset and measured height; they are the drawing coordinates
    ''' of the red marker.
    ''' </summary>
    Dim SeCeDianY As Double
    ''' <summary>
    ''' 移动点
    ''' </summary>
    ''' <remarks></remarks>
    Dim MovtResult As ToDistance
    ''' <summary>
    ''' Pixel margin of the drawing area from the form's top-left corner.
    ''' </summary>
    Dim StartPainX As Integer = 5
    Dim StartPainY As Integer = 5

    Public Sub New()
        InitializeComponent()
        ' Subscribing here means confirming the port dialog leads to FrmCurrSetPort_PortOK, which
        ' starts receiving points.
        AddHandler FrmCurrSetPort.PortOK, AddressOf FrmCurrSetPort_PortOK
    End Sub

    Private Sub BtnStartCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStartCal.Click
        Cal()

    End Sub


    ''' <summary>
    ''' On focus, InputNum gets the focused box and its return value replaces the box's text.
    ''' </summary>
    Private Sub NumberInput(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtZhuangHao.GotFocus, TxtSiCeY.GotFocus, TxtSiCeX.GotFocus, TxtSiCeH.GotFocus
        Dim CurrenTextBox As New TextBox : CurrenTextBox = CType(sender, TextBox)
        CurrenTextBox.Text = InputNum(CurrenTextBox)
    End Sub
    Private Sub Cal()
        ' Checked in the order X, Y, H; the first non-numeric box is cleared and nothing is
        ' computed.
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
        '算出结果，并写入程序。

        Dim BianPo As New BianPoDuanMian
        Dim lZhuangH As Double : Dim sj As Long
        ' The pile number is optional; non-numeric text passes 0 to GetWayLiCheng.
        If IsNumeric(TxtZhuangHao.Text) Then
            lZhuangH = TxtZhuangHao.Text
        Else
            lZhuangH = 0
        End If
        Dim BianPoErr As BianPoError
        Dim LiCheng As LiChengPoint = MainProgram.CurrentWay.GetWayLiCheng(TxtSiCeX.Text, TxtSiCeY.Text, lZhuangH)
        With LiCheng
            ' A point whose chainage lies outside the start–end pile range ends the calculation
            ' with no message.
            If .Licheng < MainProgram.CurrentWay.QiZhuangHao Or .Licheng > MainProgram.CurrentWay.ZhongZhuangHao Then Exit Sub
        End With
        LiCheng = MainProgram.CurrentWay.GetWayCoordinates(LiCheng, 0)
        Dim QueDingBianPo As Boolean
        ' The offset sign picks the section: YouBianPo for offset >= 0, ZuoBianPo otherwise;
        ' GetBianPo fills BianPo with its points.
        If LiCheng.PianJu >= 0 Then
            QueDingBianPo = MainProgram.CurrentWay.YouBianPo.GetBianPo(LiCheng.Licheng, TxtSiCeH.Text, BianPo, BianPoErr)
        Else
            QueDingBianPo = MainProgram.CurrentWay.ZuoBianPo.GetBianPo(LiCheng.Licheng, TxtSiCeH.Text, BianPo, BianPoErr)
        End If
        ' The boolean from MoveToSlope replaces the one from the side lookup, so only this call
        ' decides the branch below.
        QueDingBianPo = MainProgram.CurrentWay.MoveToSlope(LiCheng, TxtSiCeH.Text, MovtResult, BianPoErr)

        If QueDingBianPo Then
            ' A positive DaoBianPo shows "向中"; zero or negative shows "反中".
            If MovtResult.DaoBianPo > 0 Then
                Label6.Text = "向中"
            Else
                Label6.Text = "反中"
            End If
        Else
            MsgBox("线路中无当前实测点所需类型的边坡断面") : Exit Sub

        End If

        Label6.ForeColor = Color.Red

        TxtChaoWa.Text = Math.Round(MovtResult.DaoBianPo, 3)
        ' The chainage is converted back to a pile number through DuanLian and overwrites what the
        ' user typed.
        TxtZhuangHao.Text = Math.Round(MainProgram.CurrentWay.DuanLian.LiChengToZhuangHao(LiCheng.Licheng), 3)
        TxtPianJu.Text = Math.Round(LiCheng.PianJu, 3)
        TxtJuFirstGao.Text = Math.Round(MovtResult.GaoXianJiGao, 2)
        TxtJuZhongGao.Text = Math.Round(MovtResult.DaoZhongXingGao, 2)
        SeCeDianX = LiCheng.PianJu
        SeCeDianY = TxtSiCeH.Text

        ' Index 0 of the polyline is the centre point (0, ZhongXingGaoCheng), followed by section
        ' points 1..Count. The bounds start from ±99999 and include the measured point, so that
        ' point stays inside the frame.
        Dim PaintingDian() As Dian
        Dim MaximumX As Double = -99999
        Dim MaximumY As Double = -99999
        Dim MinimumX As Double = 99999
        Dim MinimumY As Double = 99999
        ReDim PaintingDian(0)

        Dim LinShi As Dian
        LinShi.X = SeCeDianX : LinShi.Y = SeCeDianY
        If LinShi.X > MaximumX Then MaximumX = LinShi.X
        If LinShi.Y > MaximumY Then MaximumY = LinShi.Y
        If LinShi.X < MinimumX Then MinimumX = LinShi.X
        If LinShi.Y < MinimumY Then MinimumY = LinShi.Y

        PaintingDian(0).X = 0 : PaintingDian(0).Y = BianPo.ZhongXingGaoCheng
        LinShi.X = PaintingDian(0).X : LinShi.Y = PaintingDian(0).Y
        If LinShi.X > MaximumX Then MaximumX = LinShi.X
        If LinShi.Y > MaximumY Then MaximumY = LinShi.Y
        If LinShi.X < MinimumX Then MinimumX = LinShi.X
        If LinShi.Y < MinimumY Then MinimumY = LinShi.Y

        ' X takes the sign of the point's offset, so the section is drawn on the same side as the
        ' measured point.
        For i As Long = 1 To BianPo.DuanMianDian.Count
            ReDim Preserve PaintingDian(i)
            If LiCheng.PianJu >= 0 Then
                LinShi.X = Math.Abs(BianPo.DuanMianDian(i).JuZhong)
            Else
                LinShi.X = -1 * Math.Abs(BianPo.DuanMianDian(i).JuZhong)
            End If

            LinShi.Y = BianPo.DuanMianDian(i).GaoCheng
            PaintingDian(i) = LinShi
            If LinShi.X > MaximumX Then MaximumX = LinShi.X
            If LinShi.Y > MaximumY Then MaximumY = LinShi.Y
            If LinShi.X < MinimumX Then MinimumX = LinShi.X
            If LinShi.Y < MinimumY Then MinimumY = LinShi.Y

        Next

        ' Drawing area is the window width minus 10, and the height down to the top of the start
        ' button minus 10.
        Dim 宽度 As Integer = TxtZhuangHao.TopLevelControl.Width - 10
        Dim 高度 As Integer = BtnStartCal.Location.Y - 10
        Dim XRatio As Double
        Dim YRatio As Double
        ' Pixels per metre; a zero span uses 1 to avoid division by zero. Example: width 300,
        ' margin 5, span 20 m gives (300-5)/20 = 14.75.
        If Math.Abs(MaximumX - MinimumX) <> 0 Then
            XRatio = (宽度 - StartPainX) / Math.Abs(MaximumX - MinimumX)
        Else
            XRatio = 1
        End If


        If Math.Abs(MaximumY - MinimumY) <> 0 Then
            YRatio = (高度 - StartPainY) / Math.Abs(MaximumY - MinimumY)
        Else
            YRatio = 1
        End If

        Dim MarkPoint() As Point
        ReDim MarkPoint(0)

        For sj = 0 To BianPo.DuanMianDian.Count
            ReDim Preserve MarkPoint(sj)

            MarkPoint(sj).X = StartPainX + XRatio * (PaintingDian(sj).X - MinimumX)
            ' Y is flipped so higher elevations sit higher. Example: 高度 200, YRatio 10, MinimumY
            ' 100 puts elevation 105 at 5+200-50 = 155.
            MarkPoint(sj).Y = StartPainY + 高度 - YRatio * (PaintingDian(sj).Y - MinimumY)
        Next
        Dim Pen As System.Drawing.Pen = New System.Drawing.Pen(Color.MediumAquamarine)

        ' Drawing on CreateGraphics is not done in Paint, so it lasts only until the form
        ' repaints.
        Dim DrawComA As Graphics = Me.CreateGraphics
        Dim Abrush As System.Drawing.SolidBrush = New SolidBrush(Color.MediumAquamarine)
        With DrawComA
            ' The filled rectangle covers whatever the previous calculation drew.
            .FillRectangle(Abrush, New Rectangle(StartPainX, StartPainY, 宽度, 高度))
        End With
        Abrush.Dispose()

        Pen.Dispose()
        Pen = New System.Drawing.Pen(Color.MediumSlateBlue)
        ' A nonzero Count is True; with Count 0 the array holds one point, too few for DrawLines.
        If BianPo.DuanMianDian.Count Then
            For sj = 0 To BianPo.DuanMianDian.Count
                DrawComA.DrawLines(Pen, MarkPoint)
            Next
        End If
        ' Four points 1 pixel around the measured point form a small red square.
        ReDim MarkPoint(3)

        MarkPoint(0).X = StartPainX + XRatio * (SeCeDianX - MinimumX) - 1
        MarkPoint(0).Y = StartPainY + 高度 - YRatio * (SeCeDianY - MinimumY) - 1

        MarkPoint(1).X = StartPainX + XRatio * (SeCeDianX - MinimumX) - 1
        MarkPoint(1).Y = StartPainY + 高度 - YRatio * (SeCeDianY - MinimumY) + 1

        MarkPoint(2).X = StartPainX + XRatio * (SeCeDianX - MinimumX) + 1
        MarkPoint(2).Y = StartPainY + 高度 - YRatio * (SeCeDianY - MinimumY) + 1

        MarkPoint(3).X = StartPainX + XRatio * (SeCeDianX - MinimumX) + 1
        MarkPoint(3).Y = StartPainY + 高度 - YRatio * (SeCeDianY - MinimumY) - 1

        Pen.Dispose()
        Pen = New System.Drawing.Pen(Color.Red)
        DrawComA.DrawPolygon(Pen, MarkPoint)

        ReDim MarkPoint(1)
        ' Centre X = 0 is in the bounds and, on the right side, every X is >= 0, so MinimumX is
        ' the centre line; on the left side MaximumX is. A vertical line is drawn there across the
        ' full height range.
        If LiCheng.PianJu >= 0 Then
            MarkPoint(0).X = StartPainX + XRatio * (MinimumX - MinimumX)
            MarkPoint(0).Y = StartPainY + 高度 - YRatio * (MinimumY - MinimumY)

            MarkPoint(1).X = StartPainX + XRatio * (MinimumX - MinimumX)
            MarkPoint(1).Y = StartPainY + 高度 - YRatio * (MaximumY - MinimumY)
        Else
            MarkPoint(0).X = StartPainX + XRatio * (MaximumX - MinimumX)
            MarkPoint(0).Y = StartPainY + 高度 - YRatio * (MinimumY - MinimumY)

            MarkPoint(1).X = StartPainX + XRatio * (MaximumX - MinimumX)
            MarkPoint(1).Y = StartPainY + 高度 - YRatio * (MaximumY - MinimumY)
        End If

        DrawComA.DrawLines(Pen, MarkPoint)
        Pen.Dispose()
        DrawComA.Dispose()
    End Sub

#Region "通讯相关"
    ''' <summary>
    ''' 当前操作的全站仪
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents CurrTotalStation As New TotalStationPort
    ''' <summary>
    ''' 当前操作的端口设置
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents FrmCurrSetPort As New ComSet

    Private CurrPortatt As PortAtt


    Private Sub MenuOpCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOpCom.Click
        FrmCurrSetPort.ShowDialog()
    End Sub

    ''' <summary>
    ''' Keeps the chosen port settings, starts receiving on them, then closes the dialog.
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
    ''' May be raised off the UI thread; SetText and ComStartCal marshal their work, so the boxes
    ''' are filled before Cal reads them.
    ''' </summary>
    Private Sub CurrTotalStation_GetedCoor() Handles CurrTotalStation.GetedCoor
        ''1 将Coor从全站仪中取出
        SetText(TxtSiCeX, CurrTotalStation.MeasCoordinate.X)
        SetText(TxtSiCeY, CurrTotalStation.MeasCoordinate.Y)
        SetText(TxtSiCeH, CurrTotalStation.MeasCoordinate.H)
        ComStartCal()

    End Sub

    Public Delegate Sub ComDataCal()
    Private Sub ComStartCal()
        ' Invoke blocks until Cal has finished on the UI thread.
        If Me.InvokeRequired Then
            Dim comad As New ComDataCal(AddressOf ComStartCal)
            Me.Invoke(comad)
        Else
            Cal()
        End If
    End Sub

    Delegate Sub SetTextCallback(ByVal ComTextBox As TextBox, ByVal text As String)
    Private Sub SetText(ByVal ComTextBox As TextBox, ByVal text As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If ComTextBox.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetText)
            Me.Invoke(d, New Object() {ComTextBox, text})
        Else
            ComTextBox.Text = text
        End If
    End Sub


    ''' <summary>
    ''' Only requests a measurement; coordinates come back later through GetedCoor.
    ''' </summary>
    Private Sub MenuCeLiang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCeLiang.Click
        CurrTotalStation.SendOrderToStation()
    End Sub
    Private Sub BianPoJiSuan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Up Then

        End If
        If e.KeyCode = Keys.Down Then

        End If
        If e.KeyCode = Keys.Left Then

        End If
        If e.KeyCode = Keys.Right Then

        End If

        ' Only Enter acts: it requests a measurement, the same as the measure menu.
        If e.KeyCode = Keys.Enter Then
            CurrTotalStation.SendOrderToStation()
        End If
    End Sub
#End Region

End Class
End Namespace
