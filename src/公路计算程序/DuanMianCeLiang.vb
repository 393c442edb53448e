' Windows form for surveying cross-sections along a road alignment. Measured X/Y/H values come
' from the text boxes or from a total station on a serial port. Cal converts each one into an
' offset from the alignment and a station difference, then plots it as a marker. BtnWriteResults
' groups the stored points by mileage into sections in SuoCeDuanMianJi. When the form closes, each
' section is sorted, split into left and right sides, converted to the section's chosen format and
' written to one file. Cal must run before points are stored, because storing reads the shared
' Result field.
Namespace 公路计算程序
Public Class DuanMianCeLiang

    ''' <summary>
    ''' Measured sections, indexed from 1 and appended in order of first measurement. Each one holds
    ''' the points stored for a single mileage, matched within 0.001.
    ''' </summary>
    Private SuoCeDuanMianJi As New BianPoLineWay
    Private CurrBianPo As BianPoDuanMian
    Private CurrDuanMian As DuanMian
    Private CurrDuanMianDian As DuanMiaoDian
    ''' <summary>
    ''' Index into SuoCeDuanMianJi of the section that receives the next stored point. The close
    ''' handler also reuses it as its loop counter.
    ''' </summary>
    Private CurrDuanMianXuHao As Long
    Private CurrZhuangHao As Double
    ''' <summary>
    ''' Mileage of CurrZhuangHao, rounded to 3 decimals. It is the key used to match stored points
    ''' to an existing section.
    ''' </summary>
    Private ZhuangHaoLicheng As Double
    Private TotalBianPo As Long = 0
    Private lngDianSu As Long = 0
    ''' <summary>
    ''' Output file chosen once, either before the first point is stored or when the form closes.
    ''' After that it is reused without asking again.
    ''' </summary>
    Private CurrentFileName As String
    Private DuanMianSu As Long
    ''' <summary>
    ''' Last computed point: X is the offset across the alignment, Y is the distance along it from
    ''' the given station, and H is the measured elevation.
    ''' </summary>
    Private Result As Dian
    Private KeYiJiSuanBianPo As Boolean
    ''' <summary>
    ''' Width and height of the drawing area in pixels. Every plot scales into the rectangle from
    ''' (StartPainX, StartPainY) to these limits.
    ''' </summary>
    Private MaxPainX As Integer
    Private MaxPainY As Integer
    Private StartPainX As Integer = 0
    Private StartPainY As Integer = 0

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' Index 3 sets the default input format. Storing a point records SelectedIndex + 1 as the
        ' section's ShuRuGeShi, so this default is saved as 4.
        CmbZuoDuanMiaoGeShi.SelectedItem = CmbZuoDuanMiaoGeShi.Items(3)

        MaxPainX = TopLevelControl.Width

        ' The plot ends 10 pixels above the station text box, so drawing never covers the controls
        ' below it.
        MaxPainY = TxtSiCeZhuangHao.Location.Y - 10

        ' The port settings dialog raises PortOK when the user confirms a port. The handler then
        ' starts receiving from the total station.
        AddHandler FrmCurrSetPort.PortOK, AddressOf FrmCurrSetPort_PortOK
    End Sub

    Private Sub CkbBianPo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkbBianPo.Click

        ' The distance-to-slope box is editable only while the slope check box is ticked.
        If CkbBianPo.Checked = True Then
            TxtDaoBianJu.Enabled = True
        Else
            TxtDaoBianJu.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Whenever one of the numeric boxes gains focus, its text is replaced by whatever InputNum
    ''' returns for that box.
    ''' </summary>
    Private Sub NumberInput(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSiCeX.GotFocus, TxtSiCeY.GotFocus, TxtSiCeH.GotFocus, TxtSuoCeZhuanHao.GotFocus
        Dim MyTxtNumText As New System.Windows.Forms.TextBox
        MyTxtNumText = CType(sender, TextBox)
        MyTxtNumText.Text = InputNum(MyTxtNumText)
    End Sub

    Private Sub BtnStartCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStartCal.Click
        Cal()
    End Sub

    ''' <summary>
    ''' Clears the drawing area and draws a single-point layout: axes crossing at the centre, with
    ''' arrowheads at the top of the vertical axis and the right end of the horizontal axis.
    ''' </summary>
    Private Sub HuiDuanMian()
        Dim Mypen As New Pen(Color.MediumAquamarine)
        Dim MyGraph As Graphics
        MyGraph = Me.CreateGraphics()
        Dim MySolidBrush As New SolidBrush(Color.MediumAquamarine)
        ' Filling the whole rectangle erases the marker drawn by the previous calculation.
        MyGraph.FillRectangle(MySolidBrush, StartPainX, StartPainY, MaxPainX, MaxPainY)

        Mypen.Dispose()
        Mypen = New Pen(Color.Green)
        MyGraph.DrawLine(Mypen, StartPainX, CInt(MaxPainY / 2), MaxPainX, CInt(MaxPainY / 2))

        MyGraph.DrawLine(Mypen, CInt(MaxPainX / 2), MaxPainY, CInt(MaxPainX / 2), StartPainY)

        '===========================箭头 X轴=================
        Dim p(2) As System.Drawing.Point
        ' Assigning Double expressions to integer Point fields rounds them. With MaxPainX = 401,
        ' the tip lands at 200 (200.5 rounds to even).
        p(0).X = MaxPainX / 2
        p(0).Y = StartPainY + 5
        p(1).X = MaxPainX / 2 - 3
        p(1).Y = StartPainY + 15
        p(2).X = MaxPainX / 2 + 3
        p(2).Y = StartPainY + 15
        MySolidBrush.Dispose()
        MySolidBrush = New SolidBrush(Color.MediumSlateBlue)
        MyGraph.FillPolygon(MySolidBrush, p)
        '==========================================================
        p(0).X = MaxPainX
        p(0).Y = MaxPainY / 2
        p(1).X = MaxPainX - 10
        p(1).Y = MaxPainY / 2 - 3
        p(2).X = MaxPainX - 10
        p(2).Y = MaxPainY / 2 + 3
        MyGraph.FillPolygon(MySolidBrush, p)
        MySolidBrush.Dispose()


        Mypen.Dispose()
        MyGraph.Dispose()
    End Sub

    '存小断面点并保存到指定文件
    Private Sub BtnWriteResults_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWriteResults.Click
        '数据合法性检查
        If IsNumeric(TxtSuoCeZhuanHao.Text) = False Then
            MsgBox("请指定所测桩号!", MsgBoxStyle.Exclamation, "类型错误")
            TxtSuoCeZhuanHao.Text = ""
            Exit Sub
        End If
        ' TxtResult is filled only by a calculation. A numeric value there is taken as proof that
        ' Result holds a computed point.
        If IsNumeric(TxtResult.Text) = False Then
            MsgBox("还没有测量点，请先计算后再存点", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        '断面序号查找
        If SuoCeDuanMianJi.Count = 0 And CurrentFileName = "" Then
            Dim MysavefileDialog As New SaveFileDialog
            MysavefileDialog.Filter = "数据文件  (*.Dat)|*.Dat|文本文件  (*.txt)|*.TXT|CSV(逗号分隔)  (*.Csv)|*.csv|所有文件  (*.* )|*.*"

            MysavefileDialog.ShowDialog()
            CurrentFileName = MysavefileDialog.FileName
            If CurrentFileName = "" Then
                MsgBox("没夺指定要写入的文件名")
                Exit Sub
            End If
        End If
        CurrZhuangHao = CDbl(TxtSuoCeZhuanHao.Text)
        ' Sections are matched by mileage, not by the raw station number, so the same place
        ' entered differently maps to one section.
        ZhuangHaoLicheng = Math.Round(MainProgram.CurrentWay.DuanLian.ZhuangHaoToLiCheng(CurrZhuangHao, "平面线路中"), 3)
        If SuoCeDuanMianJi.Count = 0 Then       '如果扰测量线路桩号断面
            CurrBianPo = New BianPoDuanMian
            CurrDuanMian = New DuanMian
            CurrBianPo.DuanMianDian = CurrDuanMian
            CurrBianPo.ZhuangHao = CurrZhuangHao
            CurrBianPo.licheng = ZhuangHaoLicheng
            CurrBianPo.ID = SuoCeDuanMianJi.Count + 1
            CurrBianPo.ShuRuGeShi = CmbZuoDuanMiaoGeShi.SelectedIndex + 1

            CurrDuanMianXuHao = SuoCeDuanMianJi.Count + 1
            SuoCeDuanMianJi.Add(CurrBianPo)
        Else    '如果不是第一次测量
            Dim i As Long
            ' If no section lies within 0.001 of this mileage, the loop ends with i = Count + 1.
            ' That value then becomes the ID and index of the newly appended section.
            For i = 1 To SuoCeDuanMianJi.Count
                If Math.Abs(ZhuangHaoLicheng - SuoCeDuanMianJi(i).licheng) <= 0.001 Then   '存在里程内
                    Exit For
                End If
            Next
            ' Example: with sections at mileages 100.000 and 120.000, a mileage of 120.0005 stops
            ' at i = 2 and reuses it. A mileage of 140 leaves i = 3 and creates a third section.
            If i <= SuoCeDuanMianJi.Count Then
                CurrDuanMianXuHao = i
            Else            '新测量桩号
                CurrBianPo = New BianPoDuanMian
                CurrDuanMian = New DuanMian
                CurrBianPo.DuanMianDian = CurrDuanMian
                CurrBianPo.ZhuangHao = CurrZhuangHao
                CurrBianPo.licheng = ZhuangHaoLicheng
                CurrBianPo.ID = i
                CurrBianPo.ShuRuGeShi = CmbZuoDuanMiaoGeShi.SelectedIndex + 1
                SuoCeDuanMianJi.Add(CurrBianPo)
                CurrDuanMianXuHao = i

            End If
        End If
        ' The point ID is one more than the section's current point count, so IDs within a section
        ' run 1, 2, 3 in storage order.
        CurrDuanMianDian = New DuanMiaoDian
        CurrDuanMianDian.ID = SuoCeDuanMianJi(CurrDuanMianXuHao).DuanMianDian.Count + 1
        ' Only the offset (X) and the elevation (H) are kept. The along-line difference Result.Y
        ' is not stored with the point.
        CurrDuanMianDian.JuZhong = Result.X
        CurrDuanMianDian.GaoCheng = Result.H
        SuoCeDuanMianJi(CurrDuanMianXuHao).DuanMianDian.Add(CurrDuanMianDian)
        ' Redraws so that the updated profile of this section appears at once.
        SuangDuanMian()

    End Sub

    ''' <summary>
    ''' Repeats the calculation done in Cal on the current text box values. It then plots the point
    ''' in the lower half of the layout drawn by SuanChuSiDuanMian.
    ''' </summary>
    Private Sub XiaDuanMian()


        CurrZhuangHao = CDbl(TxtSuoCeZhuanHao.Text)
        Dim MyWayPoint As LiChengPoint
        Dim Mylocation(1) As Double
        MyWayPoint = New LiChengPoint

        MyWayPoint.Licheng = MainProgram.CurrentWay.DuanLian.ZhuangHaoToLiCheng(CurrZhuangHao, "平面线路中")
        ZhuangHaoLicheng = Math.Round(MyWayPoint.Licheng, 3)

        MyWayPoint = MainProgram.CurrentWay.GetWayCoordinates(MyWayPoint, 0)
        ' The measured point is taken relative to the alignment coordinates at this mileage.
        ' Mylocation(0) is then used as a distance and Mylocation(1) as an angle in radians.
        Pol_rad(CDbl(TxtSiCeX.Text) - MyWayPoint.x, CDbl(TxtSiCeY.Text) - MyWayPoint.y, Mylocation)
        ' The vector is projected onto the RightFaxian direction to get the offset, and onto the
        ' perpendicular to get the along-line distance. Example: distance 10 at angle RightFaxian
        ' − π/2 gives X = 0 and Y = 10.
        Result.X = Math.Round(Mylocation(0) * Math.Cos(Mylocation(1) - MyWayPoint.RightFaxian), 3)
        Result.Y = Math.Round(Mylocation(0) * Math.Sin(MyWayPoint.RightFaxian - Mylocation(1)), 3)
        Result.H = CDbl(TxtSiCeH.Text)
        If Result.Y >= 0 Then
            Label6.Text = "后退"
        Else
            Label6.Text = "前进"
        End If
        Label6.ForeColor = Color.Red
        TxtResult.Text = Math.Round(Result.Y, 3)
        ' Station reached by moving Result.Y along the line. Example: station 1200 with Y = 10
        ' shows 1210.
        TxtZhuangHao.Text = Math.Round(CurrZhuangHao + Result.Y, 3)
        TxtPianJu.Text = Math.Round(Result.X, 3)

        '画位置图

        Dim p() As System.Drawing.Point
        Dim KeYiJiSuanBianPo As Boolean       '判断所测处在线路的左边还是右边
        ' The side is taken from MyWayPoint.PianJu. The slope can be computed only if that side
        ' has slope data and the alignment has intersection points.
        If MyWayPoint.PianJu >= 0 Then     '如果在右边 
            If (MainProgram.CurrentWay.YouBianPo.Count <> 0) And (MainProgram.CurrentWay.SuJiaoDian.Count <> 0) Then
                KeYiJiSuanBianPo = True
            Else
                KeYiJiSuanBianPo = False
            End If
        Else               '在左边
            If (MainProgram.CurrentWay.ZuoBianPo.Count <> 0) And (MainProgram.CurrentWay.SuJiaoDian.Count <> 0) Then
                KeYiJiSuanBianPo = True
            Else
                KeYiJiSuanBianPo = False
            End If
        End If
        If KeYiJiSuanBianPo = False Then      '不可计算边坡的情况
            TxtDaoBianJu.Enabled = False
        Else                                     '可计算边坡的情况
            Dim myMovetoSlope As ToDistance
            Dim MyBianPoError As BianPoError
            ' MoveToSlope works on the raw measured coordinates. The sign of DaoBianPo picks which
            ' direction text is shown.
            KeYiJiSuanBianPo = MainProgram.CurrentWay.MoveToSlope(CDbl(TxtSiCeX.Text), CDbl(TxtSiCeY.Text), CDbl(TxtSiCeH.Text), myMovetoSlope, MyBianPoError)
            If myMovetoSlope.DaoBianPo > 0 Then
                TxtBianPo.Text = "向中移"
            Else
                TxtBianPo.Text = "反中移"
            End If
            TxtBianPo.ForeColor = Color.Red
            TxtDaoBianJu.Text = Math.Round(myMovetoSlope.DaoBianPo, 3)

        End If
        ' Starting bounds for the plot window. Each one is widened only when the point falls
        ' outside it, so a point is always inside the scaled range.
        Dim MinX As Double = 108
        Dim MaxD As Double = 38
        Dim MinD As Double = -117
        Dim MaxY As Double = -38
        If Result.X > MinX Then MinX = Result.X
        If Result.X < MinD Then MinD = Result.X
        If Result.Y > MaxD Then MaxD = Result.Y
        If Result.Y < MaxY Then MaxY = Result.Y

        Dim MyPimX As Double
        Dim MypimY As Double
        If Math.Abs(MinX - MinD) <> 0 Then
            ' Pixels per unit. Example: bounds −117 to 108 span 225, so a MaxPainX of 450 gives 2
            ' pixels per unit.
            MyPimX = MaxPainX / Math.Abs(MinX - MinD)
        Else : MyPimX = 1
        End If
        If Math.Abs(MaxD - MaxY) <> 0 Then
            ' The vertical range is mapped onto half the height, because this plot uses the lower
            ' half of the layout.
            MypimY = MaxPainY / 2 / Math.Abs(MaxD - MaxY)
        Else : MypimY = 1
        End If
        ReDim p(3)
        ' The four corners form a 3×3 pixel square around the scaled point. Screen Y is measured
        ' from the bottom edge, so a larger Result.Y is drawn higher.
        p(0).X = StartPainX + (MyPimX * (Result.X - MinD)) - 1
        p(0).Y = MaxPainY - (MypimY * (Result.Y - MaxY)) - 1

        p(1).X = StartPainX + (MyPimX * (Result.X - MinD)) - 1
        p(1).Y = MaxPainY - (MypimY * (Result.Y - MaxY)) + 1

        p(2).X = StartPainX + (MyPimX * (Result.X - MinD)) + 1
        p(2).Y = MaxPainY - (MypimY * (Result.Y - MaxY)) + 1

        p(3).X = StartPainX + (MyPimX * (Result.X - MinD)) + 1
        p(3).Y = MaxPainY - (MypimY * (Result.Y - MaxY)) - 1

        Dim Mypen As New Pen(Color.MediumAquamarine)
        Dim MyGraph As Graphics

        MyGraph = Me.CreateGraphics()

        Mypen.Dispose()
        Mypen = New Pen(Color.Red)
        MyGraph.DrawPolygon(Mypen, p)

        Mypen.Dispose()
        MyGraph.Dispose()

    End Sub
    ''' <summary>
    ''' Clears the drawing area and draws the two-part layout used while a section is shown. The
    ''' profile goes in the upper half, and the current point goes around the line at three quarters
    ''' of the height.
    ''' </summary>
    Private Sub SuanChuSiDuanMian()
        Dim Mypen As New Pen(Color.MediumAquamarine)
        '设置多边形
        Dim p(2) As System.Drawing.Point

        Dim MyGraph As Graphics
        MyGraph = Me.CreateGraphics()
        Dim MySolidBrush As New SolidBrush(Color.MediumAquamarine)
        MyGraph.FillRectangle(MySolidBrush, StartPainX, StartPainY, MaxPainX, MaxPainY)

        Mypen.Dispose()
        Mypen = New Pen(Color.PaleTurquoise)
        MyGraph.DrawLine(Mypen, StartPainX, CInt(MaxPainY / 2), MaxPainX, CInt(MaxPainY / 2))

        Mypen.Dispose()
        Mypen = New Pen(Color.Green)
        MyGraph.DrawLine(Mypen, StartPainX, CInt(MaxPainY * 3 / 4), MaxPainX, CInt(MaxPainY * 3 / 4))

        MyGraph.DrawLine(Mypen, CInt(MaxPainX / 2), MaxPainY, CInt(MaxPainX / 2), StartPainY)

        ' Arrowhead at the right end of the three-quarter line, filled with the background brush
        ' before that brush is replaced.
        p(0).X = MaxPainX
        p(0).Y = MaxPainY * 3 / 4
        p(1).X = MaxPainX - 10
        p(1).Y = MaxPainY * 3 / 4 - 3
        p(2).X = MaxPainX - 10
        p(2).Y = MaxPainY * 3 / 4 + 3
        MyGraph.FillPolygon(MySolidBrush, p)
        '===========================箭头=================
        p(0).X = MaxPainX / 2
        p(0).Y = MaxPainY / 2
        p(1).X = MaxPainX / 2 - 3
        p(1).Y = MaxPainY / 2 + 10
        p(2).X = MaxPainX / 2 + 3
        p(2).Y = MaxPainY / 2 + 10
        MySolidBrush.Dispose()
        MySolidBrush = New SolidBrush(Color.MediumSlateBlue)
        MyGraph.FillPolygon(MySolidBrush, p)
        MySolidBrush.Dispose()
        '==========================================================

        Mypen.Dispose()
        MyGraph.Dispose()


    End Sub
    ''' <summary>
    ''' Redraws the full section view: the background layout, the current point, and then the
    ''' profile of all stored points at the current mileage, sorted by offset.
    ''' </summary>
    Private Sub SuangDuanMian()
        ' The order matters. The background must be drawn first, or it would paint over the point
        ' and profile drawn after it.
        SuanChuSiDuanMian()
        XiaDuanMian()
        '设置多边形

        Dim i, j As Integer
        Dim XHolder As Double, HHolder As Double
        Dim MypointXY() As Dian
        Dim p() As System.Drawing.Point
        Dim Mypen As New Pen(Color.MediumAquamarine)
        Dim MyGraph As Graphics
        MyGraph = Me.CreateGraphics()


        ' If no section matches, the array keeps one default element. In that case k = 0 and only
        ' a single marker is drawn.
        ReDim MypointXY(0)
        For i = 1 To SuoCeDuanMianJi.Count

            If Math.Abs(ZhuangHaoLicheng - SuoCeDuanMianJi(i).licheng) <= 0.001 Then
                ' Points are copied from the 1-based collection into a 0-based array of
                ' distance/elevation pairs.
                ReDim MypointXY(SuoCeDuanMianJi(i).DuanMianDian.Count - 1)
                For j = 0 To SuoCeDuanMianJi(i).DuanMianDian.Count - 1
                    MypointXY(j).D = SuoCeDuanMianJi(i).DuanMianDian(j + 1).JuZhong
                    MypointXY(j).H = SuoCeDuanMianJi(i).DuanMianDian(j + 1).GaoCheng
                Next
                Exit For
            End If
        Next
        Dim k As Integer
        k = MypointXY.Length - 1
        '排序冒泡法
        For i = 0 To k - 1
            For j = i + 1 To k
                If MypointXY(j).D < MypointXY(i).D Then
                    Dim Myholder As Dian
                    Myholder.D = MypointXY(j).D
                    Myholder.H = MypointXY(j).H
                    MypointXY(j).D = MypointXY(i).D
                    MypointXY(j).H = MypointXY(i).H
                    MypointXY(i).D = Myholder.D
                    MypointXY(i).H = Myholder.H
                End If
            Next
        Next
        Dim MinX As Double = 117
        Dim MaxD As Double = 37
        Dim MinD As Double = -118
        Dim MaxY As Double = -38

        '画图

        '获取数据最大最小值
        For j = 0 To k
            If MypointXY(j).D > MinX Then MinX = MypointXY(j).D
            If MypointXY(j).D < MinD Then MinD = MypointXY(j).D
            If MypointXY(j).H > MaxD Then MaxD = MypointXY(j).H
            If MypointXY(j).H < MaxY Then MaxY = MypointXY(j).H
        Next

        Dim MyPimX As Double
        Dim MypimY As Double
        If Math.Abs(MinX - MinD) <> 0 Then
            MyPimX = MaxPainX / Math.Abs(MinX - MinD)
        Else : MyPimX = 1
        End If
        If Math.Abs(MaxD - MaxY) <> 0 Then
            MypimY = MaxPainY / 2 / Math.Abs(MaxD - MaxY)
        Else : MypimY = 1
        End If

        ReDim p(0)
        Mypen.Dispose()
        Mypen = New Pen(Color.Red)
        ' The profile is mapped into the upper half. Its baseline is MaxPainY / 2, and higher
        ' elevations are drawn higher.
        For i = 0 To k
            ReDim Preserve p(i)
            p(i).X = StartPainX + (MyPimX * (MypointXY(i).D - MinD))
            p(i).Y = MaxPainY / 2 - (MypimY * (MypointXY(i).H - MaxY))

        Next

        ' DrawLines needs at least two points, so a section with one point gets the square marker
        ' below.
        If k > 0 Then MyGraph.DrawLines(Mypen, p)

        ' The single marker is placed from Result.X and Result.Y with the profile's scale and
        ' bounds.
        If k = 0 Then
            ReDim p(3)
            p(0).X = StartPainX + (MyPimX * (Result.X - MinD)) - 1
            p(0).Y = MaxPainY / 2 - (MypimY * (Result.Y - MaxY)) - 1

            p(1).X = StartPainX + (MyPimX * (Result.X - MinD)) - 1
            p(1).Y = MaxPainY / 2 - (MypimY * (Result.Y - MaxY)) + 1

            p(2).X = StartPainX + (MyPimX * (Result.X - MinD)) + 1
            p(2).Y = MaxPainY / 2 - (MypimY * (Result.Y - MaxY)) + 1

            p(3).X = StartPainX + (MyPimX * (Result.X - MinD)) + 1
            p(3).Y = MaxPainY / 2 - (MypimY * (Result.Y - MaxY)) - 1

            MyGraph.DrawPolygon(Mypen, p)

        End If
        Mypen.Dispose()
        MyGraph.Dispose()

    End Sub

    ''' <summary>
    ''' 写入数目文件
    ''' </summary>
    Private Sub DuanMianCeLiang_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        '一个点都没有测时退出
        If SuoCeDuanMianJi.Count = 0 Then
            Exit Sub
        End If
        '指定存盘文件
        If CurrentFileName = "" Then
            MsgBox("你还没有指定写入的存盘文件名")
            Dim MysavefileDialog As New SaveFileDialog
            MysavefileDialog.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"

            MysavefileDialog.ShowDialog()
            CurrentFileName = MysavefileDialog.FileName
        End If
        '没有指定文件名时退出
        If CurrentFileName = "" Then
            Exit Sub
        End If
        '写入数据
        '定义字符串中间变量
        Dim varStr As String = ""
        Dim MyNum As Integer         '计数
        Dim DianNum, i, j As Integer
        Dim HoldDian() As Dian       '读取测量的点
        Dim HoldDian1() As Dian      '右边点
        Dim HoldDian2() As Dian      '左边点
        Dim LeftNum, Rightnum As Integer          '左右断面点的索引
        ReDim HoldDian2(0)
        ReDim HoldDian1(0)
        ReDim HoldDian(0)
        ' StreamWriter creates or overwrites the file, so the file always holds exactly the
        ' sections of this session.
        Using MyStrteamWiter As New System.IO.StreamWriter(CurrentFileName)      '顺序写入方式打开文件
            With MyStrteamWiter
                For CurrDuanMianXuHao = 1 To SuoCeDuanMianJi.Count
                    varStr = ""
                    MyNum = 0
                    '将测有的写入数组中
                    For DianNum = 1 To SuoCeDuanMianJi(CurrDuanMianXuHao).DuanMianDian.Count
                        With SuoCeDuanMianJi(CurrDuanMianXuHao).DuanMianDian
                            ' ReDim Preserve grows the array by one entry per point, copying the
                            ' section's points into 0-based distance/elevation pairs.
                            ReDim Preserve HoldDian(MyNum)
                            HoldDian(MyNum).D = .Item(DianNum).JuZhong
                            HoldDian(MyNum).H = .Item(DianNum).GaoCheng
                            MyNum = MyNum + 1
                        End With
                    Next
                    '按距离排序
                    For i = 0 To HoldDian.Length - 1
                        For j = i + 1 To HoldDian.Length - 1
                            Dim MyHoldDubt As Double
                            If HoldDian(i).D > HoldDian(j).D Then
                                MyHoldDubt = HoldDian(j).D
                                HoldDian(j).D = HoldDian(i).D
                                HoldDian(i).D = MyHoldDubt
                                MyHoldDubt = HoldDian(j).H
                                HoldDian(j).H = HoldDian(i).H
                                HoldDian(i).H = MyHoldDubt
                            End If

                        Next
                    Next

                    ' The right side takes offsets ≥ 0 in ascending order, nearest to the centre
                    ' first. Rightnum ends as its last index, or −1 if there are none.
                    Rightnum = -1       '左右分离
                    For i = 0 To HoldDian.Length - 1
                        If HoldDian(i).D >= 0 Then
                            Rightnum = Rightnum + 1
                            ReDim Preserve HoldDian1(Rightnum)
                            HoldDian1(Rightnum).D = HoldDian(i).D
                            HoldDian1(Rightnum).H = HoldDian(i).H
                        End If
                    Next
                    LeftNum = -1
                    ' The left side is walked backwards and its offsets are negated, so it also
                    ' runs outward from the centre. Example: −5 and −2 become 2 then 5.
                    For i = HoldDian.Length - 1 To 0 Step -1
                        If HoldDian(i).D < 0 Then
                            LeftNum = LeftNum + 1
                            ReDim Preserve HoldDian2(LeftNum)
                            HoldDian2(LeftNum).D = -1 * HoldDian(i).D
                            HoldDian2(LeftNum).H = HoldDian(i).H

                        End If
                    Next

                    '根据不同的输入格式计算后存入相应的X Y
                    Select Case SuoCeDuanMianJi(CurrDuanMianXuHao).ShuRuGeShi
                        Case DuanMianGeShi.PJueDuiGJueDui

                            For i = 0 To LeftNum
                                HoldDian2(i).X = HoldDian2(i).D
                                HoldDian2(i).Y = HoldDian2(i).H
                            Next
                        Case DuanMianGeShi.PJueDuiGXiangDui

                            For i = 0 To LeftNum
                                HoldDian2(i).X = HoldDian2(i).D
                                If i = 0 Then
                                    ' In relative elevation, the first point is measured from the
                                    ' section's ZhongXingGaoCheng instead of from a previous
                                    ' point.
                                    HoldDian2(i).Y = HoldDian2(i).H - SuoCeDuanMianJi(CurrDuanMianXuHao).ZhongXingGaoCheng
                                Else
                                    HoldDian2(i).Y = HoldDian2(i).H - HoldDian2(i - 1).H
                                End If
                            Next

                        Case DuanMianGeShi.PXiangDuiGJueDui

                            For i = 0 To LeftNum
                                HoldDian2(i).Y = HoldDian2(i).H
                                If i = 0 Then
                                    HoldDian2(i).X = HoldDian2(i).D
                                Else
                                    ' Example: left offsets 2 and 5 become 2 and 3. The first
                                    ' point keeps its full offset from the centre.
                                    HoldDian2(i).X = HoldDian2(i).D - HoldDian2(i - 1).D
                                End If

                            Next
                        Case DuanMianGeShi.PXiangDuiGXiangDui

                            For i = 0 To LeftNum
                                If i = 0 Then
                                    HoldDian2(i).X = HoldDian2(i).D
                                    HoldDian2(i).Y = HoldDian2(i).H - SuoCeDuanMianJi(CurrDuanMianXuHao).ZhongXingGaoCheng
                                Else
                                    HoldDian2(i).X = HoldDian2(i).D - HoldDian2(i - 1).D
                                    HoldDian2(i).Y = HoldDian2(i).H - HoldDian2(i - 1).H
                                End If
                            Next


                    End Select
                    ' The right side is converted with the same four rules as the left side.
                    Select Case SuoCeDuanMianJi(CurrDuanMianXuHao).ShuRuGeShi
                        Case DuanMianGeShi.PJueDuiGJueDui

                            For i = 0 To Rightnum
                                HoldDian1(i).X = HoldDian1(i).D
                                HoldDian1(i).Y = HoldDian1(i).H
                            Next
                        Case DuanMianGeShi.PJueDuiGXiangDui

                            For i = 0 To Rightnum
                                HoldDian1(i).X = HoldDian1(i).D
                                If i = 0 Then
                                    HoldDian1(i).Y = HoldDian1(i).H - SuoCeDuanMianJi(CurrDuanMianXuHao).ZhongXingGaoCheng
                                Else
                                    HoldDian1(i).Y = HoldDian1(i).H - HoldDian1(i - 1).H
                                End If
                            Next

                        Case DuanMianGeShi.PXiangDuiGJueDui

                            For i = 0 To Rightnum
                                HoldDian1(i).Y = HoldDian1(i).H
                                If i = 0 Then
                                    HoldDian1(i).X = HoldDian1(i).D
                                Else
                                    HoldDian1(i).X = HoldDian1(i).D - HoldDian1(i - 1).D
                                End If

                            Next
                        Case DuanMianGeShi.PXiangDuiGXiangDui

                            For i = 0 To Rightnum
                                If i = 0 Then
                                    HoldDian1(i).X = HoldDian1(i).D
                                    HoldDian1(i).Y = HoldDian1(i).H - SuoCeDuanMianJi(CurrDuanMianXuHao).ZhongXingGaoCheng
                                Else
                                    HoldDian1(i).X = HoldDian1(i).D - HoldDian1(i - 1).D
                                    HoldDian1(i).Y = HoldDian1(i).H - HoldDian1(i - 1).H
                                End If
                            Next
                    End Select
                    ' Record layout: the station line is followed by the left line, then the right
                    ' line. Each line holds X,Y pairs rounded to 3 decimals.
                    .WriteLine(SuoCeDuanMianJi(CurrDuanMianXuHao).ZhuangHao)
                    For i = 0 To LeftNum
                        varStr = varStr & Math.Round(HoldDian2(i).X, 3) & ","
                        varStr = varStr & Math.Round(HoldDian2(i).Y, 3) & ","
                    Next
                    ' Removes the trailing comma. A side with no points writes an empty line, so
                    ' every section still has three lines.
                    If Len(varStr) > 0 Then varStr = Microsoft.VisualBasic.Left(varStr, Len(varStr) - 1)
                    .WriteLine(varStr)
                    '再写右边的测量的数值
                    varStr = ""
                    For i = 0 To Rightnum
                        varStr = varStr & Math.Round(HoldDian1(i).X, 3) & ","
                        varStr = varStr & Math.Round(HoldDian1(i).Y, 3) & ","
                    Next
                    If Len(varStr) > 0 Then varStr = Microsoft.VisualBasic.Left(varStr, Len(varStr) - 1)
                    .WriteLine(varStr)

                Next
                .Close()
                MsgBox("所测断面数据已写入文件", MsgBoxStyle.Information)
            End With
        End Using

    End Sub

    ''' <summary>
    ''' Checks the station and measured X/Y/H, then computes the offset and along-line distance of
    ''' the measured point. It shows the results, the slope guidance, and a marker in the
    ''' single-point layout.
    ''' </summary>
    Private Sub Cal()
        '数据合法性检查
        If IsNumeric(TxtSuoCeZhuanHao.Text) = False Then
            MsgBox("请指定所测桩号!", MsgBoxStyle.Exclamation, "类型错误")
            TxtSuoCeZhuanHao.Text = ""
            Exit Sub
        End If
        If IsNumeric(TxtSiCeX.Text) = False Then
            MsgBox("实测X需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtSiCeX.Text = ""
            Exit Sub
        End If
        If IsNumeric(TxtSiCeY.Text) = False Then
            MsgBox("实测Y需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtSiCeY.Text = ""
            Exit Sub
        End If
        If IsNumeric(TxtSiCeH.Text) = False Then
            MsgBox("实测H需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtSiCeH.Text = ""
            Exit Sub
        End If
        CurrZhuangHao = CDbl(TxtSuoCeZhuanHao.Text)
        ' Redraws the background first. The marker drawn later in this method would otherwise be
        ' erased.
        HuiDuanMian()
        Dim MyWayPoint As LiChengPoint
        Dim Mylocation(1) As Double
        MyWayPoint = New LiChengPoint

        MyWayPoint.Licheng = MainProgram.CurrentWay.DuanLian.ZhuangHaoToLiCheng(CurrZhuangHao, "平面线路中")
        ZhuangHaoLicheng = Math.Round(MyWayPoint.Licheng, 3)
        MyWayPoint = MainProgram.CurrentWay.GetWayCoordinates(MyWayPoint, 0)
        Pol_rad(CDbl(TxtSiCeX.Text) - MyWayPoint.x, CDbl(TxtSiCeY.Text) - MyWayPoint.y, Mylocation)
        Result.X = Math.Round(Mylocation(0) * Math.Cos(Mylocation(1) - MyWayPoint.RightFaxian), 3)
        Result.Y = Math.Round(Mylocation(0) * Math.Sin(MyWayPoint.RightFaxian - Mylocation(1)), 3)
        Result.H = CDbl(TxtSiCeH.Text)
        If Result.Y >= 0 Then
            Label6.Text = "后退"
        Else
            Label6.Text = "前进"
        End If
        Label6.ForeColor = Color.Red
        TxtResult.Text = Math.Round(Result.Y, 3)
        TxtZhuangHao.Text = Math.Round(CurrZhuangHao + Result.Y, 3)
        TxtPianJu.Text = Math.Round(Result.X, 3)

        '画位置图

        Dim p() As System.Drawing.Point
        Dim KeYiJiSuanBianPo As Boolean       '判断所测处在线路的左边还是右边
        If MyWayPoint.PianJu >= 0 Then     '如果在右边 
            If (MainProgram.CurrentWay.YouBianPo.Count <> 0) And (MainProgram.CurrentWay.SuJiaoDian.Count <> 0) Then
                KeYiJiSuanBianPo = True
            Else
                KeYiJiSuanBianPo = False
            End If
        Else               '在左边
            If (MainProgram.CurrentWay.ZuoBianPo.Count <> 0) And (MainProgram.CurrentWay.SuJiaoDian.Count <> 0) Then
                KeYiJiSuanBianPo = True
            Else
                KeYiJiSuanBianPo = False
            End If
        End If
        If KeYiJiSuanBianPo = False Then      '不可计算边坡的情况
            TxtDaoBianJu.Enabled = False
        Else                                     '可计算边坡的情况
            Dim myMovetoSlope As ToDistance
            Dim MyBianPoError As BianPoError
            KeYiJiSuanBianPo = MainProgram.CurrentWay.MoveToSlope(CDbl(TxtSiCeX.Text), CDbl(TxtSiCeY.Text), CDbl(TxtSiCeH.Text), myMovetoSlope, MyBianPoError)
            If myMovetoSlope.DaoBianPo > 0 Then
                TxtBianPo.Text = "向中移"
            Else
                TxtBianPo.Text = "反中移"
            End If
            TxtBianPo.ForeColor = Color.Red
            TxtDaoBianJu.Text = Math.Round(myMovetoSlope.DaoBianPo, 3)

        End If
        ' Bounds for this smaller layout. As in XiaDuanMian, each bound is widened only when the
        ' point falls outside it.
        Dim MinX As Double = 50
        Dim MaxD As Double = 20
        Dim MinD As Double = -50
        Dim MaxY As Double = -20
        If Result.X > MinX Then MinX = Result.X
        If Result.X < MinD Then MinD = Result.X
        If Result.Y > MaxD Then MaxD = Result.Y
        If Result.Y < MaxY Then MaxY = Result.Y

        Dim MyPimX As Double
        Dim MypimY As Double
        If Math.Abs(MinX - MinD) <> 0 Then
            MyPimX = MaxPainX / Math.Abs(MinX - MinD)
        Else : MyPimX = 1
        End If
        If Math.Abs(MaxD - MaxY) <> 0 Then
            ' Unlike XiaDuanMian, the vertical range maps onto the full height, matching the
            ' single-point layout from HuiDuanMian.
            MypimY = MaxPainY / Math.Abs(MaxD - MaxY)
        Else : MypimY = 1
        End If
        ReDim p(3)
        p(0).X = StartPainX + (MyPimX * (Result.X - MinD)) - 1
        p(0).Y = MaxPainY - (MypimY * (Result.Y - MaxY)) - 1

        p(1).X = StartPainX + (MyPimX * (Result.X - MinD)) - 1
        p(1).Y = MaxPainY - (MypimY * (Result.Y - MaxY)) + 1

        p(2).X = StartPainX + (MyPimX * (Result.X - MinD)) + 1
        p(2).Y = MaxPainY - (MypimY * (Result.Y - MaxY)) + 1

        p(3).X = StartPainX + (MyPimX * (Result.X - MinD)) + 1
        p(3).Y = MaxPainY - (MypimY * (Result.Y - MaxY)) - 1

        Dim Mypen As New Pen(Color.MediumAquamarine)
        Dim MyGraph As Graphics
        MyGraph = Me.CreateGraphics()

        Mypen.Dispose()
        Mypen = New Pen(Color.Red)
        MyGraph.DrawPolygon(Mypen, p)

        Mypen.Dispose()
        MyGraph.Dispose()


    End Sub

#Region "全站仪数据接收"
    '设置自动测站
    Private WithEvents CurrTotalStation As New TotalStationPort
    Private WithEvents FrmCurrSetPort As New ComSet
    Private CurrPortatt As PortAtt

    Private Sub MenuOpCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOpCom.Click
        FrmCurrSetPort.ShowDialog()
    End Sub

    ''' <summary>
    ''' Keeps the confirmed port settings, starts receiving on that port, and closes the settings
    ''' dialog.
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
    ''' May run on the port's thread. The boxes are set through SetText first, because Cal reads the
    ''' values back from them.
    ''' </summary>
    Private Sub CurrTotalStation_GetedCoor() Handles CurrTotalStation.GetedCoor
        SetText(TxtSiCeX, CurrTotalStation.MeasCoordinate.X)
        SetText(TxtSiCeY, CurrTotalStation.MeasCoordinate.Y)
        SetText(TxtSiCeH, CurrTotalStation.MeasCoordinate.H)

        ComStartCal()
    End Sub

    Public Delegate Sub ComDataCal()
    '线程
    Private Sub ComStartCal()
        ' When called from another thread, the call re-enters through Invoke, so Cal and its
        ' drawing run on the form's thread.
        If InvokeRequired Then
            Dim d As New ComDataCal(AddressOf ComStartCal)
            Me.Invoke(d)
        Else
            Cal()
        End If

    End Sub
    Public Delegate Sub SetTextCallback(ByVal ComTextBox As TextBox, ByVal text As String)
    '线程
    Private Sub SetText(ByVal ComTextBox As TextBox, ByVal text As String)
        ' Invoke blocks until the UI thread has set the text. This is why the boxes are filled
        ' before ComStartCal runs.
        If ComTextBox.InvokeRequired Then       'Component是创建不同的线程
            Dim f As New SetTextCallback(AddressOf SetText)
            Me.Invoke(f, New Object() {ComTextBox, text})
        Else
            ComTextBox.Text = text
        End If
    End Sub

    Private Sub MenuCeLiang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCeLiang.Click
        ' Asks the station to take a measurement. The result arrives later through GetedCoor.
        CurrTotalStation.SendOrderToStation()
    End Sub

    Private Sub DuanMianCeLiang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Up Then

        End If
        If e.KeyCode = Keys.Down Then

        End If
        If e.KeyCode = Keys.Left Then

        End If
        If e.KeyCode = Keys.Right Then

        End If

        ' Enter triggers a measurement in the same way as the measure menu item.
        If e.KeyCode = Keys.Enter Then
            CurrTotalStation.SendOrderToStation()
        End If

    End Sub
#End Region
End Class
End Namespace
