' Draws a tunnel cross-section outline, built from the line elements in DongDuanMian, onto
' PictureBox_SuiDongDuanMian and measures surveyed points against it. HuoDuanMian samples each
' element through MainFunctionAndSub.Gaus and stores the samples in the shared DuanMianPoints
' array and the shared MaxX/MinX/MaxY/MinY bounds before drawing. It runs when the box is resized
' and after a point file is loaded into CustomDataGridView_suiDongOutput. The calculate handler
' reads each grid row, in route mode first reducing it to offset and height through CurrentWay. It
' then finds the row's signed distance to the nearest element, writes results back into the grid,
' and redraws the outline and the points to one common scale. The rest of the file holds a
' bearing/distance coordinate calculator and toolbar toggles.
Imports System.IO
Namespace garmeria
Partial Public Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

#Region "路线全线"

    ''' <summary>
    ''' Rebuilds DuanMianPoints from DongDuanMian and draws them as a closed polygon scaled to fill
    ''' the picture box with a 10-pixel margin. The bounds left in MaxX/MinX/MaxY/MinY and the scale
    ''' in Xscale/Yscale are shared fields that the calculate handler overwrites later.
    ''' </summary>
    Private Sub HuoDuanMian()
        ' Running total of the lengths of the elements already processed; it starts at 0 for the
        ' first element.
        Dim BreakChaiNumber As Double
        Dim DuanMianPoint As New Dian
        Dim LiChengIndex As Integer
        Dim XianYuan As XianYuan

        Dim Gr As System.Drawing.Graphics
        Dim ZhanLianJianJu As Double
        Dim PanDuanDuanMianTu() As System.Drawing.Point
        Dim LiSiGausNumber As Double
        Dim pijie As New Pen(Color.MediumAquamarine)
        Dim abursh As SolidBrush

        ' With no elements there is nothing to draw; the pen created above is released before
        ' leaving.
        If DongDuanMian.Count = 0 Then
            pijie.Dispose()
            Return
        End If

        ' The whole box is filled with the background colour first, so any earlier drawing is
        ' covered.
        Gr = PictureBox_SuiDongDuanMian.CreateGraphics
        abursh = New SolidBrush(Drawing.Color.MediumAquamarine)
        Gr.FillRectangle(abursh, New Rectangle(Drawing.Point.Empty, PictureBox_SuiDongDuanMian.Size))
        abursh.Dispose()
        pijie.Dispose()
        pijie = New Pen(Color.MediumSlateBlue)
        ReDim PanDuanDuanMianTu(0)

        ' Sampling step along each element, in the same length units as XianYuanChang.
        ZhanLianJianJu = 1
        ' The bounds start at opposite extremes so that the first sample replaces them.
        MaxX = -99999
        MaxY = -99999
        MinX = 99999
        MinY = 99999

        For i As Long = 1 To DongDuanMian.Count
            XianYuan = DongDuanMian(i)
            ' Each element's start chainage is shifted by the summed lengths of the elements
            ' before it, and then its own length is added to the total for the next element.
            XianYuan.QiDianLiCheng += BreakChaiNumber
            BreakChaiNumber += XianYuan.XianYuanChang
            LiSiGausNumber = 0.0

            ' Samples at 0, 1, 2 … up to the element length. For example, a length of 3.5 gives 0,
            ' 1, 2 and 3, and the end point 3.5 is added after the loop. When the length is a
            ' whole number, the end is sampled here and again below, giving two equal consecutive
            ' points.
            Do While LiSiGausNumber <= XianYuan.XianYuanChang
                LiSiLiChengPoint = MainFunctionAndSub.Gaus(XianYuan.QiDianX, XianYuan.QiDianY, XianYuan.QiDianFangWeiHuDu, XianYuan.XianYuanChang, XianYuan.QiDianQuLvBanJing, XianYuan.ZhongDianQulvBanJing, LiSiGausNumber)
                ' LiChengIndex starts at 0 on every call, so the array is rewritten from the start
                ' and ends with exactly LiChengIndex entries.
                ReDim Preserve DuanMianPoints(LiChengIndex)
                ' Gaus x and y are swapped into the stored point, so the drawing's horizontal axis
                ' is Gaus y and its vertical axis is Gaus x. The calculate handler uses the same
                ' swap for measured points.
                DuanMianPoint.X = LiSiLiChengPoint.y
                DuanMianPoint.Y = LiSiLiChengPoint.x
                DuanMianPoints(LiChengIndex) = DuanMianPoint
                If DuanMianPoint.X > MaxX Then MaxX = DuanMianPoint.X
                If DuanMianPoint.Y > MaxY Then MaxY = DuanMianPoint.Y
                If DuanMianPoint.X < MinX Then MinX = DuanMianPoint.X
                If DuanMianPoint.Y < MinY Then MinY = DuanMianPoint.Y
                LiChengIndex += 1
                LiSiGausNumber = LiSiGausNumber + ZhanLianJianJu
            Loop

            ' The exact end of the element is always added, so the outline reaches it even when
            ' the length is not a multiple of the step.
            LiSiLiChengPoint = MainFunctionAndSub.Gaus(XianYuan.QiDianX, XianYuan.QiDianY, XianYuan.QiDianFangWeiHuDu, XianYuan.XianYuanChang, XianYuan.QiDianQuLvBanJing, XianYuan.ZhongDianQulvBanJing, XianYuan.XianYuanChang)
            ReDim Preserve DuanMianPoints(LiChengIndex)
            DuanMianPoint.X = LiSiLiChengPoint.y
            DuanMianPoint.Y = LiSiLiChengPoint.x
            DuanMianPoints(LiChengIndex) = DuanMianPoint

            If DuanMianPoint.X > MaxX Then MaxX = DuanMianPoint.X
            If DuanMianPoint.Y > MaxY Then MaxY = DuanMianPoint.Y
            If DuanMianPoint.X < MinX Then MinX = DuanMianPoint.X
            If DuanMianPoint.Y < MinY Then MinY = DuanMianPoint.Y
            LiChengIndex += 1
        Next

        ' Pixels per unit leave 10 pixels on each side. For example, a 220-pixel-wide box and an X
        ' range of 50 give 4, so a point 25 units right of MinX lands at 10 + 100 = 110. A zero
        ' range falls back to 1 to avoid dividing by zero.
        If Math.Abs(MaxX - MinX) <> 0 Then
            Xscale = (PictureBox_SuiDongDuanMian.Width - 20) / (Math.Abs(MaxX - MinX))
        Else
            Xscale = 1
        End If
        If Math.Abs(MaxY - MinY) <> 0 Then
            Yscale = (PictureBox_SuiDongDuanMian.Height - 20) / (Math.Abs(MaxY - MinY))
        Else
            Yscale = 1
        End If
        ' Y is flipped because screen rows grow downward: MinY maps to Height − 10 and MaxY to 10.
        For i As Long = 0 To LiChengIndex - 1
            ReDim Preserve PanDuanDuanMianTu(i)
            PanDuanDuanMianTu(i).X = 10 + (Xscale * (DuanMianPoints(i).X - MinX))
            PanDuanDuanMianTu(i).Y = PictureBox_SuiDongDuanMian.Height - 10 - (Yscale * (DuanMianPoints(i).Y - MinY))
        Next

        ' DrawPolygon joins the last sample back to the first, which closes the outline.
        If LiChengIndex <> 0 Then
            Gr.DrawPolygon(pijie, PanDuanDuanMianTu)
        End If
        pijie.Dispose()
        Gr.Dispose()
    End Sub
    ''' <summary>
    ''' Redraws the outline, because the scale depends on the box dimensions.
    ''' </summary>
    Private Sub PictureBox_SuiDongDuanMian_SizeChanged(sender As Object, e As EventArgs) Handles PictureBox_SuiDongDuanMian.SizeChanged
        PictureBox_SuiDongDuanMian.Enabled = True
        HuoDuanMian()
    End Sub
