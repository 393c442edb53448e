' Lets the user enter a tunnel's design cross-section as a chain of line elements, save and load
' it as comma-separated text, draw it, and measure how far a surveyed point lies from it. Each
' element is stored in DongDuanMian and evaluated through Gaus, which the entry code, the drawing
' in HuoDuanMian and both distance searches call with an element's parameters and a distance along
' it. Cal turns a typed or received point into section coordinates held in SeCeDianX and
' SeCeDianY, finds the signed nearest distance and four directional distances through DianDaoBian,
' then redraws the section and marks the point. Coordinates from a total station arrive through an
' event and are passed to the form's thread before Cal runs, and BtnWriteResults appends the last
' result to a remembered file.
Imports System.IO
Imports System.IO.Ports
Namespace 公路计算程序
Public Class SuiDong

    ''' <summary>
    ''' Holds the section's elements; every loop here reads them with Item from 1 to Count, and the
    ''' row numbers in CmbJieDian match those positions.
    ''' </summary>
    Private DongDuanMian As New XianYuanLineWay   '成员数组
    ''' <summary>
    ''' Number of rows offered in CmbJieDian; when rows are entered in order it runs one ahead of
    ''' the stored elements, e.g. two stored elements leave it at 3, the empty row for the next
    ''' entry.
    ''' </summary>
    Private lngTotalXianYuan As Long = 1
    ''' <summary>
    ''' Scratch result of the latest Gaus call, shared by every method here that evaluates an
    ''' element.
    ''' </summary>
    Private LiSiLiChengPoint As New LiChengPoint
    ''' <summary>
    ''' Pixels per section unit on each screen axis, set by HuoDuanMian and reused by Cal so the
    ''' measured point lands on the same drawing.
    ''' </summary>
    Private Xscale As Double
    Private Yscale As Double
    ''' <summary>
    ''' Bounds of the drawn points in section terms, with X holding the horizontal offset and Y the
    ''' height; the ±99999 starts let the first point replace them, HuoDuanMian only widens them and
    ''' only Cal resets them.
    ''' </summary>
    Private MaxX As Double = -99999
    Private MaxY As Double = -99999
    Private MinX As Double = 99999
    Private MinY As Double = 99999
    Private MaxWidth As Double
    Private MaxHeight As Double
    Private StartPainX As Integer = 0
    Private StartPainY As Integer = 0
    ''' <summary>
    ''' Expansion amount added to the nearest distance in Cal; set to 0 when its box is not numeric.
    ''' </summary>
    Private KuiSuoCiCun As Double
    Private SeCeDianX As Double    '当前测量点X坐标
    Private SeCeDianY As Double    '当前测量点Y坐标
    Private Resulte As Double      '存储距离（测量结果）
    ''' <summary>
    ''' Empty until the first result is written; later writes append to the same file without asking
    ''' again.
    ''' </summary>
    Private CurrentFileName As String  '保存点到文件的当前文件名
    Private WriteData As String        '等待写入的数据
    Private WithEvents CurrTotalStation As New TotalStationPort
    Private WithEvents FrmCurrSetPort As New ComSet      '定义CurrSetPort用的串口设置窗体
    ''' <summary>
    ''' Port settings chosen in the port dialog, kept after the port is opened.
    ''' </summary>
    Private CurrPortatt As PortAtt
    '构造函数
    Public Sub New()
        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化。
        CmbJieDian.Items.Clear()
        ' Starts with no elements and a single row 1, matching lngTotalXianYuan = 1.
        DongDuanMian.Clear()
        CmbJieDian.Items.Add(1)
        CmbJieDian.Text = CmbJieDian.Items.Count
        ' The drawing area runs from the form's left edge to Panel2 and from the top down to
        ' PalInput, less 5 pixels on each.
        MaxWidth = Panel2.Left - 5      '最大内容宽度
        MaxHeight = PalInput.Top - 5    '最大内容高度
        ' Both stay off until ChkSuDuanMian switches to calculation mode or, for writing, a
        ' calculation completes.
        BtnStartCal.Enabled = False
        BtnWriteResults.Enabled = False
        ' FrmCurrSetPort_PortOK has no Handles clause, so this subscription is what routes the
        ' dialog's PortOK event to it.
        AddHandler FrmCurrSetPort.PortOK, AddressOf FrmCurrSetPort_PortOK
    End Sub
    ''' <summary>
    ''' Outlines the drawing area with a red pen straight onto the form surface; drawing made this
    ''' way is not repainted by the form, so it lasts only until that area is redrawn.
    ''' </summary>
    Private Sub DrawEllipse()
        Dim MyPen As Pen = New Pen(Color.Red)
        Dim MyGrap As Graphics = Me.CreateGraphics
        MyGrap.DrawEllipse(MyPen, New Rectangle(StartPainX, StartPainY, MaxWidth, MaxHeight))
        MyPen.Dispose()
        MyGrap.Dispose()
    End Sub
    ''' <summary>
    ''' Same as DrawEllipse but outlines the drawing area as a rectangle.
    ''' </summary>
    Private Sub DrawRectangle()
        Dim MyPen As Pen = New Pen(Color.Red)
        Dim MyGrap As Graphics = Me.CreateGraphics
        MyGrap.DrawRectangle(MyPen, New Rectangle(StartPainX, StartPainY, MaxWidth, MaxHeight))
        MyPen.Dispose()
        MyGrap.Dispose()
    End Sub

    ''' <summary>
    ''' Steps back one row, never below row 1; the TextChanged handler then loads that row's element
    ''' into the fields.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        If CInt(CmbJieDian.Text) > 1 Then
            CmbJieDian.Text = CInt(CmbJieDian.Text) - 1
        End If

    End Sub
    ''' <summary>
    ''' Each listed box has its text replaced by what InputNum returns for it every time it gains
    ''' focus.
    ''' </summary>
    Private Sub NumberInput(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSiCeY.GotFocus, TxtSiCeX.GotFocus, TxtSiCeH.GotFocus, TxtXianyuanY.GotFocus, TxtXianyuanX.GotFocus, TxtQiDianFangWei.GotFocus, TxtXianyuanLs.GotFocus, TxtZhuangHao.GotFocus, TXBKuiSouCiDu.GotFocus, TBXDongToXian.GotFocus, TxtXianYuanZhongR.GotFocus, TxtXianyuanQiR.GotFocus

        Dim TextBoxN As New TextBox
        TextBoxN = sender
        TextBoxN.Text = InputNum(TextBoxN)
    End Sub

    '输入断面
    '输入断面下一个点的信息
    Private Sub BtnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        ' Every field is checked before an element is built; the first bad field is reported,
        ' emptied and ends the click, so nothing is stored.
        If Not IsNumeric(TxtQiDianFangWei.Text) Then
            MsgBox("起点方位角需要数值!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
            TxtQiDianFangWei.Text = ""
            Exit Sub
        End If
        '终点半径判定
        If Not IsNumeric(TxtXianYuanZhongR.Text) Then
            MsgBox("终点半径需要数值,并且不能为0（左-右+）!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
            TxtXianYuanZhongR.Text = ""
            Exit Sub
        Else
            ' A radius of 0 is refused; the message states the sign convention, negative for left
            ' and positive for right.
            If CDbl(TxtXianYuanZhongR.Text) = 0 Then
                MsgBox("终点半径需要数值,并且不能为0（左-右+）!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
                TxtXianYuanZhongR.Text = ""
                Exit Sub
            End If
        End If
        '起点半径判定
        If Not IsNumeric(TxtXianyuanQiR.Text) Then
            MsgBox("起点半径需要数值,并且不能为0（左-右+）!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
            TxtXianyuanQiR.Text = ""
            Exit Sub
        Else
            If CDbl(TxtXianyuanQiR.Text) = 0 Then
                MsgBox("起点半径需要数值,并且不能为0（左-右+）!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
                TxtXianyuanQiR.Text = ""
                Exit Sub
            End If
        End If
        If Not IsNumeric(TxtXianyuanY.Text) Then
            MsgBox("坐标需要数值!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
            TxtXianyuanY.Text = ""
            Exit Sub
        End If
        If Not IsNumeric(TxtXianyuanX.Text) Then
            MsgBox("坐标需要数值!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
            TxtXianyuanX.Text = ""
            Exit Sub
        End If
        If Not IsNumeric(TxtXianyuanLs.Text) Then
            MsgBox("线元长需要数值!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
            TxtXianyuanLs.Text = ""
            Exit Sub
        Else
            ' A length of 0 passes; only negative lengths are refused.
            If CDbl(TxtXianyuanLs.Text) < 0 Then
                MsgBox("线元长需要不小于0的值!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
                TxtXianyuanLs.Text = ""
                Exit Sub
            End If
        End If
        Dim XianYuanQian As New XianYuan
        With XianYuanQian
            .ID = CInt(CmbJieDian.Text)
            ' The azimuth is typed in degrees but stored in radians, which is also what the saved
            ' file holds.
            .QiDianFangWeiHuDu = DegToRad(CDbl(TxtQiDianFangWei.Text))
            .QiDianX = CDbl(TxtXianyuanX.Text)
            .QiDianY = CDbl(TxtXianyuanY.Text)
            .XianYuanChang = CDbl(TxtXianyuanLs.Text)
            .QiDianQuLvBanJing = CDbl(TxtXianyuanQiR.Text)
            .ZhongDianQulvBanJing = CDbl(TxtXianYuanZhongR.Text)
        End With
        DongDuanMian.Add(XianYuanQian)
        ' When the saved row is the last offered row, a new row is appended and the fields are
        ' prefilled from this element's end so the next element joins it. With rows 1..3 and two
        ' elements: saving row 3 appends row 4 and the next test moves to it; saving row 2 only
        ' moves to row 3; saving row 1 only moves to row 2.
        If CLng(CmbJieDian.Text) = lngTotalXianYuan Then

            CmbJieDian.Items.Add(CmbJieDian.Items.Count() + 1)
            lngTotalXianYuan = lngTotalXianYuan + 1
            LiSiLiChengPoint = Gaus(XianYuanQian.QiDianX, XianYuanQian.QiDianY, XianYuanQian.QiDianFangWeiHuDu, XianYuanQian.XianYuanChang, XianYuanQian.QiDianQuLvBanJing, XianYuanQian.ZhongDianQulvBanJing, XianYuanQian.XianYuanChang)
            ' Gaus at the full length gives the end point; subtracting a quarter turn from
            ' RightFaxian gives the azimuth handed on as the next start azimuth, and the end
            ' radius becomes the next start radius.
            TxtQiDianFangWei.Text = Math.Round(RadToDeg(LiSiLiChengPoint.RightFaxian - 3.14159265358979 / 2), 7)
            TxtXianyuanX.Text = Math.Round(LiSiLiChengPoint.x, 4)
            TxtXianyuanY.Text = Math.Round(LiSiLiChengPoint.y, 4)
            TxtXianyuanQiR.Text = XianYuanQian.ZhongDianQulvBanJing
        End If
        ' Changing CmbJieDian.Text fires CmbJieDian_TextChanged, which reloads or blanks the
        ' fields for the new row, so the end point is written into them again after the change.
        If CLng(CmbJieDian.Text) = lngTotalXianYuan - 1 Then
            CmbJieDian.Text = CInt(CmbJieDian.Text()) + 1
            LiSiLiChengPoint = Gaus(XianYuanQian.QiDianX, XianYuanQian.QiDianY, XianYuanQian.QiDianFangWeiHuDu, XianYuanQian.XianYuanChang, XianYuanQian.QiDianQuLvBanJing, XianYuanQian.ZhongDianQulvBanJing, XianYuanQian.XianYuanChang)
            TxtQiDianFangWei.Text = Math.Round(RadToDeg(LiSiLiChengPoint.RightFaxian - 3.14159265358979 / 2), 7)
            TxtXianyuanX.Text = Math.Round(LiSiLiChengPoint.x, 4)
            TxtXianyuanY.Text = Math.Round(LiSiLiChengPoint.y, 4)
            TxtXianyuanQiR.Text = XianYuanQian.ZhongDianQulvBanJing
        End If
        ' Rows earlier than the second-last just advance to the following row and show its stored
        ' values.
        If CLng(CmbJieDian.Text) <= lngTotalXianYuan - 2 Then
            CmbJieDian.Text = XianYuanQian.ID + 1
        End If

    End Sub
    '选择输入单个断面，还是输入设计断面
    Private Sub ChkSuDuanMian_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSuDuanMian.CheckStateChanged
        ' Checked means calculation mode: the calculation panel replaces the input panel and
        ' calculating and writing are enabled; unchecked reverses all four.
        If ChkSuDuanMian.Checked = True Then
            ChkSuDuanMian.Text = "输入断面"
            PalCal.Visible = True
            PalInput.Visible = False
            BtnStartCal.Enabled = True
            BtnWriteResults.Enabled = True
        Else
            ChkSuDuanMian.Text = "转到计算"
            BtnStartCal.Enabled = False
            BtnWriteResults.Enabled = False
            PalCal.Visible = False
            PalInput.Visible = True

        End If
    End Sub
    '下拉回文本框后重新读取节点信息
    Private Sub CmbJieDian_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbJieDian.TextChanged
        Dim strJieDian As String = CmbJieDian.Text
        Dim lngJieDian As Integer
        ' Empty text counts as row 1; other non-numeric text is ignored so partly typed input does
        ' not fail.
        If CmbJieDian.Text = "" Then
            lngJieDian = 1
        ElseIf Not IsNumeric(CmbJieDian.Text) Then
            Exit Sub
        Else
            lngJieDian = CInt(CmbJieDian.Text)
        End If
        If lngJieDian = 1 Then      '如果到了起点就禁止向上一个按钮操作
            BtnLast.Enabled = False
        Else
            BtnLast.Enabled = True
        End If
        ' If reading the chosen row throws ArgumentException or IndexOutOfRangeException, the
        ' fields are blanked for a new entry; a Nothing result leaves them as they are.
        If CmbJieDian.Items.Count <> 0 Then
            Try
                If DongDuanMian(lngJieDian) Is Nothing = False Then
                    TxtQiDianFangWei.Text = Math.Round(RadToDeg(DongDuanMian(lngJieDian).QiDianFangWeiHuDu), 7)
                    TxtXianyuanX.Text = Math.Round(DongDuanMian(lngJieDian).QiDianX, 4)
                    TxtXianyuanY.Text = Math.Round(DongDuanMian(lngJieDian).QiDianY, 4)
                    TxtXianyuanLs.Text = Math.Round(DongDuanMian(lngJieDian).XianYuanChang, 4)
                    TxtXianyuanQiR.Text = Math.Round(DongDuanMian(lngJieDian).QiDianQuLvBanJing, 4)
                    TxtXianYuanZhongR.Text = Math.Round(DongDuanMian(lngJieDian).ZhongDianQulvBanJing, 4)
                End If
                '错误捕获位置
            Catch ex As System.ArgumentException
                TxtQiDianFangWei.Text = ""
                TxtXianyuanX.Text = ""
                TxtXianyuanY.Text = ""
                TxtXianyuanLs.Text = ""
                TxtXianyuanQiR.Text = ""
                TxtXianYuanZhongR.Text = ""
            Catch ex As System.IndexOutOfRangeException
                TxtQiDianFangWei.Text = ""
                TxtXianyuanX.Text = ""
                TxtXianyuanY.Text = ""
                TxtXianyuanLs.Text = ""
                TxtXianyuanQiR.Text = ""
                TxtXianYuanZhongR.Text = ""
            Finally
            End Try
        End If

    End Sub
    '删除最后一个断面
    Private Sub BtnDelLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelLast.Click
        ' Removes the last element; nothing happens when there are none.
        If DongDuanMian.Count() = 0 Then Exit Sub
        DongDuanMian.Delete(DongDuanMian.Count())
        ' The combo items are the integers 1..n, so removing the value equal to Items.Count drops
        ' the last one; e.g. items 1..3 lose 3 and the box then shows 2.
        CmbJieDian.Items.Remove(CmbJieDian.Items.Count)
        CmbJieDian.Text = CmbJieDian.Items.Count
        ' Keeps the row total equal to the item count again.
        lngTotalXianYuan = lngTotalXianYuan - 1
    End Sub
    '保护设计窗体，只显示图形，不得修改
    Private Sub CkbBaoFu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkbBaoFu.Click
        ' Checked locks every control that could change the section and draws it; unchecked
        ' unlocks them but leaves the drawing in place.
        If CkbBaoFu.Checked = True Then
            BtnWrite.Enabled = False
            BtnRead.Enabled = False
            CmbJieDian.Enabled = False
            TxtXianyuanX.Enabled = False
            TxtXianyuanY.Enabled = False
            TxtQiDianFangWei.Enabled = False
            TxtXianyuanQiR.Enabled = False
            TxtXianYuanZhongR.Enabled = False
            TxtXianyuanLs.Enabled = False
            BtnLast.Enabled = False
            BtnNext.Enabled = False
            BtnDelLast.Enabled = False
            HuoDuanMian()
        Else
            BtnWrite.Enabled = True
            BtnRead.Enabled = True
            CmbJieDian.Enabled = True
            TxtXianyuanX.Enabled = True
            TxtXianyuanY.Enabled = True
            TxtQiDianFangWei.Enabled = True
            TxtXianyuanQiR.Enabled = True
            TxtXianYuanZhongR.Enabled = True
            TxtXianyuanLs.Enabled = True
            BtnLast.Enabled = True
            BtnNext.Enabled = True
            BtnDelLast.Enabled = True
        End If
    End Sub
    '文件写出
    Private Sub BtnWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnWrite.Click

        ' File layout: the first line is the element count, then one line per element with ID,
        ' start X, start Y, start azimuth in radians, start radius, end radius and length, the
        ' order BtnRead expects.
        Dim StrFilename As String
        Dim SaveFile_1 As New SaveFileDialog
        SaveFile_1.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        SaveFile_1.ShowDialog()
        StrFilename = SaveFile_1.FileName
        ' A cancelled dialog leaves FileName empty, which ends the click without writing.
        If StrFilename = "" Then
            Exit Sub
        End If
        Using Sw As New StreamWriter(StrFilename)
            Sw.WriteLine(DongDuanMian.Count)
            Dim StrToWriteLine As String

            Dim CurrXianYuan As XianYuan
            If DongDuanMian.Count > 0 Then
                For I = 1 To DongDuanMian.Count
                    CurrXianYuan = DongDuanMian.Item(I)
                    With CurrXianYuan
                        StrToWriteLine = (.ID & "," & .QiDianX & "," & .QiDianY & "," & .QiDianFangWeiHuDu & "," & .QiDianQuLvBanJing & "," & _
                        .ZhongDianQulvBanJing & "," & .XianYuanChang)
                    End With
                    Sw.WriteLine(StrToWriteLine)
                Next
            End If
            Sw.Close()
            MsgBox("设计断面数据已保存", MsgBoxStyle.Information)
        End Using
    End Sub

    '读取文件中的断面数据
    Private Sub BtnRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRead.Click
        Dim LngID As Long
        Dim strFileName As String
        Dim CurrXianYuan As XianYuan
        Dim CurrLine As String
        Dim StrCurrLine() As String
        Dim OpenFile As New OpenFileDialog
        OpenFile.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        OpenFile.ShowDialog()
        strFileName = OpenFile.FileName
        If strFileName = "" Then
            MsgBox("没有读取到任何数据")
            Exit Sub
        End If
        Dim N As Long
        Using Sr As New StreamReader(strFileName)
            N += 1
            Try
                LngID = CLng(Sr.ReadLine)
            Catch ex As Exception
                MsgBox("文件中第" & N & "行格式有错")
                Exit Sub
            End Try

            ' Only here is the current section discarded, so a bad first line keeps the old one.
            If LngID > 0 Then
                DongDuanMian.Clear()
                lngTotalXianYuan = 1
                CmbJieDian.Items.Clear()
                CmbJieDian.Items.Add(1)
                CmbJieDian.Text = CmbJieDian.Items.Count
                For J = 1 To LngID
                    CurrXianYuan = New XianYuan
                    CurrLine = Sr.ReadLine
                    ReDim StrCurrLine(6)
                    ' Each line is split on commas; fewer than seven fields or a non-numeric field
                    ' raises an exception that is reported with its line number and stops the
                    ' read, keeping the elements already added.
                    StrCurrLine = Split(CurrLine, ",", -1, CompareMethod.Text)
                    N += 1
                    Try
                        With CurrXianYuan
                            .ID = CInt(StrCurrLine(0))
                            .QiDianX = CDbl(StrCurrLine(1))
                            .QiDianY = CDbl(StrCurrLine(2))
                            ' The azimuth field is taken as radians without conversion, matching
                            ' what BtnWrite writes.
                            .QiDianFangWeiHuDu = CDbl(StrCurrLine(3))
                            .QiDianQuLvBanJing = CDbl(StrCurrLine(4))
                            .ZhongDianQulvBanJing = CDbl(StrCurrLine(5))
                            .XianYuanChang = CDbl(StrCurrLine(6))
                        End With
                    Catch ex As Exception
                        MsgBox("文件中第" & N & "行格式有错")
                        Exit Sub
                    End Try
                    DongDuanMian.Add(CurrXianYuan)

                    ' Same row bookkeeping as BtnNext: after reading two elements the combo holds
                    ' rows 1..3 and shows row 3, with the fields prefilled from the second
                    ' element's end.
                    If CLng(CmbJieDian.Text) = lngTotalXianYuan Then
                        CmbJieDian.Items.Add(CmbJieDian.Items.Count() + 1)
                        lngTotalXianYuan = lngTotalXianYuan + 1
                        LiSiLiChengPoint = Gaus(CurrXianYuan.QiDianX, CurrXianYuan.QiDianY, CurrXianYuan.QiDianFangWeiHuDu, CurrXianYuan.XianYuanChang, CurrXianYuan.QiDianQuLvBanJing, CurrXianYuan.ZhongDianQulvBanJing, CurrXianYuan.XianYuanChang)
                        TxtQiDianFangWei.Text = Math.Round(RadToDeg(LiSiLiChengPoint.RightFaxian - 3.14159265358979 / 2), 7)
                        TxtXianyuanX.Text = Math.Round(LiSiLiChengPoint.x, 4)
                        TxtXianyuanY.Text = Math.Round(LiSiLiChengPoint.y, 4)
                        TxtXianyuanQiR.Text = CurrXianYuan.ZhongDianQulvBanJing
                    End If

                    If CLng(CmbJieDian.Text) = lngTotalXianYuan - 1 Then
                        CmbJieDian.Text = CInt(CmbJieDian.Text()) + 1
                        LiSiLiChengPoint = Gaus(CurrXianYuan.QiDianX, CurrXianYuan.QiDianY, CurrXianYuan.QiDianFangWeiHuDu, CurrXianYuan.XianYuanChang, CurrXianYuan.QiDianQuLvBanJing, CurrXianYuan.ZhongDianQulvBanJing, CurrXianYuan.XianYuanChang)
                        TxtQiDianFangWei.Text = Math.Round(RadToDeg(LiSiLiChengPoint.RightFaxian - 3.14159265358979 / 2), 7)
                        TxtXianyuanX.Text = Math.Round(LiSiLiChengPoint.x, 4)
                        TxtXianyuanY.Text = Math.Round(LiSiLiChengPoint.y, 4)
                        TxtXianyuanQiR.Text = CurrXianYuan.ZhongDianQulvBanJing
                    End If
                    If CLng(CmbJieDian.Text) <= lngTotalXianYuan - 2 Then
                        CmbJieDian.Text = CurrXianYuan.ID + 1
                    End If

                Next

            End If
            Sr.Close()
            MsgBox("当前文件中数据已读出", MsgBoxStyle.Information)
        End Using

    End Sub
    ''' <summary>
    ''' Fills the drawing area, samples every element into one point list, scales that list to the
    ''' area and draws it as a single closed outline.
    ''' </summary>
    Private Sub HuoDuanMian()
        '画已知设计断面
        Dim MyPen As Pen = New Pen(Color.MediumAquamarine)
        Dim MyGrap As Graphics = Me.CreateGraphics
        Dim MyFillBrush As New SolidBrush(Color.MediumAquamarine)
        MyGrap.FillRectangle(MyFillBrush, New Rectangle(0, 0, MaxWidth, MaxHeight))
        MyFillBrush.Dispose()
        MyPen.Dispose()
        MyPen = New Pen(Color.MediumSlateBlue)     '在外面重新定义一个画笔，这个是设置环境色的
        Dim Dian(0) As Dian
        Dim ADian(0) As Point
        Dim DangQianLiCheng As Double
        ' Sampling step along each element, in the same units as the element length.
        DangQianLiCheng = 1
        Dim CurrentXianYuan As XianYuan
        Dim Dian111 As Dian
        Dim I As Integer
        Dim XianYuanCumulativeDistance As Double = 0  '计算线元累积距离

        ' XianYuanCumulativeDistance sums the lengths of the elements already visited, e.g.
        ' lengths 10 and 20 make it 30 by the third element.
        For N = 1 To DongDuanMian.Count
            CurrentXianYuan = DongDuanMian.Item(N)
            With CurrentXianYuan
                .QiDianLiCheng = .QiDianLiCheng + XianYuanCumulativeDistance
                XianYuanCumulativeDistance = XianYuanCumulativeDistance + CurrentXianYuan.XianYuanChang
            End With

            Dim lo As Double = 0
            ' Samples from 0 while still within the length; a length of 2.5 gives samples at 0, 1
            ' and 2, and the end point added below supplies 2.5.
            Do While lo <= CurrentXianYuan.XianYuanChang
                LiSiLiChengPoint = Gaus(CurrentXianYuan.QiDianX, CurrentXianYuan.QiDianY, CurrentXianYuan.QiDianFangWeiHuDu, CurrentXianYuan.XianYuanChang, CurrentXianYuan.QiDianQuLvBanJing, CurrentXianYuan.ZhongDianQulvBanJing, lo)
                ReDim Preserve Dian(I)
                ' The result's y becomes the drawing's horizontal value and its x the vertical
                ' one, the same swap Cal uses for the measured point.
                Dian111.X = LiSiLiChengPoint.y
                Dian111.Y = LiSiLiChengPoint.x
                Dian(I) = Dian111
                ' These bounds only widen here; Cal resets them before calling, so the drawing
                ' fits the current section and point.
                If Dian111.X > MaxX Then MaxX = Dian111.X
                If Dian111.Y > MaxY Then MaxY = Dian111.Y
                If Dian111.X < MinX Then MinX = Dian111.X
                If Dian111.Y < MinY Then MinY = Dian111.Y
                I = I + 1
                lo = lo + DangQianLiCheng
            Loop

            '取最后面的点
            LiSiLiChengPoint = Gaus(CurrentXianYuan.QiDianX, CurrentXianYuan.QiDianY, CurrentXianYuan.QiDianFangWeiHuDu, CurrentXianYuan.XianYuanChang, CurrentXianYuan.QiDianQuLvBanJing, CurrentXianYuan.ZhongDianQulvBanJing, CurrentXianYuan.XianYuanChang)
            ReDim Preserve Dian(I)
            Dian111.X = LiSiLiChengPoint.y
            Dian111.Y = LiSiLiChengPoint.x
            Dian(I) = Dian111
            If Dian111.X > MaxX Then MaxX = Dian111.X
            If Dian111.Y > MaxY Then MaxY = Dian111.Y
            If Dian111.X < MinX Then MinX = Dian111.X
            If Dian111.Y < MinY Then MinY = Dian111.Y
            I = I + 1
        Next

        ' Each axis is scaled on its own so the outline fills the whole area, so its proportions
        ' follow the area rather than the section; a zero spread falls back to 1. Example: X from
        ' -5 to 5 with MaxWidth 400 gives Xscale 40, and X = 0 maps to 200.
        If Math.Abs(MaxX - MinX) <> 0 Then
            Xscale = MaxWidth / (Math.Abs(MaxX - MinX))
        Else
            Xscale = 1
        End If
        If Math.Abs(MaxY - MinY) <> 0 Then
            Yscale = MaxHeight / (Math.Abs(MaxY - MinY))
        Else
            Yscale = 1
        End If

        For M = 0 To I - 1
            ReDim Preserve ADian(M)
            ADian(M).X = Xscale * (Dian(M).X - MinX)
            ' Screen Y grows downward, so heights are flipped: with MaxHeight 300, MinY 10 and
            ' Yscale 30, a height of 15 lands at 300 - 150 = 150.
            ADian(M).Y = MaxHeight - Yscale * (Dian(M).Y - MinY)
        Next
        ' DrawPolygon also joins the last point back to the first; with no elements only the
        ' filled background remains.
        If I <> 0 Then MyGrap.DrawPolygon(MyPen, ADian)

        MyPen.Dispose()
        MyGrap.Dispose()

    End Sub

    Private Sub BtnStartCal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStartCal.Click
        Cal()
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking; the branch follows RdnDanDu, and entering line mode
    ''' enables its fields and calls CurrentWay.UpDate.
    ''' </summary>
    Private Sub RdnJiaoRuXianLu_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdnJiaoRuXianLu.CheckedChanged
        If RdnDanDu.Checked = True Then
            LblDongToXian.Enabled = False
            TBXDongToXian.Enabled = False
            TxtZhuangHao.Enabled = False
            TxtPianJu.Enabled = False
            TxtSeJiGao.Enabled = False
            TxtJuDiBan.Enabled = False
        Else
            LblDongToXian.Enabled = True
            TBXDongToXian.Enabled = True
            TxtZhuangHao.Enabled = True
            TxtPianJu.Enabled = True
            TxtSeJiGao.Enabled = True
            TxtJuDiBan.Enabled = True
            CurrentWay.UpDate()
        End If
    End Sub

    ''' <summary>
    ''' Only disables; RdnJiaoRuXianLu_CheckedChanged turns these back on.
    ''' </summary>
    Private Sub RdnDanDu_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdnDanDu.CheckedChanged
        LblDongToXian.Enabled = False
        TBXDongToXian.Enabled = False
    End Sub

    ''' <summary>
    ''' Appends one comma-separated line per click to CurrentFileName, asking for a file only when
    ''' none is remembered yet.
    ''' </summary>
    Private Sub BtnWriteResults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnWriteResults.Click
        WriteData = ""
        If CurrentFileName = "" Then
            Dim SaveFile_1 As New SaveFileDialog
            SaveFile_1.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
            SaveFile_1.ShowDialog()
            CurrentFileName = SaveFile_1.FileName
        End If
        If CurrentFileName = "" Then
            Exit Sub
        End If
        Using Sw As New StreamWriter(CurrentFileName, True)
            ' Single-point mode writes 8 fields: measured X and Y, the nearest distance, the
            ' upper, lower, left and right distances, and the expansion.
            If RdnDanDu.Checked = True Then
                WriteData = TxtSiCeX.Text & "," & TxtSiCeY.Text & "," & TxtChaoWa.Text & "," & TxtShang.Text & "," & _
                TxtXia.Text & "," & TxtZuo.Text & "," & TxtYou.Text & "," & TXBKuiSouCiDu.Text

            End If
            ' Line mode writes 16 fields, leading with the computed section coordinates rounded to
            ' 4 places, then the same results, the raw X, Y and H, chainage, offset, height above
            ' design, design height and tunnel-to-line distance.
            If RdnJiaoRuXianLu.Checked = True Then
                WriteData = Math.Round(SeCeDianX, 4) & "," & Math.Round(SeCeDianY, 4) & "," & TxtChaoWa.Text & "," & TxtShang.Text & "," & _
                TxtXia.Text & "," & TxtZuo.Text & "," & TxtYou.Text & "," & TXBKuiSouCiDu.Text & "," & TxtSiCeX.Text & "," & _
                TxtSiCeY.Text & "," & TxtSiCeH.Text & "," & TxtZhuangHao.Text & "," & TxtPianJu.Text & "," & TxtJuDiBan.Text & "," & _
                TxtSeJiGao.Text & "," & TBXDongToXian.Text


            End If
            Sw.WriteLine(WriteData)
        End Using
        ' Cal turns this back on, so each result is written once unless it is recalculated.
        BtnWriteResults.Enabled = False
    End Sub

    '点到边的距离（距离左右上下，设计空间中的某一个点到设计断面的最小距离
    Private Function DianDaoBian(ByVal DongDuanMian As XianYuanLineWay, ByVal DianX As Double, ByVal DianY As Double, ByVal XianFangWei As Double) As Double
        '倒序关系,弧度
        Dim CurrXianYuan As XianYuan
        ' Finds the distance from the measured point to the section along direction XianFangWei in
        ' radians, working from the fields SeCeDianX and SeCeDianY and the passed element list. A
        ' positive result means the crossing lies ahead along the direction and a negative one
        ' behind it.
        Dim XianFangWeiSuo() As Double
        Dim FangWeiSuoXianyuan As Double
        Dim ShangBanHuJu As Double
        Dim ShangBanHuJuLi As Double
        Dim BiaoJi As Boolean
        Dim ShangBanHuJuDidiao As Double
        Dim BPiancha As Double
        Dim StruceMax As Double = 9999
        Dim MaxDiao As Double = -9999
        Dim StruceMin As Double = 9999
        Dim MinDiao As Double = -9999
        ' Pol_rad fills elements 0 and 1, which the lines below use as a length and an angle.
        ReDim XianFangWeiSuo(1)
        '第一次倒序，倒序关系,弧度
        For I = 1 To DongDuanMian.Count
            CurrXianYuan = DongDuanMian.Item(I)
            ' Each search starts at mid-element; ShangBanHuJuDidiao is the sideways part of the
            ' vector to the curve point and BPiancha the part along the direction.
            ShangBanHuJu = CurrXianYuan.XianYuanChang / 2
            BiaoJi = False
            ShangBanHuJuLi = 0.0001
            Do
                LiSiLiChengPoint = Gaus(CurrXianYuan.QiDianX, CurrXianYuan.QiDianY, CurrXianYuan.QiDianFangWeiHuDu, CurrXianYuan.XianYuanChang, CurrXianYuan.QiDianQuLvBanJing, CurrXianYuan.ZhongDianQulvBanJing, ShangBanHuJu)
                Pol_rad(LiSiLiChengPoint.x - SeCeDianX, LiSiLiChengPoint.y - SeCeDianY, XianFangWeiSuo)
                ShangBanHuJuDidiao = XianFangWeiSuo(0) * Math.Sin(XianFangWei - XianFangWeiSuo(1))
                ' Within 0.1 of the point the tolerance tightens to 0.000001 so short distances
                ' keep their precision.
                If XianFangWeiSuo(0) < 0.1 Then ShangBanHuJuLi = 0.000001
                BPiancha = XianFangWeiSuo(0) * Math.Cos(XianFangWei - XianFangWeiSuo(1))
                If ShangBanHuJu >= 0 And ShangBanHuJu <= CurrXianYuan.XianYuanChang Then
                    ' Moves the sample by half the sideways miss, e.g. a miss of 0.8 at distance 5
                    ' tries 5.4 next, repeating until the miss is under the tolerance.
                    ShangBanHuJu = ShangBanHuJu + ShangBanHuJuDidiao / 2
                    ' A converged crossing ahead of the point ends the whole search at once with
                    ' that distance.
                    If Math.Abs(ShangBanHuJuDidiao) < ShangBanHuJuLi And BPiancha >= 0 Then
                        BiaoJi = True
                        StruceMin = BPiancha
                        Return StruceMin
                    End If
                Else
                    ' Once the sample leaves the element its start point is used instead: the
                    ' start with the smallest sideways miss, ties within 0.0001 going to the
                    ' shorter along-distance, is kept in MaxDiao, and its along-distance, made
                    ' negative, in MinDiao.
                    Pol_rad(CurrXianYuan.QiDianX - SeCeDianX, CurrXianYuan.QiDianY - SeCeDianY, XianFangWeiSuo)
                    FangWeiSuoXianyuan = XianFangWeiSuo(0) * Math.Sin(XianFangWei - XianFangWeiSuo(1))
                    BiaoJi = False
                    If Math.Abs(Math.Abs(FangWeiSuoXianyuan) - Math.Abs(MaxDiao)) < 0.0001 Or Math.Abs(FangWeiSuoXianyuan) < Math.Abs(MaxDiao) Then
                        If Math.Abs(Math.Abs(FangWeiSuoXianyuan) - Math.Abs(MaxDiao)) < 0.0001 Then
                            If Math.Abs(XianFangWeiSuo(0) * Math.Cos(XianFangWei - XianFangWeiSuo(1))) < Math.Abs(MinDiao) Then
                                MinDiao = -1 * Math.Abs(XianFangWeiSuo(0) * Math.Cos(XianFangWei - XianFangWeiSuo(1)))
                            End If
                        Else
                            MaxDiao = FangWeiSuoXianyuan
                            MinDiao = -1 * Math.Abs(XianFangWeiSuo(0) * Math.Cos(XianFangWei - XianFangWeiSuo(1)))
                        End If
                    End If
                    Exit Do
                End If
            Loop While Math.Abs(ShangBanHuJuDidiao) >= ShangBanHuJuLi
        Next
        ' BiaoJi is only set True just before returning, so reaching here always runs the reverse
        ' search: the direction turns by half a turn and crossings found there are stored
        ' negative, keeping the one nearest the point.
        If BiaoJi = False Then
            XianFangWei = XianFangWei + 3.14159265358979
            For I = 1 To DongDuanMian.Count
                CurrXianYuan = DongDuanMian.Item(I)
                ShangBanHuJu = CurrXianYuan.XianYuanChang / 2
                ShangBanHuJuLi = 0.0001
                Do
                    LiSiLiChengPoint = Gaus(CurrXianYuan.QiDianX, CurrXianYuan.QiDianY, CurrXianYuan.QiDianFangWeiHuDu, CurrXianYuan.XianYuanChang, CurrXianYuan.QiDianQuLvBanJing, CurrXianYuan.ZhongDianQulvBanJing, ShangBanHuJu)
                    Pol_rad(LiSiLiChengPoint.x - SeCeDianX, LiSiLiChengPoint.y - SeCeDianY, XianFangWeiSuo)
                    ShangBanHuJuDidiao = XianFangWeiSuo(0) * Math.Sin(XianFangWei - XianFangWeiSuo(1))
                    If XianFangWeiSuo(0) < 0.1 Then
                        ShangBanHuJuLi = 0.000001
                    End If
                    BPiancha = XianFangWeiSuo(0) * Math.Cos(XianFangWei - XianFangWeiSuo(1))
                    If ShangBanHuJu >= 0 And ShangBanHuJu <= CurrXianYuan.XianYuanChang Then
                        ShangBanHuJu = ShangBanHuJu + ShangBanHuJuDidiao / 2
                        If Math.Abs(ShangBanHuJuDidiao) < ShangBanHuJuLi Then
                            If Math.Abs(BPiancha) < Math.Abs(StruceMin) Then
                                StruceMin = -1 * (Math.Abs(BPiancha))
                            End If
                        End If
                    Else
                        Exit Do
                    End If
                Loop While Math.Abs(ShangBanHuJuDidiao) >= ShangBanHuJuLi
            Next
        End If
        ' StruceMin still at 9999 means no crossing in either direction, so the fallback taken
        ' from element start points is returned.
        If StruceMin = 9999 Then
            Return MinDiao
        Else
            Return StruceMin
        End If
    End Function
    '开始计算
    Private Sub Cal()
        ' Bounds are reset so the redraw below fits only the current section and point.
        MaxX = -99999
        MaxY = -99999
        MinX = 99999
        MinY = 99999
        Dim CurrXianYuan As XianYuan
        Dim DongToXianDistance As Double
        ' The tunnel-to-line distance is read only while its box is visible; empty means 0, and
        ' other non-numeric text stops the calculation.
        If TBXDongToXian.Visible = True Then
            If TBXDongToXian.Text = "" Then
                DongToXianDistance = 0
            ElseIf IsNumeric(TBXDongToXian.Text) = True Then
                DongToXianDistance = CDbl(TBXDongToXian.Text)
            Else
                MsgBox("加入线路时，洞距线的距离需要数值", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
        Else
            DongToXianDistance = 0
        End If

        '计算按里程
        Dim ZhuangHao As Double
        ' Chainage and expansion quietly default to 0 when their boxes are not numeric.
        If IsNumeric(TxtZhuangHao.Text) = True Then
            ZhuangHao = CDbl(TxtZhuangHao.Text)
        Else
            ZhuangHao = 0
        End If
        '计算扩缩
        If IsNumeric(TXBKuiSouCiDu.Text) = True Then
            KuiSuoCiCun = CDbl(TXBKuiSouCiDu.Text)
        Else
            KuiSuoCiCun = 0
        End If
        If Not IsNumeric(TxtSiCeX.Text) Then
            MsgBox("实测X需要数值!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
            TxtSiCeX.Text = ""
            Exit Sub
        End If
        If Not IsNumeric(TxtSiCeY.Text) Then
            MsgBox("实测Y需要数值!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
            TxtSiCeY.Text = ""
            Exit Sub
        End If
        '加在线路的时候采集H坐标，加在洞距线的时候不他坐标是不准的.所以他的值不要
        If RdnJiaoRuXianLu.Checked = True Then
            If Not IsNumeric(TxtSiCeH.Text) Then
                MsgBox("实测H需要数值!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
                TxtSiCeH.Text = ""
                Exit Sub
            End If
        End If

        Dim BanJing As Double
        '计算单点断面的距离
        If RdnDanDu.Checked = True Then
            ' In single-point mode the typed X and Y are taken directly as section coordinates.
            SeCeDianX = CDbl(TxtSiCeX.Text)
            SeCeDianY = CDbl(TxtSiCeY.Text)
        Else
            '计算加入线路的测量点的坐标
            Dim DuanLianCheng As LiChengPoint
            ' In line mode the surveyed point is located on the route through CurrentWay; its
            ' section height becomes measured H less PianJuH and its horizontal value the offset
            ' less the tunnel-to-line distance, and the derived chainage, offset, design height
            ' and height above design are shown back.
            DuanLianCheng = CurrentWay.GetWayLiCheng((TxtSiCeX.Text), (TxtSiCeY.Text), ZhuangHao)
            DuanLianCheng = CurrentWay.GetWayCoordinates(DuanLianCheng, 0, DuanLianCheng.PianJu)      '加入这个之后，就可以把加入线路的点转成单点断面
            SeCeDianX = CDbl(TxtSiCeH.Text) - DuanLianCheng.PianJuH
            SeCeDianY = DuanLianCheng.PianJu - DongToXianDistance
            TxtZhuangHao.Text = Math.Round((CurrentWay.DuanLian.LiChengToZhuangHao(DuanLianCheng.Licheng)), 3)
            TxtPianJu.Text = Math.Round(SeCeDianY, 3)
            TxtSeJiGao.Text = Math.Round(DuanLianCheng.H, 3)
            TxtJuDiBan.Text = Math.Round((CDbl(TxtSiCeH.Text) - DuanLianCheng.H), 3)
        End If

        Dim BPiancha As Double
        Dim Pol(1) As Double
        ' -99999 serves as a large starting magnitude that any real distance replaces.
        Resulte = -99999
        '检测设计断面是否为空
        If DongDuanMian.Count = 0 Then
            MsgBox("还没有输入断面数据，无法计算", MsgBoxStyle.Critical)
            Exit Sub
        End If
        '第一次倒序
        '求BPiancha，把其中的最小值作为输出变量。还有的使计算量的区间半径
        '以上所求出的角度是弧度值
        For I = 1 To DongDuanMian.Count
            ' For each element the search looks for the foot of the perpendicular from the point:
            ' BPiancha is the part of the point's vector lying across RightFaxian, and the
            ' distance moves by half of it until it is under 0.001.
            CurrXianYuan = DongDuanMian.Item(I)
            BanJing = CurrXianYuan.XianYuanChang / 2
            Do
                LiSiLiChengPoint = Gaus(CurrXianYuan.QiDianX, CurrXianYuan.QiDianY, CurrXianYuan.QiDianFangWeiHuDu, CurrXianYuan.XianYuanChang, CurrXianYuan.QiDianQuLvBanJing, CurrXianYuan.ZhongDianQulvBanJing, BanJing)
                Pol_rad(SeCeDianX - LiSiLiChengPoint.x, SeCeDianY - LiSiLiChengPoint.y, Pol)
                BPiancha = Pol(0) * Math.Sin(LiSiLiChengPoint.RightFaxian - Pol(1))
                If BanJing >= 0 And BanJing <= CurrXianYuan.XianYuanChang Then
                    BanJing = BanJing + BPiancha / 2
                Else
                    ' If the search leaves the element, the straight distance to its start point
                    ' is taken, negative, when it is the smallest so far.
                    Pol_rad(SeCeDianX - CurrXianYuan.QiDianX, SeCeDianY - CurrXianYuan.QiDianY, Pol)
                    If Math.Abs(Pol(0)) < Math.Abs(Resulte) Then
                        Resulte = -1 * Pol(0)
                    End If
                    Exit Do
                End If
            Loop While Math.Abs(BPiancha) >= 0.001
            ' The sine here equals the cosine of the angle between the point's direction and
            ' RightFaxian, so a point more than a quarter turn away from RightFaxian gets a
            ' negative distance.
            If Math.Sin(Pol(1) - LiSiLiChengPoint.RightFaxian + 3.14159265358979 / 2) < 0 Then
                Pol(0) = Pol(0) * -1
            End If
            ' Keeps the result with the smallest magnitude across all elements.
            If Math.Abs(Pol(0)) < Math.Abs(Resulte) Then
                Resulte = Pol(0)
            End If
        Next

        ' Expansion is added before classifying: -0.12 with expansion 0.05 gives -0.07, labelled
        ' 超挖; anything above 0 is labelled 欠挖.
        Resulte = Resulte + KuiSuoCiCun
        If Resulte > 0 Then
            Label6.Text = "欠挖"
        Else
            Label6.Text = "超挖"
        End If
        Label6.ForeColor = Color.Red
        TxtChaoWa.Text = Math.Round(Resulte, 3)

        '计算测量点到边的距离
        '计算被测量的边（点到边的距离测量）
        Dim Shang As Double = DianDaoBian(DongDuanMian, SeCeDianX, SeCeDianY, 0)
        Dim You As Double = DianDaoBian(DongDuanMian, SeCeDianX, SeCeDianY, 3.14159265358979 / 2)
        Dim Xia As Double = DianDaoBian(DongDuanMian, SeCeDianX, SeCeDianY, 3.14159265358979)
        Dim Zuo As Double = DianDaoBian(DongDuanMian, SeCeDianX, SeCeDianY, 3 * (3.14159265358979 / 2))
        ' The four calls above use directions of 0, a quarter, a half and three quarters of a turn
        ' and are shown as Shang, You, Xia and Zuo.
        TxtShang.Text = Math.Round(Shang, 3)
        TxtXia.Text = Math.Round(Xia, 3)
        TxtZuo.Text = Math.Round(Zuo, 3)
        TxtYou.Text = Math.Round(You, 3)
        ' The point joins the bounds with the same axis swap as the outline, so the redraw scales
        ' it into view.
        If SeCeDianY > MaxX Then MaxX = SeCeDianY
        If SeCeDianX > MaxY Then MaxY = SeCeDianX
        If SeCeDianY < MinX Then MinX = SeCeDianY
        If SeCeDianX < MinY Then MinY = SeCeDianX
        HuoDuanMian()   '重新画断面图
        '标识出实测点
        Dim ADian(3) As Point
        ' Marks the point as a 2-pixel square around its mapped position, using the scales
        ' HuoDuanMian has just computed.
        ADian(0).X = StartPainX + Xscale * (SeCeDianY - MinX) - 1 '第一点
        ADian(0).Y = MaxHeight - Yscale * (SeCeDianX - MinY) - 1
        ADian(1).X = StartPainX + Xscale * (SeCeDianY - MinX) - 1 '第二点
        ADian(1).Y = MaxHeight - Yscale * (SeCeDianX - MinY) + 1
        ADian(2).X = StartPainX + Xscale * (SeCeDianY - MinX) + 1  '第三点
        ADian(2).Y = MaxHeight - Yscale * (SeCeDianX - MinY) + 1
        ADian(3).X = StartPainX + Xscale * (SeCeDianY - MinX) + 1  '第四点
        ADian(3).Y = MaxHeight - Yscale * (SeCeDianX - MinY) - 1
        Dim MyPen As Pen = New Pen(Color.Red)
        Dim MyGrap As Graphics = Me.CreateGraphics
        MyGrap.DrawPolygon(MyPen, ADian)
        MyPen.Dispose()
        MyGrap.Dispose()
        BtnWriteResults.Enabled = True
    End Sub

    '=============================================================================
    '===========================通信接收数据======================================
    '=============================================================================
    Private Sub MenuOpCom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOpCom.Click
        ' Shows the port dialog modally; confirming a port raises PortOK.
        FrmCurrSetPort.ShowDialog()
    End Sub

    ''' <summary>
    ''' Stores the chosen settings, starts receiving on them through CurrTotalStation, then closes
    ''' the dialog.
    ''' </summary>
    Private Sub FrmCurrSetPort_PortOK(ByVal NeedOpenPortName As PortAtt)
        CurrPortatt = NeedOpenPortName
        CurrTotalStation.RecivePoint(CurrPortatt)
        FrmCurrSetPort.Close()
    End Sub

    Private Sub MenuDuanKaiquanZhanYi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuDuanKaiquanZhanYi.Click

        CurrTotalStation.Close()

    End Sub

    '收到数据时的触发事件
    '连接上仪器触发测量命令时候的处理方法，自动写入数据
    '延迟委托
    Delegate Sub ComDataCal()

    ''' <summary>
    ''' May run off the form's thread; the three boxes are filled first and Invoke waits for each,
    ''' so Cal reads the new values.
    ''' </summary>
    Private Sub CurrTotalStation_GetedCoor() Handles CurrTotalStation.GetedCoor
        SetText(TxtSiCeX, CurrTotalStation.MeasCoordinate.X)
        SetText(TxtSiCeY, CurrTotalStation.MeasCoordinate.Y)
        SetText(TxtSiCeH, CurrTotalStation.MeasCoordinate.H)
        ComStartCal()
    End Sub
    Private Sub ComStartCal()
        ' Re-enters through Invoke when called off the form's thread, because Cal reads and writes
        ' controls.
        If Me.InvokeRequired Then
            Dim CurCal As ComDataCal
            CurCal = AddressOf ComStartCal
            Me.Invoke(CurCal)
        Else
            Cal()
        End If
    End Sub
    Delegate Sub SetTextCallback(ByVal ComTextBox As TextBox, ByVal text As String)
    ''' <summary>
    ''' Sets a box's text, passing through Invoke when called from another thread.
    ''' </summary>
    Private Sub SetText(ByVal ComTextBox As TextBox, ByVal text As String)
        If ComTextBox.InvokeRequired Then
            Dim d As SetTextCallback = AddressOf SetText
            Me.Invoke(d, New Object() {ComTextBox, text})
        Else
            ComTextBox.Text = text
        End If
    End Sub
    '发送测量命令
    Private Sub MenuCeLiang_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuCeLiang.Click, BtnCeLianAndCal.Click

        ' Sends the measurement order; the coordinates come back later through GetedCoor, which
        ' fills the boxes and runs Cal.
        CurrTotalStation.SendOrderToStation()
    End Sub
    Private Sub SuiDong_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Up Then

        End If

        If e.KeyCode = Keys.Down Then

        End If

        If e.KeyCode = Keys.Left Then

        End If

        If e.KeyCode = Keys.Right Then

        End If

        ' Enter sends a measurement order, the same as the measure menu and button.
        If e.KeyCode = Keys.Enter Then

            CurrTotalStation.SendOrderToStation()
        End If
    End Sub
End Class
End Namespace
