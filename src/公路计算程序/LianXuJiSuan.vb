' Lets the user compute road points at a fixed interval between two stake numbers, view them, and
' export them as comma-separated text. The start button checks the inputs and converts both stakes
' to mileage through CurrentWay.DuanLian. It then steps the mileage in either direction, stores
' each point returned by CurrentWay.GetWayCoordinates in OutColl, and lists its stake in CmbDian
' in the same order. The four list buttons move column names between LstTO and LstBack. Export
' reads OutColl and writes the columns in LstBack order, so a calculation must run before writing.
Namespace 公路计算程序
Public Class LianXuJiSuan

    ''' <summary>
    ''' OutColl is a 1-based VB Collection holding the points of the last calculation. It is cleared
    ''' at each start and read by both the export and the CmbDian handler.
    ''' </summary>
    Dim OutDian As LiChengPoint, OutColl As New Collection
    Private Structure SelectedItem
        Dim ItmeName As String
        Dim ItemIdex As Long
    End Structure
    ''' <summary>
    ''' Holds the eight column names as they stood in LstTO when the form was built, so export can
    ''' recognise a column by its text whichever list it is in now.
    ''' </summary>
    Dim SelectName(7) As SelectedItem
    Public Sub New()
        ' 此调用是Windows窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Label5.Left = 123
        Label5.Top = 33
        Dim icnt As Long

        ' Copies the first eight designer items of LstTO before the user can move any of them.
        ' LstTO must hold at least eight items at this point.
        For icnt = 0 To 7
            Dim Str As String
            Str = CType(LstTO.Items(icnt), String)
            SelectName(icnt).ItmeName = Str
            SelectName(icnt).ItemIdex = icnt
        Next
        ' Pre-fills the stake range with the whole route of CurrentWay.
        TextQiDianZhuangHao.Text = CurrentWay.QiZhuangHao
        TxtZhongDianZhongHao.Text = CurrentWay.ZhongZhuangHao
    End Sub

    Private Sub BtnDanXuanTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDanXuanTo.Click
        If LstTO.SelectedIndex <> -1 Then
            LstBack.Items.Add(LstTO.SelectedItem)
            LstTO.Items.Remove(LstTO.SelectedItem)
        End If
    End Sub
    Private Sub BtnDanXuanBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDanXuanBack.Click
        If LstBack.SelectedIndex <> -1 Then
            LstTO.Items.Add(LstBack.SelectedItem)
            LstBack.Items.Remove(LstBack.SelectedItem)
        End If
    End Sub
    Private Sub BtnAllTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAllTo.Click
        Dim i As Long
        ' Copies every item first, then removes from the last index down, so removing one item
        ' never shifts the index of the next one to remove.
        For i = 0 To LstTO.Items.Count - 1
            LstBack.Items.Add(LstTO.Items(i))
        Next
        Do While LstTO.Items.Count <> 0
            LstTO.Items.Remove(LstTO.Items(LstTO.Items.Count - 1))
        Loop
    End Sub
    Private Sub BtnAllBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAllBack.Click
        Dim i As Long
        ' Same copy-then-remove-from-the-end pattern as BtnAllTo, in the other direction.
        For i = 0 To LstBack.Items.Count - 1
            LstTO.Items.Add(LstBack.Items(i))
        Next
        Do While LstBack.Items.Count <> 0
            LstBack.Items.Remove(LstBack.Items(LstBack.Items.Count - 1))
        Loop
    End Sub
    Private Sub BtnWriteToFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWriteToFile.Click
        Dim STRWrite As String = ""
        Dim FileName, Title As String
        Dim i As Long
        Title = "序号,"
        OutDian = New LiChengPoint
        i = 1
        ' An empty OutColl means no calculation has run since the form opened, or the last one
        ' produced no points.
        If OutColl.Count = 0 Then
            MsgBox("无可以输出的数据，请先开始计算完成后再操作")
            Exit Sub
        End If
        Dim DlgWay As New SaveFileDialog
        DlgWay.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        DlgWay.ShowDialog()
        FileName = DlgWay.FileName
        ' FileName stays empty when the dialog is cancelled.
        If FileName = "" Then Exit Sub
        Using OutFile As New IO.StreamWriter(FileName)
            For Each OutDian In OutColl
                ' With no columns chosen, every row uses the fixed layout of number, stake, X, Y
                ' and elevation.
                If LstBack.Items.Count = 0 Then
                    With OutDian
                        Title = "序号,桩号,X,Y,H"
                        STRWrite = i & "," & CurrentWay.DuanLian.LiChengToZhuangHao(.Licheng) & "," & .x & "," & .y & "," & .PianJuH
                    End With
                Else
                    Dim j As Long
                    ' Columns are written in the order they appear in LstBack. Each case appends
                    ' its header label and value, each followed by a comma.
                    For j = 0 To LstBack.Items.Count - 1
                        With OutDian
                            Select Case LstBack.Items(j)
                                Case SelectName(0).ItmeName
                                    Title = Title & "桩号,"
                                    STRWrite = STRWrite & CurrentWay.DuanLian.LiChengToZhuangHao(.Licheng) & ","
                                Case SelectName(1).ItmeName
                                    Title = Title & "X,"
                                    STRWrite = STRWrite & .x & ","
                                Case SelectName(2).ItmeName
                                    Title = Title & "Y,"
                                    STRWrite = STRWrite & .y & ","
                                Case SelectName(3).ItmeName
                                    Title = Title & "高程,"
                                    STRWrite = STRWrite & .PianJuH & ","
                                Case SelectName(4).ItmeName
                                    Title = Title & "距中心,"
                                    STRWrite = STRWrite & .PianJu & ","
                                Case SelectName(5).ItmeName
                                    ' The position column writes text for the curve part holding
                                    ' the point; any other WeiZhi value is written as a straight
                                    ' line.
                                    Select Case OutDian.WeiZhi
                                        Case LocationOfWay.DiYiHuanQu
                                            STRWrite = STRWrite & "第一缓和曲线上"
                                        Case LocationOfWay.YuanQuXian
                                            STRWrite = STRWrite & "圆曲线上"
                                        Case LocationOfWay.DiErHuanQu
                                            STRWrite = STRWrite & "第二缓和曲线上"
                                        Case Else
                                            STRWrite = STRWrite & "直线上"
                                    End Select
                                    Title = Title & " 点定位,"
                                    STRWrite = STRWrite & ","
                                Case SelectName(6).ItmeName
                                    Title = Title & "左加宽,"
                                    STRWrite = STRWrite & .ZuoJiaKuan & ","
                                Case SelectName(7).ItmeName
                                    Title = Title & "右加宽,"
                                    STRWrite = STRWrite & .YouJiaKuan & ","
                            End Select
                        End With
                    Next
                    ' Drops the trailing comma and prefixes the row number. For example, LstBack =
                    ' [X, Y] gives header "序号,X,Y" and row "1,x,y".
                    Title = Strings.Left(Title, Len(Title) - 1)
                    STRWrite = Strings.Left(STRWrite, Len(STRWrite) - 1)

                    STRWrite = i & "," & STRWrite
                End If
                ' The header is written only once, before the first row.
                If i = 1 Then
                    OutFile.WriteLine(Title)
                End If
                i = i + 1
                OutFile.WriteLine(STRWrite)
                ' Reset because the chosen-columns branch appends to STRWrite instead of assigning
                ' it.
                STRWrite = ""
            Next
            OutFile.Close()
            MsgBox("数据写入成功", vbInformation)
        End Using

    End Sub
    Private Sub BtnStartCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStartCal.Click

        If IsNumeric(TxtJiSuanQiZhuangHao.Text) = False Then
            MsgBox("开始桩号需要数值!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
            TxtJiSuanQiZhuangHao.Text = ""
            Exit Sub
        End If
        If IsNumeric(TxtPianJu.Text) = False Then
            MsgBox("偏距需要数值!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
            TxtPianJu.Text = ""
            Exit Sub
        End If
        If IsNumeric(TxtJiSuanZongDianLICHeng.Text) = False Then
            MsgBox("终点桩号需要数值!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
            TxtJiSuanZongDianLICHeng.Text = ""
            Exit Sub
        End If
        If IsNumeric(TxtJianJu.Text) = False Then
            MsgBox("偏距需要数值!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "类型错误")
            TxtJianJu.Text = ""
            Exit Sub
        End If
        ' A zero interval would never advance DTemp, so the loop below could not reach the end
        ' stake.
        If Math.Abs(CType(TxtJianJu.Text, Double)) = 0 Then
            MsgBox("间距为0，不可能计算到结束桩号，请重新输入", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Both stakes are checked as raw stake numbers against the route's range before they are
        ' converted to mileage.
        If CType(TxtJiSuanQiZhuangHao.Text, Double) < CurrentWay.QiZhuangHao Or CType(TxtJiSuanQiZhuangHao.Text, Double) > CurrentWay.ZhongZhuangHao Then
            MsgBox("计算桩号不在线路范围内", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If CType(TxtJiSuanZongDianLICHeng.Text, Double) < CurrentWay.QiZhuangHao Or CType(TxtJiSuanZongDianLICHeng.Text, Double) > CurrentWay.ZhongZhuangHao Then
            MsgBox("计算桩号不在线路范围内", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim QiLC, ZhongDianLiChneg, Lidistant, dPianJu As Double
        Dim icnt As Long
        QiLC = CurrentWay.DuanLian.ZhuangHaoToLiCheng(CType(TxtJiSuanQiZhuangHao.Text, Double), "平曲线")
        ZhongDianLiChneg = CurrentWay.DuanLian.ZhuangHaoToLiCheng(CType(TxtJiSuanZongDianLICHeng.Text, Double), "平曲线")
        ' The interval's sign is dropped; the direction comes only from comparing the start and
        ' end mileage.
        Lidistant = Math.Abs(CType(TxtJianJu.Text, Double))
        dPianJu = CType(TxtPianJu.Text, Double)
        icnt = 1
        OutColl.Clear()
        CmbDian.Items.Clear()
        POBJingDu.Visible = True
        Dim DTemp As Double
        ' Ascending case. The progress bar spans the mileage itself, truncated by CInt.
        If QiLC <= ZhongDianLiChneg Then
            DTemp = QiLC
            POBJingDu.Maximum = CInt(ZhongDianLiChneg)
            POBJingDu.Minimum = CInt(QiLC)
            ' Stops once DTemp passes the end, so the end point is included only on an exact
            ' multiple. For example, start 100, end 130 and interval 20 give 100 and 120; 140
            ' exceeds 130 and stops the loop.
            Do While Not (DTemp > ZhongDianLiChneg)
                POBJingDu.Value = CInt(DTemp)
                OutDian = New LiChengPoint
                OutDian.Licheng = DTemp
                OutDian.PianJu = dPianJu
                ' Each point carries its mileage and offset, and the returned object replaces
                ' OutDian before it is stored.
                OutDian = CurrentWay.GetWayCoordinates(OutDian, 1.570796326794895, dPianJu)
                OutColl.Add(OutDian)
                CmbDian.Text = CurrentWay.DuanLian.LiChengToZhuangHao(OutDian.Licheng)
                CmbDian.Items.Add(CurrentWay.DuanLian.LiChengToZhuangHao(OutDian.Licheng))
                icnt = icnt + 1
                DTemp = DTemp + Lidistant
            Loop
        Else
            DTemp = QiLC
            ' Descending case. The progress is measured as the distance already covered from QiLC,
            ' so the bar runs from 0 up to the total length.
            POBJingDu.Maximum = CInt(QiLC - ZhongDianLiChneg)
            POBJingDu.Minimum = 0
            Do While Not (DTemp < ZhongDianLiChneg)
                POBJingDu.Value = CInt(QiLC - DTemp)
                OutDian = New LiChengPoint
                OutDian.Licheng = DTemp
                OutDian.PianJu = dPianJu
                OutDian = CurrentWay.GetWayCoordinates(OutDian, 1.570796326794895, dPianJu)
                OutColl.Add(OutDian)
                CmbDian.Text = CurrentWay.DuanLian.LiChengToZhuangHao(OutDian.Licheng)
                CmbDian.Items.Add(CurrentWay.DuanLian.LiChengToZhuangHao(OutDian.Licheng))
                icnt = icnt + 1
                DTemp = DTemp - Lidistant
            Loop
        End If
        POBJingDu.Visible = False
        ' Selecting the first stake fires SelectedIndexChanged, which fills the coordinate boxes
        ' for that point.
        If CmbDian.Items.Count <> 0 Then CmbDian.SelectedIndex = 0

    End Sub
    Private Sub CmbDian_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDian.SelectedIndexChanged
        Dim TempPoint As New LiChengPoint
        Dim itemp As Long
        Dim Licheng As Double
        Licheng = CType(CmbDian.SelectedValue, Double)
        itemp = CmbDian.SelectedIndex + 1
        ' CmbDian and OutColl were filled in the same order, but OutColl is 1-based. Combo index 0
        ' maps to collection item 1.
        TempPoint = OutColl(itemp)
        ' Shows x, y and H rounded to four decimals.
        TxtToolXP.Text = Math.Round(TempPoint.x, 4)
        TxtToolYP.Text = Math.Round(TempPoint.y, 4)
        TxtToolXH.Text = Math.Round(TempPoint.H, 4)
    End Sub
    Private Sub NumberInput(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtJiSuanQiZhuangHao.GotFocus, TxtPianJu.GotFocus, TxtJianJu.GotFocus, TxtJiSuanZongDianLICHeng.GotFocus
        Dim txt As New TextBox
        txt = CType(sender, TextBox)
        ' On focus, each of the four numeric boxes gets the value InputNum returns for it.
        txt.Text = InputNum(txt)
    End Sub
    Private Sub BtnNextZhuangHao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNextZhuangHao.Click
        ' Advances only when the selection is not already on the last stake. Changing
        ' SelectedIndex runs CmbDian_SelectedIndexChanged and refreshes the coordinates.
        If CmbDian.Items.Count <> 0 And CmbDian.SelectedIndex < CmbDian.Items.Count - 1 Then
            CmbDian.SelectedIndex = CmbDian.SelectedIndex + 1
        End If
    End Sub
End Class
End Namespace
