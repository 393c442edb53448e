' Saves the current road route to a text file and copies the form's options into the route object
' (CurrentWay). The save menu, the save-as menu and the closing prompt all lead to SaveCurrentWay.
' SaveCurrentWay writes the option states first, then each collection as a count line followed by
' that many comma-separated records. CurrentWay.Name holds the file path, and an empty name means
' the route has no file yet. UpdateJieMian copies the checked options and the validated widths and
' slopes onto CurrentWay and several of its collections, then returns CurrentWay.UpDate.
' NumberInput runs when any of the listed text boxes gets focus and replaces its text with the
' result of InputNum.
Imports System.IO

Namespace 公路计算程序
Partial Public Class FrmGongLuInput
    Inherits System.Windows.Forms.Form

    Public Delegate Sub NeedCheckFaceEventHandler()

#Region " 菜单事件 "
    ''' <summary>
    ''' 保存当前数据
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MenuSaveCurrentData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSaveCurrentData.Click
        ' An empty Name means no file has been chosen yet, so the user is asked for a path before
        ' anything is written.
        If CurrentWay.Name = "" Then
            Dim fs As New SaveFileDialog()
            fs.Filter = "数据文件  (*.Dat)|*.Dat|文本文件  (*.txt)|*.TXT|CSV(逗号分隔)  (*.Csv)|*.csv|所有文件  (*.* )|*.*"
            ' The dialog result is not checked; on cancel FileName is empty, so Name stays empty
            ' and the test below returns without writing.
            fs.ShowDialog()
            CurrentWay.Name = fs.FileName
            If CurrentWay.Name = "" Then Return
            SaveCurrentWay(CurrentWay.Name)
        Else
            ' With a known path the file is overwritten directly, with no dialog and no
            ' confirmation.
            SaveCurrentWay(CurrentWay.Name)
        End If
    End Sub

    ''' <summary>
    ''' 另存当前线路
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MenuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSaveAs.Click
        Dim cs As New SaveFileDialog()
        cs.Filter = "数据文件  (*.Dat)|*.Dat|文本文件  (*.txt)|*.TXT|CSV(逗号分隔)  (*.Csv)|*.csv|所有文件  (*.* )|*.*"
        cs.ShowDialog()
        ' Unlike the plain save, Name is replaced only after a non-empty file name comes back, so
        ' cancelling keeps the previous path.
        Dim filename As String = cs.FileName
        If filename = "" Then Return
        CurrentWay.Name = filename
        SaveCurrentWay(CurrentWay.Name)
    End Sub

    ''' <summary>
    ''' 退出
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuExit.Click
        ' Closing the form raises the Closing event, so the save prompt in FrmGongLuInput_Closing
        ' still runs after this.
        Me.Close()
    End Sub

    ''' <summary>
    ''' 关闭窗口时提示是否保存当前数据
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmGongLuInput_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Style 1 + 0 + 64 means OK/Cancel buttons, first button default and an information icon;
        ' a result of 1 means OK was pressed.
        If CurrentWay.Name = "" Then
            Dim messge As Integer = MsgBox("你还没有保存当前线路！" & vbNewLine & _
                           "要保存：确定" & vbNewLine & _
                           "不保存：取消", 1 + 0 + 64)
            If messge = 1 Then
                Dim cs As New SaveFileDialog()
                cs.Filter = "数据文件  (*.Dat)|*.Dat|文本文件  (*.txt)|*.TXT|CSV(逗号分隔)  (*.Csv)|*.csv|所有文件  (*.* )|*.*"
                cs.ShowDialog()
                Dim filename As String = cs.FileName
                ' Returning here only skips the save. e.Cancel is never set in this handler, so
                ' the form closes whichever button or dialog choice is made.
                If filename = "" Then Return
                CurrentWay.Name = filename
                SaveCurrentWay(CurrentWay.Name)
            End If
        Else
            ' This prompt appears whenever a file name is set; no check is made here for whether
            ' the data actually changed since the last save.
            Dim messge As Integer = MsgBox("你修改了当前线路" & vbNewLine & _
                            "保存修改：确定" & vbNewLine & _
                            "不保存  ：取消", 1 + 0 + 64)
            If messge = 1 Then SaveCurrentWay(CurrentWay.Name)

        End If
    End Sub

    ''' <summary>
    ''' 保存当前线路所有的数据
    ''' </summary>
    ''' <param name="CurrentFileName">[in]文件名</param>
    ''' <remarks></remarks>
    Private Sub SaveCurrentWay(ByVal CurrentFileName As String)
        ' The StreamWriter creates or overwrites the file. The order of the WriteLine calls below
        ' is the file format, so any reader must consume lines in exactly this order and count.
        Using Writer As New StreamWriter(CurrentFileName)
            '写入界面信息 
            Writer.WriteLine(RdnJiaoDianFa.Checked) 'Marker2
            Writer.WriteLine(RdnXianYuanFa.Checked) 'Marker3
            Writer.WriteLine(RdbPingMian.Checked)   'Marker3
            Writer.WriteLine(RdbPinMianZhongXin.Checked)
            Writer.WriteLine(Rdb3D.Checked)
            Writer.WriteLine(RdbLuXianWaTian.Checked)
            Writer.WriteLine(RdnZiDongBianPo.Checked)
            Writer.WriteLine(RdnSouDongBianPo.Checked)
            Writer.WriteLine(RdnXianXingChaoGao.Checked)
            Writer.WriteLine(RdnGaoCiChaoGao.Checked)
            Writer.WriteLine(RdnXianXingJiaoKuan.Checked)   'Marker12
            Writer.WriteLine(RdnGaoCiJiaKuan.Checked)       'marker13
            ' Text box contents are written as typed, so these lines may be empty or non-numeric;
            ' nothing is validated on this path.
            Writer.WriteLine(YaoSuLuMianKuan.Text)          'marker14
            Writer.WriteLine(TxtLuMianKuan.Text)            'marker15
            Writer.WriteLine(YaoSuLuJianKuan.Text)          'marker16
            Writer.WriteLine(TxtLuJianPo.Text)              'marker17
            Writer.WriteLine(RdnZongXingZhuan.Checked)      'marker17
            Writer.WriteLine(RdnNeiBianZhuan.Checked)       'marker18
            Writer.WriteLine(CkbDuanLian.Checked)           'marker19
            '写入当前线路数据
            Writer.WriteLine(CInt(CurrentWay.PingJiaoDian.ChaoGaoGuoDu))             'Marker20
            Writer.WriteLine(CurrentWay.PingJiaoDian.LuMiangKuanDu)
            '写入交点数据
            Writer.WriteLine(CurrentWay.PingJiaoDian.Count)                             'Marker21
            If CurrentWay.PingJiaoDian.Count > 0 Then
                Dim tmpElement As PingJiaoDian
                Dim tmpstring As String
                For i As Long = 1 To CurrentWay.PingJiaoDian.Count
                    tmpElement = CurrentWay.PingJiaoDian(i)
                    With tmpElement
                        ' Ten fields per intersection are joined with commas. Numbers are turned
                        ' into text by & using the current culture, so the reader must split on
                        ' the same separator and parse with the same culture.
                        tmpstring = .ID & "," & _
                                    .JiaoDianHao & "," & _
                                    .ZhuangHao & "," & _
                                    .x & "," & _
                                    .y & "," & _
                                    .Ls1 & "," & _
                                    .Ls2 & "," & _
                                    .R & "," & _
                                    .QuanJiaKuan & "," & _
                                    .ChaoGaoHenPo
                        '写入每一个元素数据
                    End With
                    Writer.WriteLine(tmpstring)
                Next
            End If
            '写入现元数据
            Writer.WriteLine(CurrentWay.XianYuan.Count)                                 'Marker22
            If CurrentWay.XianYuan.Count > 0 Then
                Dim tmpElement As XianYuan
                Dim tmpstring As String
                For i As Long = 1 To CurrentWay.XianYuan.Count
                    tmpElement = CurrentWay.XianYuan(i)
                    With tmpElement
                        ' Each line-element record holds eight fields: ID, start station, start X,
                        ' start Y, start azimuth, start radius, end radius and element length.
                        tmpstring = .ID & "," & _
                                    .QiDianZhuangHao & "," & _
                                    .QiDianX & "," & _
                                    .QiDianY & "," & _
                                    .QiDianFangWeiHuDu & "," & _
                                    .QiDianQuLvBanJing & "," & _
                                    .ZhongDianQulvBanJing & "," & _
                                    .XianYuanChang
                        '写入每一个元素数据
                    End With
                    Writer.WriteLine(tmpstring)
                Next
            End If
            '写入速率点数据
            Writer.WriteLine(CurrentWay.SuJiaoDian.Count)                               'Marker23
            If CurrentWay.SuJiaoDian.Count > 0 Then
                Dim tmpElement As SuQuXian
                Dim tmpstring As String
                For i As Long = 1 To CurrentWay.SuJiaoDian.Count
                    tmpElement = CurrentWay.SuJiaoDian(i)
                    With tmpElement
                        ' Each vertical-curve record holds four fields: ID, station, elevation and
                        ' curve radius.
                        tmpstring = .ID & "," & _
                                    .ZhuangHao & "," & _
                                    .SuJiaoDianGaoCheng & "," & _
                                    .SuQuXianR
                        '写入每一个元素数据
                    End With
                    Writer.WriteLine(tmpstring)
                Next
            End If
            '写入左侧拆高信息
            Writer.WriteLine(CurrentWay.ZuoChaoGao.Count)                                  'Marker24
            If CurrentWay.ZuoChaoGao.Count > 0 Then
                Dim tmpElement As ChaoGaoYuanSu
                For i As Long = 1 To CurrentWay.ZuoChaoGao.Count
                    tmpElement = CurrentWay.ZuoChaoGao(i)
                    With tmpElement
                        ' Left and right superelevation records share one layout: ID, station,
                        ' road width and slope.
                        Dim tmpstring As String = .ID & "," & _
                                    .ZhuangHao & "," & _
                                    .LuMianKuan & "," & _
                                    .LumianPoDu
                        Writer.WriteLine(tmpstring)
                    End With
                Next
            End If
            '写入右侧超高信息
            Writer.WriteLine(CurrentWay.YouChaoGao.Count)                                 'Marker25
            If CurrentWay.YouChaoGao.Count > 0 Then
                Dim tmpElement As ChaoGaoYuanSu
                For i As Long = 1 To CurrentWay.YouChaoGao.Count
                    tmpElement = CurrentWay.YouChaoGao(i)
                    With tmpElement
                        Dim tmpstring As String = .ID & "," & _
                                    .ZhuangHao & "," & _
                                    .LuMianKuan & "," & _
                                    .LumianPoDu
                        Writer.WriteLine(tmpstring)
                    End With
                Next
            End If
            '写入左侧边坡数据
            Writer.WriteLine(CurrentWay.ZuoBianPo.Count)                               'Marker26
            If CurrentWay.ZuoBianPo.Count > 0 Then
                Dim tmpElement As BianPoDuanMian
                For i As Long = 1 To CurrentWay.ZuoBianPo.Count
                    tmpElement = CurrentWay.ZuoBianPo(i)
                    With tmpElement
                        Dim tmpstring As String = .ID & "," & _
                                                  .ZhuangHao & "," & _
                                                  .ShuRuGeShi
                        Writer.WriteLine(tmpstring)
                    End With
                    ' Each section header is followed by its point count, then one
                    ' ID,PingJu,GaoCha line per point.
                    Writer.WriteLine(tmpElement.DuanMianDian.Count)
                    If tmpElement.DuanMianDian.Count > 0 Then
                        Dim tmpstring As String
                        Dim tmpSubElement As DuanMiaoDian
                        For n As Long = 1 To tmpElement.DuanMianDian.Count
                            tmpSubElement = tmpElement.DuanMianDian(n)
                            With tmpSubElement
                                tmpstring = .ID & "," & _
                                            .PingJu & "," & _
                                            .GaoCha
                                Writer.WriteLine(tmpstring)
                            End With
                        Next
                    End If
                Next
            End If
            '写入右侧波坡数据
            Writer.WriteLine(CurrentWay.YouBianPo.Count)                             'Marker27
            If CurrentWay.YouBianPo.Count > 0 Then
                Dim tmpElement As BianPoDuanMian
                For i As Long = 1 To CurrentWay.YouBianPo.Count
                    tmpElement = CurrentWay.YouBianPo(i)
                    With tmpElement
                        Dim tmpstring As String = .ID & "," & _
                                                  .ZhuangHao & "," & _
                                                  .ShuRuGeShi
                        Writer.WriteLine(tmpstring)
                    End With
                    ' The right-hand slope block repeats the left-hand layout exactly, so both
                    ' blocks can be read by the same routine.
                    Writer.WriteLine(tmpElement.DuanMianDian.Count)
                    If tmpElement.DuanMianDian.Count > 0 Then
                        Dim tmpstring As String
                        Dim tmpSubElement As DuanMiaoDian
                        For n As Long = 1 To tmpElement.DuanMianDian.Count
                            tmpSubElement = tmpElement.DuanMianDian(n)
                            With tmpSubElement
                                tmpstring = .ID & "," & _
                                            .PingJu & "," & _
                                            .GaoCha
                                Writer.WriteLine(tmpstring)
                            End With
                        Next
                    End If
                Next
            End If
            '写入断链信息
            Writer.WriteLine(CurrentWay.DuanLian.Count)                               'Marker28
            If CurrentWay.DuanLian.Count > 0 Then
                Dim tmpElement As DuanLian
                Dim tmpString As String
                For i As Long = 1 To CurrentWay.DuanLian.Count
                    tmpElement = CurrentWay.DuanLian(i)
                    With tmpElement
                        tmpString = .ID & "," & _
                                    .LaiZhuangHao & "," & _
                                    .QuZhuangHao
                        Writer.WriteLine(tmpString)
                    End With
                Next
            End If
            ' Closing the writer flushes the file before the confirmation box appears, so the user
            ' is told only after all data is on disk.
            Writer.Close()
            MsgBox("当前线路数据已保存", 0 + 64)
        End Using
    End Sub
#End Region

#Region " 控件事件 "
    ''' <summary>
    ''' 输入文本框只能是正的数
    ''' </summary>
    ''' <param name="sender">控件对象</param>
    ''' <param name="e">参数</param>
    ''' <remarks></remarks>
    Private Sub NumberInput(ByVal sender As Object, ByVal e As EventArgs) Handles TxtQidianX.GotFocus, _
        TxtQidianY.GotFocus, _
        TxtLs1.GotFocus, _
        TxtLs2.GotFocus, _
        TxtR.GotFocus, _
        textLicheng.GotFocus, _
        TxtSuQuXiaR.GotFocus, _
        TxtSuQiDianGaoCheng.GotFocus, _
        TxtSuQiDianLiCheng.GotFocus, _
        TxtPinQuanJiaKuan.GotFocus, _
        TxtPingQuanChaoGao.GotFocus, _
        TxtXianyuanX.GotFocus, _
        TxtXianyuanY.GotFocus, _
        TxtXianyuanQiR.GotFocus, _
        TxtXianYuanZhongR.GotFocus, _
        TxtXianYuanQiDianZhuangHao.GotFocus, _
        TxtXianyuanLs.GotFocus, _
        TxtLuJianPo.GotFocus, _
        YaoSuLuJianKuan.GotFocus, _
        TxtLuMianKuan.GotFocus, _
        YaoSuLuMianKuan.GotFocus, _
        TxtQiDianFangWei.GotFocus, _
        TxtChaoGaoYouPoDu.GotFocus, _
        TxtChaoGaoYouLuKuan.GotFocus, _
        TxtChaoGaoYouLiCheng.GotFocus, _
        TxtChaoGaoZuoPoDu.GotFocus, _
        TxtChaoGaoZuoLuKuan.GotFocus, _
        TxtChaoGaoZuoLiCheng.GotFocus, _
        TxtZuoBianPoLicheng.GotFocus, _
        TxtZuoPoDuanMianPingJu.GotFocus, _
        TxtZuoPoDuanMianGaoCha.GotFocus, _
        TxtYouBianPoLicheng.GotFocus, _
        TxtYouPoDuanMianPingJu.GotFocus, _
        TxtYouPoDuanMianGaoCha.GotFocus, _
        TxtDuanLianLaoZhuangHao.GotFocus, _
        TxtDuanLianQuZhuangHao.GotFocus
        '将输入焦点的是控件的文本转换为数字（如果不是数字) 
        Dim tmpTxtBox As New TextBox
        ' The cast requires the sender to be a TextBox; every event in the Handles list belongs to
        ' a text box.
        tmpTxtBox = CType(sender, TextBox)
        ' InputNum receives the focused box itself, and its return value replaces the box's text
        ' as soon as the box gets focus.
        tmpTxtBox.Text = InputNum(tmpTxtBox)
    End Sub
#End Region

#Region " 更新数据 "
    '''<summary>
    '''更新数据
    '''</summary>
    Private Function UpdateJieMian() As Boolean
        ' The plane method is a two-way choice: anything other than the intersection button
        ' selects the line-element method.
        If RdnJiaoDianFa.Checked Then
            CurrentWay.PinMianFangFa = FangFa.JiaoDian
        Else
            CurrentWay.PinMianFangFa = FangFa.XianYuan
        End If
        ' Exactly one of the three mode flags is set to True for whichever mode button is checked.
        ' If none is checked, the flags keep their earlier values.
        If RdbPingMian.Checked Then
            CurrentWay.PinMianJiSuan = True
            CurrentWay.PinMianAndCenter = False
            CurrentWay.PinMian3D = False
        End If
        If RdbPinMianZhongXin.Checked Then
            CurrentWay.PinMianJiSuan = False
            CurrentWay.PinMianAndCenter = True
            CurrentWay.PinMian3D = False
        End If
        If Rdb3D.Checked Then
            CurrentWay.PinMianJiSuan = False
            CurrentWay.PinMianAndCenter = False
            CurrentWay.PinMian3D = True
            ' Widening, superelevation, rotation and slope settings are applied and validated only
            ' in 3D mode. The other two modes skip straight to CurrentWay.UpDate.
            If RdnXianXingJiaoKuan.Checked Then
                CurrentWay.JiaKuanGuoDu = JiaKuanFangsi.XianXIng
                ' The widening choice goes to the route and to four of its collections; XianYuan
                ' and the superelevation collections keep separate copies that must stay in step.
                CurrentWay.PingJiaoDian.JiaKuanGuoDu = JiaKuanFangsi.XianXIng
                CurrentWay.XianYuan.JiaKuanGuoDu = JiaKuanFangsi.XianXIng
                CurrentWay.ZuoChaoGao.JiaKuanGuoDu = JiaKuanFangsi.XianXIng
                CurrentWay.YouChaoGao.JiaKuanGuoDu = JiaKuanFangsi.XianXIng
            Else
                CurrentWay.JiaKuanGuoDu = JiaKuanFangsi.PaoWuXian
                CurrentWay.PingJiaoDian.JiaKuanGuoDu = JiaKuanFangsi.PaoWuXian
                CurrentWay.XianYuan.JiaKuanGuoDu = JiaKuanFangsi.PaoWuXian
                CurrentWay.ZuoChaoGao.JiaKuanGuoDu = JiaKuanFangsi.PaoWuXian
                CurrentWay.YouChaoGao.JiaKuanGuoDu = JiaKuanFangsi.PaoWuXian
            End If
            If RdnXianXingChaoGao.Checked Then
                CurrentWay.ChaoGaoGuoDu = ChaoGaoFangSi.XianXingChaoGao
                CurrentWay.PingJiaoDian.ChaoGaoGuoDu = ChaoGaoFangSi.XianXingChaoGao
                CurrentWay.XianYuan.ChaoGaoGuoDu = ChaoGaoFangSi.XianXingChaoGao
                CurrentWay.ZuoChaoGao.GuoDuFangShi = ChaoGaoFangSi.XianXingChaoGao
                CurrentWay.YouChaoGao.GuoDuFangShi = ChaoGaoFangSi.XianXingChaoGao
            Else
                CurrentWay.ChaoGaoGuoDu = ChaoGaoFangSi.PaoWuXianChaoGao
                CurrentWay.PingJiaoDian.ChaoGaoGuoDu = ChaoGaoFangSi.PaoWuXianChaoGao
                CurrentWay.XianYuan.ChaoGaoGuoDu = ChaoGaoFangSi.PaoWuXianChaoGao
                CurrentWay.ZuoChaoGao.GuoDuFangShi = ChaoGaoFangSi.PaoWuXianChaoGao
                CurrentWay.YouChaoGao.GuoDuFangShi = ChaoGaoFangSi.PaoWuXianChaoGao
            End If
            ' The rotation axis is set on the route and the intersection collection only.
            If RdnZongXingZhuan.Checked Then
                CurrentWay.XuanZhuanZhou = XuanZhuanFangSi.ZhongXing
                CurrentWay.PingJiaoDian.XuanZhuanZhou = XuanZhuanFangSi.ZhongXing
            Else
                CurrentWay.XuanZhuanZhou = XuanZhuanFangSi.NenBian
                CurrentWay.PingJiaoDian.XuanZhuanZhou = XuanZhuanFangSi.NenBian
            End If
            ' With manual slope, road width and crown slope are not read from the form. The values
            ' already on CurrentWay are still copied to the collections further down.
            If RdnSouDongBianPo.Checked Then
                CurrentWay.CaoGaoJiSuanFangSi = JiSuanFangSi.SouDong
            Else
                CurrentWay.CaoGaoJiSuanFangSi = JiSuanFangSi.ZhiDong
                If Not IsNumeric(YaoSuLuMianKuan.Text) Then
                    MsgBox("请指定路面的全宽!", 48, "类型错误")
                    ' On invalid input the box is cleared and False is returned before
                    ' CurrentWay.UpDate runs. The method, mode and transition settings assigned
                    ' above stay applied.
                    YaoSuLuMianKuan.Text = ""
                    Return False
                End If
                ' Road width must be strictly positive, so "0" is rejected. The crown-slope check
                ' below uses < 0, so a slope of 0 is accepted.
                If CDbl(YaoSuLuMianKuan.Text) <= 0 Then
                    MsgBox("路面的全宽要大于0!", 48, "类型错误")
                    YaoSuLuMianKuan.Text = ""
                    Return False
                End If
                If Not IsNumeric(TxtLuMianKuan.Text) Then
                    MsgBox("请指定路拱横坡!", 48, "类型错误")
                    TxtLuMianKuan.Text = ""
                    Return False
                End If
                If CDbl(TxtLuMianKuan.Text) < 0 Then
                    MsgBox("路拱横坡要大于0!", 48, "类型错误")
                    TxtLuMianKuan.Text = ""
                    Return False
                End If
                CurrentWay.LuMiangKuanDu = CDbl(YaoSuLuMianKuan.Text)
                CurrentWay.LuMianHenPo = CDbl(TxtLuMianKuan.Text)
            End If
            If Not IsNumeric(YaoSuLuJianKuan.Text) Then
                MsgBox("请指定路肩宽!", 48, "类型错误")
                YaoSuLuJianKuan.Text = ""
                Return False
            End If
            ' Shoulder width and shoulder slope accept zero. For example, "0" passes and "-0.5" is
            ' rejected.
            If CDbl(YaoSuLuJianKuan.Text) < 0 Then
                MsgBox("路肩宽要大于等于0!", 48, "类型错误")
                YaoSuLuJianKuan.Text = ""
                Return False
            End If
            If Not IsNumeric(TxtLuJianPo.Text) Then
                MsgBox("请指定路肩横坡!", 48, "类型错误")
                TxtLuJianPo.Text = ""
                Return False
            End If
            If CDbl(TxtLuJianPo.Text) < 0 Then
                MsgBox("路面肩坡要大于等于0!", 48, "类型错误")
                TxtLuJianPo.Text = ""
                Return False
            End If
            ' The widths and slopes are copied to the intersection and line-element collections,
            ' but not to the left or right superelevation collections.
            CurrentWay.PingJiaoDian.LuMiangKuanDu = CurrentWay.LuMiangKuanDu
            CurrentWay.PingJiaoDian.LuMianHenPo = CurrentWay.LuMianHenPo
            CurrentWay.XianYuan.LuMiangKuanDu = CurrentWay.LuMiangKuanDu
            CurrentWay.XianYuan.LuMianHenPo = CurrentWay.LuMianHenPo
            ' The shoulder values are converted again from the text boxes for each target; the
            ' earlier IsNumeric checks make each CDbl succeed.
            CurrentWay.LuJianKuan = CDbl(YaoSuLuJianKuan.Text)
            CurrentWay.LuJianHenPo = CDbl(TxtLuJianPo.Text)
            CurrentWay.PingJiaoDian.LuJianKuan = CDbl(YaoSuLuJianKuan.Text)
            CurrentWay.PingJiaoDian.LuJianHenPo = CDbl(TxtLuJianPo.Text)
            CurrentWay.XianYuan.LuJianKuan = CDbl(YaoSuLuJianKuan.Text)
            CurrentWay.XianYuan.LuJianHenPo = CDbl(TxtLuJianPo.Text)

        End If
        ' The function returns the result of CurrentWay.UpDate, which runs only after every check
        ' for the chosen mode has passed.
        Return CurrentWay.UpDate
    End Function
    '''<summary>
    '''更新线路高程
    '''</summary>
    Private Sub UpdateHighWay()
    End Sub
#End Region

End Class
End Namespace
