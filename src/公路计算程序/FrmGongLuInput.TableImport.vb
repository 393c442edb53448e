' Imports road alignment data from comma-separated text files into the road held by
' MainProgram.CurrentWay, and keeps this form's sequence combo boxes and entry fields in step with
' what was loaded. Each import handler shows an open-file dialog and reads a first line holding a
' record count. It clears the target collection only when that count is positive, then parses that
' many comma-separated lines into new objects and appends them. A parse failure reports the
' 1-based file line number and leaves the handler, keeping any records already added, and the
' Finally block disposes the reader on each exit. The new-road menu empties the current road and
' calls ReSet.
Namespace 公路计算程序
Partial Public Class FrmGongLuInput
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "菜单过程"

    ''' <summary>
    ''' Loads XianYuan records, eight fields per line in the order assigned below. After each record
    ''' it fills the entry fields with that element's computed end point as the start of the next
    ''' element.
    ''' </summary>
    Private Sub MnuXianYuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXianYuan.Click

        Dim sReadFileName As String = ""
        Dim Xuanze As New System.Windows.Forms.OpenFileDialog()
        Dim i As Long
        Dim lngReadVariant As Long
        Dim sReadString As String
        Dim arrData() As String
        Dim j As Long

        Xuanze.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        Xuanze.ShowDialog()
        sReadFileName = Xuanze.FileName
        ' Cancelling the dialog leaves FileName empty, so no file is opened.
        If sReadFileName = "" Then
            MsgBox("没有读取到任何数据")
            Exit Sub
        End If
        Dim sr As System.IO.StreamReader = New System.IO.StreamReader(sReadFileName)

        Try

            j += 1 '行号
            Try
                lngReadVariant = CLng(sr.ReadLine()) '文件中共有多少个变量
            Catch exp As Exception
                MsgBox("文件中第" & CStr(j) & "行格式有错")
                Exit Sub
            End Try

            ' A zero or negative count leaves the existing elements untouched and still shows the
            ' success message.
            If lngReadVariant > 0 Then '如果不是空文件
                MainProgram.CurrentWay.XianYuan.Clear() '清空前面的所有定线线元数据
                ' Restarts the counter that the combo-box steps below compare against the selected
                ' sequence number.
                lngTotalXianYuan = 1 '初始化为1
                For i = 1 To lngReadVariant
                    '检查读入每一行的格式
                    Dim newXianYuan As XianYuan
                    newXianYuan = New XianYuan
                    sReadString = sr.ReadLine
                    ' Split replaces the ReDim array, so a line with fewer than eight fields
                    ' raises an index error inside the Try and is reported as a format error.
                    ReDim arrData(7)
                    arrData = Split(sReadString, ",", -1, CompareMethod.Text)
                    j += 1 '行号
                    Try
                        With newXianYuan
                            .ID = arrData(0)
                            .QiDianZhuangHao = CDbl(arrData(1))
                            .QiDianX = arrData(2)
                            .QiDianY = arrData(3)
                            .QiDianFangWeiHuDu = arrData(4)
                            .QiDianQuLvBanJing = arrData(5)
                            .ZhongDianQulvBanJing = arrData(6)
                            .XianYuanChang = arrData(7)
                        End With
                    Catch ex As Exception
                        ' Exiting here keeps the records already added in the collection, and the
                        ' Finally block still disposes the reader.
                        MsgBox("文件中第" & CStr(j) & "行格式有错")
                        Exit Sub
                    End Try
                    MainProgram.CurrentWay.XianYuan.Add(newXianYuan)
                    '进行设置
                    If CLng(Me.CmbXianYuanXuHao.Text) = lngTotalXianYuan Then
                        Me.CmbXianYuanXuHao.Items.Add(Me.CmbXianYuanXuHao.Items.Count + 1)
                        lngTotalXianYuan += 1
                        ' The element's own length is passed as the distance, so the result is the
                        ' point at the element's end, and the station shown is the start station
                        ' plus the length.
                        LiSiLiChengPoint = Calculate.Gaus(newXianYuan.QiDianX, newXianYuan.QiDianY, newXianYuan.QiDianFangWeiHuDu, newXianYuan.XianYuanChang, newXianYuan.QiDianQuLvBanJing, newXianYuan.ZhongDianQulvBanJing, newXianYuan.XianYuanChang)
                        TxtXianYuanQiDianZhuangHao.Text = newXianYuan.QiDianZhuangHao + newXianYuan.XianYuanChang
                        ' Subtracts π/2 from RightFaxian before converting to degrees for display.
                        TxtQiDianFangWei.Text = Calculate.RadToDeg(LiSiLiChengPoint.RightFaxian - 1.570796326794895) '转换成角度
                        TxtXianyuanX.Text = LiSiLiChengPoint.x
                        TxtXianyuanY.Text = LiSiLiChengPoint.y
                        TxtXianyuanQiR.Text = newXianYuan.ZhongDianQulvBanJing
                    End If
                    ' This is true right after the block above (selected 1, counter 2), so the
                    ' combo moves to 2 and the same fields are recomputed. Each record therefore
                    ' adds one item and advances the selection by one.
                    If CLng(Me.CmbXianYuanXuHao.Text) = lngTotalXianYuan - 1 Then
                        Me.CmbXianYuanXuHao.Text = CInt(Me.CmbXianYuanXuHao.Text) + 1
                        LiSiLiChengPoint = Calculate.Gaus(newXianYuan.QiDianX, newXianYuan.QiDianY, newXianYuan.QiDianFangWeiHuDu, newXianYuan.XianYuanChang, newXianYuan.QiDianQuLvBanJing, newXianYuan.ZhongDianQulvBanJing, newXianYuan.XianYuanChang)
                        TxtXianYuanQiDianZhuangHao.Text = newXianYuan.QiDianZhuangHao + newXianYuan.XianYuanChang
                        TxtQiDianFangWei.Text = Calculate.RadToDeg(LiSiLiChengPoint.RightFaxian - 1.570796326794895) '转换成角度
                        TxtXianyuanX.Text = LiSiLiChengPoint.x
                        TxtXianyuanY.Text = LiSiLiChengPoint.y
                        TxtXianyuanQiR.Text = newXianYuan.ZhongDianQulvBanJing
                    End If
                    ' Only when the selection lags the counter by two or more does it jump to the
                    ' record's ID plus one.
                    If CLng(Me.CmbXianYuanXuHao.Text) <= lngTotalXianYuan - 2 Then
                        Me.CmbXianYuanXuHao.Text = newXianYuan.ID + 1
                    End If
                Next
            End If
            ' The reader is closed here and disposed again in Finally; disposing a closed
            ' StreamReader does nothing more.
            sr.Close()
            MsgBox("当前文件中数据已读出", MsgBoxStyle.Information)
        Finally
            If Not sr Is Nothing Then
                CType(sr, System.IDisposable).Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Loads SuQuXian records, four fields per line in the order assigned below. When the count is
    ''' positive they replace CurrentWay.SuJiaoDian.
    ''' </summary>
    Private Sub MnuSuJiaoDian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSuJiaoDian.Click
        Dim sReadFileName As String = ""
        Dim Xuanze As New System.Windows.Forms.OpenFileDialog()
        Dim i As Long
        Dim lngReadVariant As Long
        Dim sReadString As String
        Dim arrData() As String
        Dim j As Long

        Xuanze.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        Xuanze.ShowDialog()
        sReadFileName = Xuanze.FileName

        If sReadFileName = "" Then
            MsgBox("没有读取到任何数据")
            Exit Sub
        End If

        Dim sr As System.IO.StreamReader = New System.IO.StreamReader(sReadFileName)

        Try

            j += 1 '行号
            Try
                lngReadVariant = CLng(sr.ReadLine()) '文件中共有多少个变量
            Catch exp As Exception
                MsgBox("文件中第" & CStr(j) & "行格式有错")
                Exit Sub
            End Try

            If lngReadVariant > 0 Then '如果不是空文件
                MainProgram.CurrentWay.SuJiaoDian.Clear()
                lngTotalSuJiaoDian = 1 '初始化为1
                For i = 1 To lngReadVariant
                    '检查读入每一行的格式
                    Dim newSuJiaoDian As SuQuXian
                    newSuJiaoDian = New SuQuXian
                    sReadString = sr.ReadLine
                    ReDim arrData(3)
                    ' A line with fewer than four fields fails inside the Try and is reported by
                    ' its line number.
                    arrData = Split(sReadString, ",", -1, CompareMethod.Text)
                    j += 1 '行号
                    Try
                        With newSuJiaoDian
                            .ID = arrData(0)
                            .ZhuangHao = arrData(1)
                            .SuJiaoDianGaoCheng = arrData(2)
                            .SuQuXianR = arrData(3)
                        End With
                    Catch ex As Exception
                        MsgBox("文件中第" & CStr(j) & "行格式有错")
                        Exit Sub
                    End Try
                    '进行设置
                    If CInt(Me.cmbSujiaoDianXuHao.Text) = lngTotalSuJiaoDian Then
                        Me.cmbSujiaoDianXuHao.Items.Add(Me.cmbSujiaoDianXuHao.Items.Count + 1) '增加一个新的序列号
                        lngTotalSuJiaoDian += 1
                    End If
                    MainProgram.CurrentWay.SuJiaoDian.Add(newSuJiaoDian)
                    Me.cmbSujiaoDianXuHao.Text = CInt(Me.cmbSujiaoDianXuHao.Text) + 1
                Next
            End If
            sr.Close()
            MsgBox("当前文件中数据已读出", MsgBoxStyle.Information)
        Finally
            If Not sr Is Nothing Then
                CType(sr, System.IDisposable).Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' One file holds two sections, each a count line followed by four-field records: first
    ''' ZuoChaoGao, then YouChaoGao.
    ''' </summary>
    Private Sub MnuChaoGao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuChaoGao.Click
        Dim Xuanze As New System.Windows.Forms.OpenFileDialog()
        Dim sReadFileName As String = ""
        Dim i As Long
        Dim lngReadVariant As Long
        Dim sReadString As String
        Dim arrData() As String
        Dim j As Long

        Xuanze.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        Xuanze.ShowDialog()
        sReadFileName = Xuanze.FileName
        If sReadFileName = "" Then
            MsgBox("没有读取到任何数据")
            Exit Sub
        End If

        Dim newChaoGao As ChaoGaoYuanSu
        Dim sr As System.IO.StreamReader = New System.IO.StreamReader(sReadFileName)

        Try
            j += 1 '行号
            Try
                lngReadVariant = CLng(sr.ReadLine()) '文件中共有多少个变量
            Catch ex As Exception
                MsgBox("文件中第" & CStr(j) & "行格式有错")
                Exit Sub
            End Try

            ' If the first count is zero or negative, its section is skipped and the next line is
            ' read at once as the second count.
            If lngReadVariant > 0 Then '如果不是空文件
                MainProgram.CurrentWay.ZuoChaoGao.Clear()
                lngtotalZuoChaoGao = 1 '初始化为1
                For i = 1 To lngReadVariant
                    newChaoGao = New ChaoGaoYuanSu
                    sReadString = sr.ReadLine
                    ReDim arrData(3)
                    arrData = Split(sReadString, ",", -1, CompareMethod.Text)
                    j += 1 '行号
                    Try
                        With newChaoGao
                            .ID = arrData(0)
                            .ZhuangHao = arrData(1)
                            .LuMianKuan = arrData(2)
                            .LumianPoDu = arrData(3)
                        End With
                    Catch ex As Exception
                        MsgBox("文件中第" & CStr(j) & "行格式有错")
                        Exit Sub
                    End Try
                    '进行设置
                    If CInt(Me.CmbChaoGaoZuo.Text) = lngtotalZuoChaoGao Then
                        Me.CmbChaoGaoZuo.Items.Add(Me.CmbChaoGaoZuo.Items.Count + 1) '增加一个新的序列号
                        lngtotalZuoChaoGao += 1
                    End If
                    ' The transition mode comes from the radio button and is rewritten on every
                    ' record, so the whole collection gets the button's current setting.
                    If Me.RdnXianXingChaoGao.Checked Then
                        MainProgram.CurrentWay.ZuoChaoGao.GuoDuFangShi = ChaoGaoFangSi.XianXingChaoGao
                    Else
                        MainProgram.CurrentWay.ZuoChaoGao.GuoDuFangShi = ChaoGaoFangSi.PaoWuXianChaoGao
                    End If
                    MainProgram.CurrentWay.ZuoChaoGao.Add(newChaoGao)
                    Me.CmbChaoGaoZuo.Text = CInt(Me.CmbChaoGaoZuo.Text) + 1
                Next
            End If
            ' j carries on from the first section, so an error on the second count line reports
            ' its real file line number.
            j += 1 '行号
            Try
                lngReadVariant = CLng(sr.ReadLine()) '文件中共有多少个变量
            Catch ex As Exception
                MsgBox("文件中第" & CStr(j) & "行格式有错")
                Exit Sub
            End Try

            If lngReadVariant > 0 Then '如果不是空文件
                MainProgram.CurrentWay.YouChaoGao.Clear()
                lngtotalYouChaoGao = 1 '初始化为1
                For i = 1 To lngReadVariant
                    '检查读入每一行的格式
                    newChaoGao = New ChaoGaoYuanSu
                    sReadString = sr.ReadLine
                    ReDim arrData(3)
                    arrData = Split(sReadString, ",", -1, CompareMethod.Text)
                    j += 1 '行号
                    Try
                        With newChaoGao
                            .ID = arrData(0)
                            .ZhuangHao = arrData(1)
                            .LuMianKuan = arrData(2)
                            .LumianPoDu = arrData(3)
                        End With
                    Catch ex As Exception
                        MsgBox("文件中第" & CStr(j) & "行格式有错")
                        Exit Sub
                    End Try
                    '进行设置
                    If CInt(Me.CmbChaoGaoYou.Text) = lngtotalYouChaoGao Then
                        Me.CmbChaoGaoYou.Items.Add(Me.CmbChaoGaoYou.Items.Count + 1) '增加一个新的序列号
                        lngtotalYouChaoGao += 1
                    End If
                    If Me.RdnXianXingChaoGao.Checked Then
                        MainProgram.CurrentWay.YouChaoGao.GuoDuFangShi = ChaoGaoFangSi.XianXingChaoGao
                    Else
                        MainProgram.CurrentWay.YouChaoGao.GuoDuFangShi = ChaoGaoFangSi.PaoWuXianChaoGao
                    End If
                    MainProgram.CurrentWay.YouChaoGao.Add(newChaoGao)
                    Me.CmbChaoGaoYou.Text = CInt(Me.CmbChaoGaoYou.Text) + 1
                Next
            End If
            sr.Close()
            MsgBox("当前文件中数据已读出", MsgBoxStyle.Information)
        Finally
            If Not sr Is Nothing Then
                CType(sr, System.IDisposable).Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new road by emptying CurrentWay and then calling ReSet on this form.
    ''' </summary>
    Private Sub MenuNewWay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuNewWay.Click
        MainProgram.CurrentWay.Clear()
        ReSet()
    End Sub

#End Region

End Class
End Namespace