#End Region
#Region "计算全线断面"
    ''' <summary>
    ''' For each data row of the output grid, gets a measured point in outline axes and finds its
    ''' signed distance to the nearest element. The distance goes to column 4 or 5, and the outline
    ''' is then redrawn with every measured point marked as a small red square.
    ''' </summary>
    Private Sub ToolStripSuiDong_CalDuanMian_Click(sender As Object, e As EventArgs) Handles ToolStripSuiDong_CalDuanMian.Click
        Dim XianYuan As XianYuan
        Dim TempString As String
        Dim DuanLianTo As Double
        Dim PolArray() As Double
        Dim XiaoBan() As Dian
        Dim ShiCeX, ShiCeY As Double
        Dim I, J As Integer
        ReDim XiaoBan(-1), PolArray(1)
        Dim LiSiGausNumber As Double
        Dim LiChengMax As Double
        Dim YianYuanBuChang As Double
        Dim abursh As SolidBrush
        Dim pijie As New Pen(Color.Red)
        Dim FCX, FCY As Double
        Dim ShiCePoint6Tu As LiChengPoint
        Dim Gr As System.Drawing.Graphics
        Dim NewPoint() As System.Drawing.Point

        ' The tunnel-to-line distance is subtracted from each lateral offset in route mode. Blank
        ' or hidden input counts as 0; non-numeric input aborts before any row is touched.
        If ToolStripTextBox_DongToXian.Visible = True Then
            If ToolStripTextBox_DongToXian.Text = "" Then
                DuanLianTo = 0
            Else
                If IsNumeric(ToolStripTextBox_DongToXian.Text) Then
                    DuanLianTo = CDbl(ToolStripTextBox_DongToXian.Text)
                Else
                    MsgBox("加入线路时，洞距线的距离需要数值", MsgBoxStyle.Critical, Text)
                    Return
                End If
            End If

        Else
            DuanLianTo = 0
        End If

        If DongDuanMian.Count = 0 Then
            Return
        End If

        ' The loop stops one row short of the end, so the grid's last row is never read.
        For i1 As Integer = 0 To CustomDataGridView_suiDongOutput.Rows.Count - 2
            ' In mode 0, grid column 1 goes into ShiCeY and column 2 into ShiCeX, matching the
            ' swapped axes of the outline points.
            If ToolStripSuiDong_selectXianLu.SelectedIndex = 0 Then
                TempString = CustomDataGridView_suiDongOutput.Item(1, i1).GetEditedFormattedValue(i1, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(TempString) Then
                    ShiCeY = CDbl(TempString)
                Else
                    MsgBox("第" & i1 + 1 & "行中，实测点X需要数值", MsgBoxStyle.Critical, Text)
                    Return
                End If
                TempString = CustomDataGridView_suiDongOutput.Item(2, i1).GetEditedFormattedValue(i1, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(TempString) Then
                    ShiCeX = CDbl(TempString)
                Else
                    MsgBox("第" & i1 + 1 & "行中，实测点Y需要数值", MsgBoxStyle.Critical, Text)
                    Return
                End If
            Else
                ' In route mode, UpdateJieMian is called for every row, and a False result ends
                ' the whole calculation.
                If UpdateJieMian() = False Then
                    Return
                End If
                TempString = CustomDataGridView_suiDongOutput.Item(1, i1).GetEditedFormattedValue(i1, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(TempString) Then
                    FCX = TempString
                Else
                    MsgBox("第" & i1 + 1 & "行中，实测点X需要数值", MsgBoxStyle.Critical, Text)
                    Return
                End If

                TempString = CustomDataGridView_suiDongOutput.Item(2, i1).GetEditedFormattedValue(i1, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(TempString) Then
                    FCY = TempString
                Else
                    MsgBox("第" & i1 + 1 & "行中，实测点Y需要数值", MsgBoxStyle.Critical, Text)
                    Return
                End If

                ' The height from column 3 is held in ShiCeX until the route projection below
                ' replaces it.
                TempString = CustomDataGridView_suiDongOutput.Item(3, i1).GetEditedFormattedValue(i1, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(TempString) Then
                    ShiCeX = TempString
                Else
                    MsgBox("第" & i1 + 1 & "行中，实测点H需要数值", MsgBoxStyle.Critical, Text)
                    Return
                End If


                ' Projects the plan coordinates onto the route to get chainage and lateral offset
                ' PianJu, then evaluates the route at that offset to get PianJuH. The measured
                ' point becomes (PianJu − DuanLianTo, height − PianJuH).
                ShiCePoint6Tu = CurrentWay.GetWayLiCheng(FCX, FCY, 0)
                ShiCePoint6Tu = CurrentWay.GetWayCoordinates(ShiCePoint6Tu, 0, ShiCePoint6Tu.PianJu)
                ' Order matters: ShiCeY must be computed while ShiCeX still holds the height.
                ShiCeY = ShiCeX - ShiCePoint6Tu.PianJuH
                ShiCeX = ShiCePoint6Tu.PianJu - DuanLianTo

                ' The station from the projected chainage, the reduced offset and the route's H
                ' are written back into columns 6 to 8.
                CustomDataGridView_suiDongOutput.Item(6, i1).Value = Math.Round(CurrentWay.DuanLian.LiChengToZhuangHao(ShiCePoint6Tu.Licheng), 3)

                CustomDataGridView_suiDongOutput.Item(7, i1).Value = Math.Round(ShiCeX, 3)
                CustomDataGridView_suiDongOutput.Item(8, i1).Value = Math.Round(ShiCePoint6Tu.H, 3)
            End If

            ' Seeded far from zero so that the first element's distance always wins the
            ' smaller-magnitude test.
            LiChengMax = -99999
            For J = 1 To CInt(DongDuanMian.Count())
                XianYuan = DongDuanMian(J)
                ' Iterative search along the element. It starts at mid-length and takes
                ' PolArray(0)·sin(RightFaxian − angle), the component of the
                ' curve-point-to-measured-point vector along the element, as the remaining
                ' parameter error. Half of it is added each pass to damp overshoot, until the step
                ' is below 0.001. For example, distance 2 with a sine of 0.5 gives an error of 1
                ' and advances the parameter by 0.5.
                LiSiGausNumber = XianYuan.XianYuanChang * 0.5
                Do
                    LiSiLiChengPoint = MainFunctionAndSub.Gaus(XianYuan.QiDianX, XianYuan.QiDianY, XianYuan.QiDianFangWeiHuDu, XianYuan.XianYuanChang, XianYuan.QiDianQuLvBanJing, XianYuan.ZhongDianQulvBanJing, LiSiGausNumber)
                    MainFunctionAndSub.Pol_rad(ShiCeY - LiSiLiChengPoint.x, ShiCeX - LiSiLiChengPoint.y, PolArray)
                    YianYuanBuChang = PolArray(0) * Math.Sin(LiSiLiChengPoint.RightFaxian - PolArray(1))
                    ' Once the parameter leaves 0…XianYuanChang, the distance to the element's
                    ' start point is taken instead, stored negated when smaller, and the search
                    ' ends.
                    If LiSiGausNumber >= 0 And LiSiGausNumber <= XianYuan.XianYuanChang Then
                        LiSiGausNumber += YianYuanBuChang * 0.5
                    Else
                        MainFunctionAndSub.Pol_rad(ShiCeY - XianYuan.QiDianX, ShiCeX - XianYuan.QiDianY, PolArray)
                        If Math.Abs(PolArray(0)) < Math.Abs(LiChengMax) Then LiChengMax = PolArray(0) * -1
                        Exit Do
                    End If
                Loop While Math.Abs(YianYuanBuChang) >= 0.001

                ' sin(angle − RightFaxian + π/2) equals cos(angle − RightFaxian), which is
                ' negative when the point lies on the side opposite the right normal; such
                ' distances become negative.
                If Math.Sin(PolArray(1) - LiSiLiChengPoint.RightFaxian + PI * 0.5) < 0 Then '判断左偏还是右偏
                    PolArray(0) = PolArray(0) * -1
                End If
                ' Keeps the signed distance with the smallest magnitude over all elements.
                If Math.Abs(PolArray(0)) < Math.Abs(LiChengMax) Then LiChengMax = PolArray(0)
            Next

            ' A positive distance goes to column 5; a zero or negative one goes to column 4. The
            ' other column is blanked in each case.
            If LiChengMax > 0 Then
                CustomDataGridView_suiDongOutput.Item(5, i1).Value = Math.Round(LiChengMax, 3)
                CustomDataGridView_suiDongOutput.Item(4, i1).Value = ""
            Else
                CustomDataGridView_suiDongOutput.Item(5, i1).Value = ""
                CustomDataGridView_suiDongOutput.Item(4, i1).Value = Math.Round(LiChengMax, 3)
            End If
            ' XiaoBan started empty, so it grows by one entry per row, holding each measured point
            ' in outline axes for drawing.
            ReDim Preserve XiaoBan(i1)
            XiaoBan(i1).X = ShiCeX
            XiaoBan(i1).Y = ShiCeY
        Next

        ' The bounds are recomputed over the outline points that HuoDuanMian stores in
        ' DuanMianPoints plus the measured points, so both fit one scale.
        MaxX = -99999
        MaxY = -99999
        MinX = 99999
        MinY = 99999

        For i = 0 To DuanMianPoints.Length - 1
            If DuanMianPoints(i).X > MaxX Then MaxX = DuanMianPoints(i).X
            If DuanMianPoints(i).Y > MaxY Then MaxY = DuanMianPoints(i).Y
            If DuanMianPoints(i).X < MinX Then MinX = DuanMianPoints(i).X
            If DuanMianPoints(i).Y < MinY Then MinY = DuanMianPoints(i).Y
        Next
        For i = 0 To XiaoBan.Length - 1
            If XiaoBan(i).X > MaxX Then MaxX = XiaoBan(i).X
            If XiaoBan(i).Y > MaxY Then MaxY = XiaoBan(i).Y
            If XiaoBan(i).X < MinX Then MinX = XiaoBan(i).X
            If XiaoBan(i).Y < MinY Then MinY = XiaoBan(i).Y
        Next

        If Math.Abs(MaxX - MinX) <> 0 Then
            Xscale = (PictureBox_SuiDongDuanMian.Width - 20) / (Math.Abs(MaxX - MinX))
        Else
            Xscale = 1
        End If
        If Math.Abs(MaxY - MinY) <> 0 Then
            Yscale = (PictureBox_SuiDongDuanMian.Height - 20) / (Math.Abs(MaxY - MinY))
        Else
            Yscale = 1
        End If

        ' Same mapping as in HuoDuanMian, but with the widened bounds.
        ReDim NewPoint(0)
        For i = 0 To DuanMianPoints.Length - 1
            ReDim Preserve NewPoint(i)
            NewPoint(i).X = 10 + (Xscale * (DuanMianPoints(i).X - MinX))
            NewPoint(i).Y = PictureBox_SuiDongDuanMian.Height - 10 - (Yscale * (DuanMianPoints(i).Y - MinY))
        Next

        ' Background first, then the outline, so the points drawn afterwards stay on top.
        Gr = PictureBox_SuiDongDuanMian.CreateGraphics
        abursh = New SolidBrush(Color.MediumAquamarine)
        Gr.FillRectangle(abursh, New Rectangle(Drawing.Point.Empty, PictureBox_SuiDongDuanMian.Size))
        abursh.Dispose()

        pijie.Dispose()
        pijie = New Pen(Color.MediumSlateBlue)
        Gr.DrawPolygon(pijie, NewPoint)

        ReDim NewPoint(3)
        pijie.Dispose()
        pijie = New Pen(Color.Red)

        ' Each measured point is drawn as a square one pixel either side of its mapped position.
        ' The corners are listed in order, so DrawPolygon closes the square.
        For i = 0 To XiaoBan.Length - 1
            NewPoint(0) = New Point(10 + (Xscale * (XiaoBan(i).X - MinX) - 1), PictureBox_SuiDongDuanMian.Height - 10 - (Yscale * (XiaoBan(i).Y - MinY)) - 1)
            NewPoint(1) = New Point(10 + (Xscale * (XiaoBan(i).X - MinX) - 1), PictureBox_SuiDongDuanMian.Height - 10 - (Yscale * (XiaoBan(i).Y - MinY)) + 1)
            NewPoint(2) = New Point(10 + (Xscale * (XiaoBan(i).X - MinX) + 1), PictureBox_SuiDongDuanMian.Height - 10 - (Yscale * (XiaoBan(i).Y - MinY)) + 1)
            NewPoint(3) = New Point(10 + (Xscale * (XiaoBan(i).X - MinX) + 1), PictureBox_SuiDongDuanMian.Height - 10 - (Yscale * (XiaoBan(i).Y - MinY)) - 1)
            Gr.DrawPolygon(pijie, NewPoint)
        Next
        pijie.Dispose()
        Gr.Dispose()
    End Sub
#End Region
#Region "设测点读取"
    ''' <summary>
    ''' Empty handler attached to RowsAdded of all the listed grids; adding rows triggers no work
    ''' here.
    ''' </summary>
    Private Sub DataGridViewAddRow(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles CustomDataGridView_suiDongInput.RowsAdded, DGV_PingJiaoDian.RowsAdded, DGV_SuQuXian.RowsAdded, CustomDataGridView_suiDongOutput.RowsAdded, TABZuoBiao_DGV.RowsAdded, CustomDGV_ZuoBianPo.RowsAdded, CustomDGV_YouBianPo.RowsAdded, CustomDataGridView_DaDiToSiGong.RowsAdded, DGV_XianYuan.RowsAdded, DGV_ZuoChaoGao.RowsAdded, DGV_YouChaoGao.RowsAdded, DGV_DuanLian.RowsAdded, DataGridView1.RowsAdded
    End Sub
    ''' <summary>
    ''' Loads measured points from a comma-separated text file into the output grid, one row per
    ''' line, then redraws the outline.
    ''' </summary>
    Private Sub ToolStripSuiDong_ReadSiCeDian_Click(sender As Object, e As EventArgs) Handles ToolStripSuiDong_ReadSiCeDian.Click
        Dim strM, ALLread As String
        Dim FifthNumber(), StreamString As String
        Dim OdFdialog As New OpenFileDialog
        OdFdialog.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        OdFdialog.ShowDialog()
        strM = OdFdialog.FileName
        ' A cancelled dialog leaves FileName empty.
        If strM = "" Then
            MsgBox("没有读取到任何数据", , Text)
        Else
            CustomDataGridView_suiDongOutput.Rows.Clear()
            Using streams As StreamReader = New StreamReader(strM)
                Dim iI = 1
                While Not streams.EndOfStream
                    StreamString = streams.ReadLine()
                    ReDim FifthNumber(6)
                    ' Fields 0 and 1 go to columns 1 and 2. Field 2 goes to column 3 only in route
                    ' mode (index 1), so in mode 0 a line needs just two numbers.
                    FifthNumber = Split(StreamString, ",", -1, CompareMethod.Text)
                    Try
                        ' A non-numeric field or a line with too few fields throws inside this
                        ' block. The message gives the 1-based line number and reading stops,
                        ' leaving the rows already added, including the one just added, in the
                        ' grid. Leaving through Return still disposes the reader via Using.
                        CustomDataGridView_suiDongOutput.Rows.Add()
                        CustomDataGridView_suiDongOutput.Item(0, iI - 1).Value = iI
                        CustomDataGridView_suiDongOutput.Item(1, iI - 1).Value = CDbl(FifthNumber(0))
                        CustomDataGridView_suiDongOutput.Item(2, iI - 1).Value = CDbl(FifthNumber(1))
                        If ToolStripSuiDong_selectXianLu.SelectedIndex = 1 Then
                            CustomDataGridView_suiDongOutput.Item(3, iI - 1).Value = CDbl(FifthNumber(2))
                        End If


                    Catch ex As Exception
                        MsgBox("文件中第" & iI & "行格式有错", , Text)
                        Return
                    End Try
                    iI += 1
                End While
                streams.Close()
            End Using
            HuoDuanMian()
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Resets every input and output box of the coordinate calculator.
    ''' </summary>
    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        TxtAX.Text = ""
        TxtAY.Text = ""
        txtQianDianX.Text = ""
        TxtQianDianY.Text = ""
        TxtFanngDu.Text = ""
        TxtFanngfen.Text = ""
        TxtFanngMiao.Text = ""
        txtPingJu.Text = ""
    End Sub

    ''' <summary>
    ''' Computes the forward point from a start point, a bearing in degrees/minutes/seconds and a
    ''' distance. Each field is checked with IsNumeric; the first bad one is cleared and the method
    ''' stops.
    ''' </summary>
    Private Sub BtnZuoBianRec_Click(sender As Object, e As EventArgs) Handles BtnZuoBianRec.Click
        Dim PolRec(1), DD, FF, MM As Double
        Dim 角度, 距离 As Double
        Dim X0, Y0 As Double
        If IsNumeric(TxtAX.Text) = False Then
            MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, Text)
            TxtAX.Text = ""
            Return
        End If
        If IsNumeric(TxtAY.Text) = False Then
            MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, Text)
            TxtAY.Text = ""
            Return
        End If
        If IsNumeric(TxtFanngDu.Text) = False Then
            MsgBox("度数需要整值!", MsgBoxStyle.Exclamation, Text)
            TxtFanngDu.Text = ""
            Return
        End If
        If IsNumeric(TxtFanngfen.Text) = False Then
            MsgBox("分数需要整值!", MsgBoxStyle.Exclamation, Text)
            TxtFanngfen.Text = ""
            Return
        End If
        If IsNumeric(TxtFanngMiao.Text) = False Then
            MsgBox("秒数需要整值!", MsgBoxStyle.Exclamation, Text)
            TxtFanngMiao.Text = ""
            Return
        End If
        If IsNumeric(txtPingJu.Text) = False Then
            MsgBox("起点需要数值!", MsgBoxStyle.Exclamation, Text)
            txtPingJu.Text = ""
            Return
        End If
        X0 = CDbl(TxtAX.Text)
        Y0 = CDbl(TxtAY.Text)
        DD = CDbl(TxtFanngDu.Text)
        FF = CDbl(TxtFanngfen.Text)
        MM = CDbl(TxtFanngMiao.Text)
        角度 = DD + FF / 60 + MM / 3600
        距离 = CDbl(txtPingJu.Text)
        ' The bearing is first combined into decimal degrees: for example, 45°30'45" is 45 + 30/60
        ' + 45/3600 = 45.5125. Rec returns coordinate differences in PolRec, which are added to
        ' the start point and rounded to 4 decimals.
        MainFunctionAndSub.Rec(距离, 角度, PolRec)
        txtQianDianX.Text = Math.Round(X0 + PolRec(0), 4)
        TxtQianDianY.Text = Math.Round(Y0 + PolRec(1), 4)
    End Sub

    ''' <summary>
    ''' Inverse of the forward calculation: from the start and front points it gets the distance,
    ''' rounded to 6 decimals, and a bearing that the ×3600 below treats as degrees.
    ''' </summary>
    Private Sub BtnZuoBianPol_Click(sender As Object, e As EventArgs) Handles BtnZuoBianPol.Click
        Dim PolPol(1), DD, FF, MM, SS As Double
        Dim X2, Y2, X1, Y1 As Double
        If IsNumeric(TxtAX.Text) = False Then
            MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, Text)
            TxtAX.Text = ""
            Return
        End If
        If IsNumeric(TxtAY.Text) = False Then
            MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, Text)
            TxtAY.Text = ""
            Return
        End If
        If IsNumeric(txtQianDianX.Text) = False Then
            MsgBox("前点坐标需要数值!", MsgBoxStyle.Exclamation, Text)
            txtQianDianX.Text = ""
            Return
        End If
        If IsNumeric(TxtQianDianY.Text) = False Then
            MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, Text)
            TxtQianDianY.Text = ""
            Return
        End If
        X1 = CDbl(TxtAX.Text)
        Y1 = CDbl(TxtAY.Text)
        X2 = CDbl(txtQianDianX.Text)
        Y2 = CDbl(TxtQianDianY.Text)
        MainFunctionAndSub.Pol(X2 - X1, Y2 - Y1, PolPol)
        txtPingJu.Text = Math.Round(PolPol(0), 6)
        ' Rounded to 0.01" first, then split: 45.5125° is 163845", which gives 45°, then 30', then
        ' 45". Fix truncates toward zero, so a negative angle keeps its sign in every part.
        SS = Math.Round(PolPol(1) * 3600, 2)
        DD = Fix(SS / 3600)
        MM = SS - DD * 3600
        FF = Fix(MM / 60)
        SS = MM - FF * 60
        TxtFanngDu.Text = DD
        TxtFanngfen.Text = FF
        TxtFanngMiao.Text = Math.Round(SS, 2)
    End Sub
    ''' <summary>
    ''' Flips the conversion-direction flag and raises DaDiToSiGongChenge so that the handler below
    ''' refreshes the button.
    ''' </summary>
    Private Sub ToolStripButton_dadiOrSiGong_Click(sender As Object, e As EventArgs) Handles ToolStripButton_dadiOrSiGong.Click
        DadiToSiGongFalg = Not DadiToSiGongFalg
        RaiseEvent DaDiToSiGongChenge()
    End Sub
    ''' <summary>
    ''' Sets the button caption and tooltip to match the direction the flag now holds, and colours
    ''' the button crimson.
    ''' </summary>
    Private Sub GongLuGongCheng_DaDiToSiGongChenge() Handles Me.DaDiToSiGongChenge
        If DadiToSiGongFalg = True Then
            ToolStripButton_dadiOrSiGong.Text = "大地->施工"
            ToolStripButton_dadiOrSiGong.ToolTipText = "现在是大地转换成施工坐标状态，要切换请单击"
        Else
            ToolStripButton_dadiOrSiGong.Text = "施工->大地"
            ToolStripButton_dadiOrSiGong.ToolTipText = "现在是施工转换成大地坐标状态，要切换请单击"
        End If
        ToolStripButton_dadiOrSiGong.ForeColor = Color.Crimson
    End Sub

    ''' <summary>
    ''' Index 0 shows toolbar items 9–12 and hides 13–19; index 1 hides 9–12 and shows 13–20. Any
    ''' other index changes nothing. The items are addressed by fixed position in
    ''' ToolStrip_DaDiTOSiGong.Items, so reordering the toolbar changes which items toggle.
    ''' </summary>
    Private Sub ToolStripCBXdaditosigong_dianOrAngle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripCBXdaditosigong_dianOrAngle.SelectedIndexChanged
        If ToolStripCBXdaditosigong_dianOrAngle.SelectedIndex = 0 Then
            ToolStrip_DaDiTOSiGong.Items.Item(9).Visible = True
            ToolStrip_DaDiTOSiGong.Items.Item(10).Visible = True
            ToolStrip_DaDiTOSiGong.Items.Item(11).Visible = True
            ToolStrip_DaDiTOSiGong.Items.Item(12).Visible = True
            For i2 As Integer = 13 To 19
                ToolStrip_DaDiTOSiGong.Items.Item(i2).Visible = False
            Next
        End If
        If ToolStripCBXdaditosigong_dianOrAngle.SelectedIndex = 1 Then
            ToolStrip_DaDiTOSiGong.Items.Item(9).Visible = False
            ToolStrip_DaDiTOSiGong.Items.Item(10).Visible = False
            ToolStrip_DaDiTOSiGong.Items.Item(11).Visible = False
            ToolStrip_DaDiTOSiGong.Items.Item(12).Visible = False
            For i2 As Integer = 13 To 20
                ToolStrip_DaDiTOSiGong.Items.Item(i2).Visible = True
            Next
        End If
    End Sub

End Class
End Namespace
