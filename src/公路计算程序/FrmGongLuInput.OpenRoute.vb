' Loads a saved road data file chosen by the user, restoring the form's option buttons and text
' fields and rebuilding every element collection of CurrentWay. The file is read strictly by
' position: 19 header lines of option flags and width/slope values, two lines stored straight into
' PingJiaoDian, then eight sections in fixed order, each led by a row count. Every collection is
' cleared first, and each section's rows are comma-split into new objects and appended. Each
' section's numbering combo box is rebuilt so its last entry is one past the loaded rows.
Namespace 公路计算程序
Partial Public Class FrmGongLuInput

    Private Sub MnuOpenOldLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOpenOldLine.Click

        '***该过程的功能为打开已有的道路数据文件
        Dim CurrentFileName As String

        ' The dialog result is not checked; a cancelled dialog leaves FileName empty, which the
        ' test below catches.
        With New OpenFileDialog
            .Filter = "数据文件  (*.Dat)|*.Dat|文本文件  (*.txt)|*.TXT|CSV(逗号分隔)  (*.Csv)|*.csv|所有文件  (*.* )|*.*"
            .ShowDialog()
            CurrentFileName = .FileName
            If CurrentFileName = "" Then
                MsgBox("没有读取到任何数据")
                Exit Sub
            End If
        End With

        ' The path becomes the route's name before any data is read, so it is kept even if reading
        ' later fails.
        CurrentWay.Name = CurrentFileName

        ' Using disposes the reader when control leaves this block, including when a conversion
        ' below throws.
        Using fr As New IO.StreamReader(CurrentFileName)
            Dim strLine As String

            Dim i As Long
            Dim k As Long

            Dim strRowData() As String

            With fr

                '选择绘图状态
                CurrentWay.PingJiaoDian.Clear()
                CurrentWay.XianYuan.Clear()
                CurrentWay.SuJiaoDian.Clear()
                CurrentWay.ZuoChaoGao.Clear()
                CurrentWay.YouChaoGao.Clear()
                CurrentWay.ZuoBianPo.Clear()
                CurrentWay.YouBianPo.Clear()
                CurrentWay.DuanLian.Clear()

                ' Each header line is converted implicitly to Boolean, so it must read as a
                ' Boolean value such as True or False. The assignment order is the file layout and
                ' must match whatever writes these files. For radio buttons sharing a container,
                ' setting one True clears its siblings, so if one group has two True lines the
                ' later button stays checked.
                RdnJiaoDianFa.Checked = .ReadLine
                RdnXianYuanFa.Checked = .ReadLine

                RdbPingMian.Checked = .ReadLine
                RdbPinMianZhongXin.Checked = .ReadLine
                Rdb3D.Checked = .ReadLine

                RdbLuXianWaTian.Checked = .ReadLine
                RdnZiDongBianPo.Checked = .ReadLine
                RdnSouDongBianPo.Checked = .ReadLine
                RdnXianXingChaoGao.Checked = .ReadLine
                RdnGaoCiChaoGao.Checked = .ReadLine
                RdnXianXingJiaoKuan.Checked = .ReadLine
                RdnGaoCiJiaKuan.Checked = .ReadLine
                ' These four lines are copied as text into the text boxes without parsing; only
                ' the 3D branch below passes them on to CurrentWay.
                YaoSuLuMianKuan.Text = .ReadLine
                TxtLuMianKuan.Text = .ReadLine
                YaoSuLuJianKuan.Text = .ReadLine
                TxtLuJianPo.Text = .ReadLine
                RdnZongXingZhuan.Checked = .ReadLine
                RdnNeiBianZhuan.Checked = .ReadLine

                CkbDuanLian.Checked = .ReadLine

                ' Called after every header control is restored, so it works from the loaded state
                ' rather than the previous one.
                CheckInterface()

                ' A checked JiaoDianFa button selects the JiaoDian method; any other state,
                ' including both buttons unchecked, falls to XianYuan.
                If RdnJiaoDianFa.Checked Then
                    CurrentWay.PinMianFangFa = FangFa.JiaoDian
                Else
                    CurrentWay.PinMianFangFa = FangFa.XianYuan
                End If

                ' Each of the three mode tests sets exactly one of the three flags; if the file
                ' leaves all three buttons unchecked, the flags keep their earlier values.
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

                '如果是三维方式
                If Rdb3D.Checked Then
                    ' Only in 3D mode are the transition, rotation-axis and width/slope settings
                    ' pushed into CurrentWay and its collections; in the other modes those
                    ' properties keep whatever they held before the file was opened.
                    CurrentWay.PinMianJiSuan = False
                    CurrentWay.PinMianAndCenter = False
                    CurrentWay.PinMian3D = True
                    ' The chosen width transition is written to the route and to four of its
                    ' collections so they all agree; the unchecked case means PaoWuXian.
                    If RdnXianXingJiaoKuan.Checked Then
                        CurrentWay.JiaKuanGuoDu = JiaKuanFangsi.XianXIng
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

                    ' Superelevation transition follows the same pattern, except that the
                    ' ZuoChaoGao and YouChaoGao collections take it through GuoDuFangShi rather
                    ' than ChaoGaoGuoDu.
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

                    If RdnZongXingZhuan.Checked Then
                        CurrentWay.XuanZhuanZhou = XuanZhuanFangSi.ZhongXing
                        CurrentWay.PingJiaoDian.XuanZhuanZhou = XuanZhuanFangSi.ZhongXing
                    Else
                        CurrentWay.XuanZhuanZhou = XuanZhuanFangSi.NenBian
                        CurrentWay.PingJiaoDian.XuanZhuanZhou = XuanZhuanFangSi.NenBian
                    End If

                    ' In manual mode the route's LuMiangKuanDu and LuMianHenPo are not taken from
                    ' the text fields, so the copies made just after this block pass on the
                    ' route's existing values. In automatic mode YaoSuLuMianKuan feeds
                    ' LuMiangKuanDu and TxtLuMianKuan feeds LuMianHenPo.
                    If RdnSouDongBianPo.Checked Then
                        CurrentWay.CaoGaoJiSuanFangSi = JiSuanFangSi.SouDong
                    Else
                        CurrentWay.CaoGaoJiSuanFangSi = JiSuanFangSi.ZhiDong
                        CurrentWay.LuMiangKuanDu = YaoSuLuMianKuan.Text
                        CurrentWay.LuMianHenPo = TxtLuMianKuan.Text
                    End If

                    CurrentWay.PingJiaoDian.LuMiangKuanDu = CurrentWay.LuMiangKuanDu
                    CurrentWay.PingJiaoDian.LuMianHenPo = CurrentWay.LuMianHenPo
                    CurrentWay.XianYuan.LuMiangKuanDu = CurrentWay.LuMiangKuanDu
                    CurrentWay.XianYuan.LuMianHenPo = CurrentWay.LuMianHenPo
                    ' The shoulder values come from the text boxes directly in either slope mode,
                    ' and go to the route and to both PingJiaoDian and XianYuan.
                    CurrentWay.LuJianKuan = YaoSuLuJianKuan.Text
                    CurrentWay.LuJianHenPo = TxtLuJianPo.Text
                    CurrentWay.PingJiaoDian.LuJianKuan = YaoSuLuJianKuan.Text
                    CurrentWay.PingJiaoDian.LuJianHenPo = TxtLuJianPo.Text
                    CurrentWay.XianYuan.LuJianKuan = YaoSuLuJianKuan.Text
                    CurrentWay.XianYuan.LuJianHenPo = TxtLuJianPo.Text

                End If

                ' These two lines are read after the mode block, so they overwrite the
                ' ChaoGaoGuoDu and LuMiangKuanDu just given to PingJiaoDian, whatever the drawing
                ' mode.
                CurrentWay.PingJiaoDian.ChaoGaoGuoDu = .ReadLine
                CurrentWay.PingJiaoDian.LuMiangKuanDu = .ReadLine

                'ID,JiaoDianHao,ZhuangHao,x,y,Ls1,Ls2,R,QuanJiaKuan,ChaoGaoHenPo
                '平交点
                Dim PJD As PingJiaoDian
                Dim lngTotal01 As Long
                ' Each section starts with a count line converted to Long; that many rows follow
                ' immediately, one per element.
                lngTotal01 = .ReadLine
                If lngTotal01 > 0 Then
                    CurrentWay.PingJiaoDian.Clear()
                    ' The counter and combo box are reset to a single entry 1 only when the
                    ' section has rows; with a zero count both keep their old contents even though
                    ' the collection was cleared.
                    lngTotalJiaoDian = 1
                    CmbXuHao.Items.Clear()
                    CmbXuHao.Items.Add(1)
                    CmbXuHao.Text = "1"
                    For i = 1 To lngTotal01
                        PJD = New PingJiaoDian
                        strLine = .ReadLine
                        ' Split returns a new array, so the field count comes from the line
                        ' itself. A row with fewer than ten comma-separated fields throws
                        ' IndexOutOfRangeException at the missing index, and extra fields are
                        ' ignored.
                        ReDim strRowData(9)
                        strRowData = Split(strLine, ",", , CompareMethod.Text)
                        With PJD
                            .ID = strRowData(0)
                            .JiaoDianHao = strRowData(1)
                            .ZhuangHao = strRowData(2)
                            .x = strRowData(3)
                            .y = strRowData(4)
                            .Ls1 = strRowData(5)
                            .Ls2 = strRowData(6)
                            .R = strRowData(7)
                            .QuanJiaKuan = strRowData(8)
                            .ChaoGaoHenPo = strRowData(9)
                        End With
                        ' The counter and the combo restart at 1, so items are added while the
                        ' combo text keeps pace with the counter. Example: 3 rows give items 2, 3,
                        ' 4 and text "4".
                        If CInt(CmbXuHao.Text) = lngTotalJiaoDian Then
                            CmbXuHao.Items.Add(CmbXuHao.Items.Count + 1)
                            lngTotalJiaoDian = lngTotalJiaoDian + 1
                        End If
                        CurrentWay.PingJiaoDian.Add(PJD)
                        CmbXuHao.Text = CInt(CmbXuHao.Text) + 1
                    Next
                End If

                '线元
                Dim XianYuanPoint As XianYuan
                'ID,QiDianZhuangHao,QiDianX,QiDianY,QiDianFangWeiHuDu,QiDianQuLvBanJing,ZhongDianQulvBanJing,XianYuanChang
                lngTotal01 = .ReadLine
                ' Same reset as the PingJiaoDian section, applied to the XianYuan combo and
                ' counter.
                If lngTotal01 > 0 Then
                    CurrentWay.XianYuan.Clear()
                    lngTotalXianYuan = 1
                    CmbXianYuanXuHao.Items.Clear()
                    CmbXianYuanXuHao.Items.Add(1)
                    CmbXianYuanXuHao.Text = "1"
                    For i = 1 To lngTotal01
                        XianYuanPoint = New XianYuan
                        strLine = .ReadLine
                        ' Rows need eight fields; only the start station is converted explicitly
                        ' with CDbl, and the rest rely on implicit conversion to the property
                        ' types.
                        ReDim strRowData(7)
                        strRowData = Split(strLine, ",", , CompareMethod.Text)
                        With XianYuanPoint
                            .ID = strRowData(0)
                            .QiDianZhuangHao = CDbl(strRowData(1))
                            .QiDianX = strRowData(2)
                            .QiDianY = strRowData(3)
                            .QiDianFangWeiHuDu = strRowData(4)
                            .QiDianQuLvBanJing = strRowData(5)
                            .ZhongDianQulvBanJing = strRowData(6)
                            .XianYuanChang = strRowData(7)
                        End With
                        CurrentWay.XianYuan.Add(XianYuanPoint)

                        '处理Combox
                        If CLng(CmbXianYuanXuHao.Text) = lngTotalXianYuan Then

                            ' For each row both this test and the next are true. With text and
                            ' counter both at n, this adds item n+1 and raises the counter; the
                            ' next test then sees text n equal to counter-1 and moves the text to
                            ' n+1. After three rows the items run 1 to 4 and the text is 4.
                            CmbXianYuanXuHao.Items.Add(CmbXianYuanXuHao.Items.Count + 1)
                            lngTotalXianYuan = lngTotalXianYuan + 1

                            ' Gaus is called with the element length in both the fourth and the
                            ' last argument positions. Because this runs for every row, the entry
                            ' fields end up holding values derived from the last row, ready as
                            ' defaults for a new element.
                            LiSiLiChengPoint = Gaus(XianYuanPoint.QiDianX, XianYuanPoint.QiDianY, XianYuanPoint.QiDianFangWeiHuDu, XianYuanPoint.XianYuanChang, XianYuanPoint.QiDianQuLvBanJing, XianYuanPoint.ZhongDianQulvBanJing, XianYuanPoint.XianYuanChang)
                            ' The station shown is start station plus element length, so a row
                            ' starting at 1200 with length 85.5 gives 1285.5.
                            TxtXianYuanQiDianZhuangHao.Text = XianYuanPoint.QiDianZhuangHao + XianYuanPoint.XianYuanChang
                            ' The azimuth field gets RightFaxian less a quarter turn (π/2
                            ' radians), passed through RadToDeg.
                            TxtQiDianFangWei.Text = RadToDeg(LiSiLiChengPoint.RightFaxian - 1.570796326794895)
                            TxtXianyuanX.Text = LiSiLiChengPoint.x
                            TxtXianyuanY.Text = LiSiLiChengPoint.y
                            TxtXianyuanQiR.Text = XianYuanPoint.ZhongDianQulvBanJing
                        End If

                        ' Fills the same field values as the branch above; this branch is the one
                        ' that moves the combo text forward to match the raised counter.
                        If CLng(CmbXianYuanXuHao.Text) = lngTotalXianYuan - 1 Then

                            CmbXianYuanXuHao.Text = CInt(CmbXianYuanXuHao.Text) + 1

                            LiSiLiChengPoint = Gaus(XianYuanPoint.QiDianX, XianYuanPoint.QiDianY, XianYuanPoint.QiDianFangWeiHuDu, XianYuanPoint.XianYuanChang, XianYuanPoint.QiDianQuLvBanJing, XianYuanPoint.ZhongDianQulvBanJing, XianYuanPoint.XianYuanChang)
                            TxtXianYuanQiDianZhuangHao.Text = XianYuanPoint.QiDianZhuangHao + XianYuanPoint.XianYuanChang
                            TxtQiDianFangWei.Text = RadToDeg(LiSiLiChengPoint.RightFaxian - 1.570796326794895)
                            TxtXianyuanX.Text = LiSiLiChengPoint.x
                            TxtXianyuanY.Text = LiSiLiChengPoint.y
                            TxtXianyuanQiR.Text = XianYuanPoint.ZhongDianQulvBanJing
                        End If

                        ' This runs only when the combo text is two or more behind the counter,
                        ' and then jumps the text to the row's ID plus one.
                        If CLng(CmbXianYuanXuHao.Text) <= lngTotalXianYuan - 2 Then
                            CmbXianYuanXuHao.Text = XianYuanPoint.ID + 1
                        End If

                    Next
                End If

                '塑曲线
                Dim SuQuXianPoint As SuQuXian
                'ID,ZhuangHao,SuJiaoDianGaoCheng,SuQuXianR
                lngTotal01 = .ReadLine
                ' SuJiaoDian rows need four fields; the combo and counter follow the same scheme
                ' as the PingJiaoDian section.
                If lngTotal01 > 0 Then
                    CurrentWay.SuJiaoDian.Clear()
                    lngTotalSuJiaoDian = 1
                    cmbSujiaoDianXuHao.Items.Clear()
                    cmbSujiaoDianXuHao.Items.Add(1)
                    cmbSujiaoDianXuHao.Text = "1"
                    For i = 1 To lngTotal01
                        SuQuXianPoint = New SuQuXian
                        strLine = .ReadLine
                        ReDim strRowData(3)
                        strRowData = Split(strLine, ",", , CompareMethod.Text)
                        With SuQuXianPoint
                            .ID = strRowData(0)
                            .ZhuangHao = strRowData(1)
                            .SuJiaoDianGaoCheng = strRowData(2)
                            .SuQuXianR = strRowData(3)
                        End With
                        '处理COMBOX
                        If CInt(cmbSujiaoDianXuHao.Text) = lngTotalSuJiaoDian Then
                            cmbSujiaoDianXuHao.Items.Add(cmbSujiaoDianXuHao.Items.Count + 1)
                            lngTotalSuJiaoDian = lngTotalSuJiaoDian + 1
                        End If
                        CurrentWay.SuJiaoDian.Add(SuQuXianPoint)
                        cmbSujiaoDianXuHao.Text = CInt(cmbSujiaoDianXuHao.Text) + 1
                    Next
                End If

                'ID, int , lngTotalChaoGao
                'ZhuangHao, double,dblZhuanghao
                'LuMianKuan, double , dblLuMianKuan
                'LumianPoDu, double , dblLumianPoDu

                lngTotal01 = .ReadLine
                ' ZuoChaoGao rows need four fields; the YouChaoGao section below repeats this
                ' layout with CmbChaoGaoYou.
                If lngTotal01 > 0 Then
                    CurrentWay.ZuoChaoGao.Clear()
                    lngtotalZuoChaoGao = 1
                    CmbChaoGaoZuo.Items.Clear()
                    CmbChaoGaoZuo.Items.Add(1)
                    CmbChaoGaoZuo.Text = "1"
                    For i = 1 To lngTotal01
                        Dim Chaogao As ChaoGaoYuanSu
                        Chaogao = New ChaoGaoYuanSu
                        strLine = .ReadLine
                        ReDim strRowData(3)
                        strRowData = Split(strLine, ",", , CompareMethod.Text)
                        With Chaogao
                            .ID = strRowData(0)
                            .ZhuangHao = strRowData(1)
                            .LuMianKuan = strRowData(2)
                            .LumianPoDu = strRowData(3)
                        End With

                        If CInt(CmbChaoGaoZuo.Text) = lngtotalZuoChaoGao Then
                            CmbChaoGaoZuo.Items.Add(CmbChaoGaoZuo.Items.Count + 1)
                            lngtotalZuoChaoGao = lngtotalZuoChaoGao + 1
                        End If

                        ' The transition mode is set on the collection from the restored button on
                        ' every row, whatever the drawing mode, unlike the 3D-only assignment made
                        ' earlier.
                        If RdnXianXingChaoGao.Checked Then
                            CurrentWay.ZuoChaoGao.GuoDuFangShi = ChaoGaoFangSi.XianXingChaoGao
                        Else
                            CurrentWay.ZuoChaoGao.GuoDuFangShi = ChaoGaoFangSi.PaoWuXianChaoGao
                        End If
                        CurrentWay.ZuoChaoGao.Add(Chaogao)
                        CmbChaoGaoZuo.Text = CInt(CmbChaoGaoZuo.Text) + 1
                    Next
                End If

                '右超高
                lngTotal01 = .ReadLine
                If lngTotal01 > 0 Then
                    CurrentWay.YouChaoGao.Clear()
                    lngtotalYouChaoGao = 1
                    CmbChaoGaoYou.Items.Clear()
                    CmbChaoGaoYou.Items.Add(1)
                    CmbChaoGaoYou.Text = "1"
                    For i = 1 To lngTotal01
                        Dim Chaogao As ChaoGaoYuanSu
                        Chaogao = New ChaoGaoYuanSu
                        strLine = .ReadLine
                        ReDim strRowData(3)
                        strRowData = Split(strLine, ",", , CompareMethod.Text)
                        With Chaogao
                            .ID = strRowData(0)
                            .ZhuangHao = strRowData(1)
                            .LuMianKuan = strRowData(2)
                            .LumianPoDu = strRowData(3)
                        End With

                        If CInt(CmbChaoGaoYou.Text) = lngtotalYouChaoGao Then
                            CmbChaoGaoYou.Items.Add(CmbChaoGaoYou.Items.Count + 1)
                            lngtotalYouChaoGao = lngtotalYouChaoGao + 1
                        End If

                        If RdnXianXingChaoGao.Checked Then
                            CurrentWay.YouChaoGao.GuoDuFangShi = ChaoGaoFangSi.XianXingChaoGao
                        Else
                            CurrentWay.YouChaoGao.GuoDuFangShi = ChaoGaoFangSi.PaoWuXianChaoGao
                        End If
                        CurrentWay.YouChaoGao.Add(Chaogao)
                        CmbChaoGaoYou.Text = CInt(CmbChaoGaoYou.Text) + 1
                    Next
                End If

                '左边坡
                'id , dblZhuangHao , intShuRuGeShi
                'Koingtodianzongheshu,PingJu, GaoCha, ID
                Dim BianPo As BianPoDuanMian
                Dim DuanMianDian As DuanMiaoDian

                ' Each ZuoBianPo entry spans several lines: a header row of three fields (ID,
                ' station, ShuRuGeShi), a line with its point count, then that many point rows of
                ' three fields each.
                lngTotal01 = .ReadLine
                If lngTotal01 > 0 Then
                    CurrentWay.ZuoBianPo.Clear()
                    lngtotalZuoBianPo = 1
                    CmbZuoBianPo.Items.Clear()
                    CmbZuoBianPo.Items.Add(1)
                    CmbZuoBianPo.Text = "1"
                    Dim HeShu As Long
                    For i = 1 To lngTotal01
                        BianPo = New BianPoDuanMian
                        strLine = .ReadLine
                        ' The count line sits directly after the header row in the file, so it is
                        ' read before the header is split; strLine still holds the header here.
                        HeShu = .ReadLine
                        ReDim strRowData(2)
                        strRowData = Split(strLine, ",", , CompareMethod.Text)
                        With BianPo
                            .ID = strRowData(0)
                            .ZhuangHao = strRowData(1)
                            .ShuRuGeShi = strRowData(2)
                            ' With a count of zero or less the entry keeps an empty point list,
                            ' and the next line is taken as the next entry's header.
                            If HeShu > 0 Then
                                DuanMianDian = New DuanMiaoDian
                                For k = 1 To HeShu
                                    DuanMianDian = New DuanMiaoDian
                                    ' The reader is named explicitly because inside With BianPo a
                                    ' bare .ReadLine would refer to BianPo, not fr.
                                    strLine = fr.ReadLine
                                    ReDim strRowData(2)
                                    strRowData = Split(strLine, ",", , CompareMethod.Text)
                                    With DuanMianDian
                                        .ID = strRowData(0)
                                        .PingJu = strRowData(1)
                                        .GaoCha = strRowData(2)
                                    End With
                                    ' After the inner End With the leading dot binds back to
                                    ' BianPo, so the point is added to this entry's own
                                    ' DuanMianDian list.
                                    .DuanMianDian.Add(DuanMianDian)
                                Next
                            End If

                        End With
                        ' Unlike the other sections, the combo gets a new item on every row
                        ' without comparing text and counter, but the outcome is the same: n rows
                        ' give items 1 to n+1 and text n+1.
                        CurrentWay.ZuoBianPo.Add(BianPo)
                        lngtotalZuoBianPo = lngtotalZuoBianPo + 1
                        CmbZuoBianPo.Items.Add(CmbZuoBianPo.Items.Count + 1)
                        CmbZuoBianPo.Text = CInt(CmbZuoBianPo.Text) + 1
                    Next
                End If

                '右边坡
                lngTotal01 = .ReadLine
                ' The right side mirrors the left: the same multi-line entry layout, stored in
                ' YouBianPo and numbered in CmbYouBianPo.
                If lngTotal01 > 0 Then
                    CurrentWay.YouBianPo.Clear()
                    lngtotalYouBianPo = 1
                    CmbYouBianPo.Items.Clear()
                    CmbYouBianPo.Items.Add(1)
                    CmbYouBianPo.Text = "1"
                    Dim HeShu As Long
                    For i = 1 To lngTotal01
                        BianPo = New BianPoDuanMian
                        strLine = .ReadLine
                        HeShu = .ReadLine
                        ReDim strRowData(2)
                        strRowData = Split(strLine, ",", , CompareMethod.Text)
                        With BianPo
                            .ID = strRowData(0)
                            .ZhuangHao = strRowData(1)
                            .ShuRuGeShi = strRowData(2)

                            If HeShu > 0 Then
                                DuanMianDian = New DuanMiaoDian
                                For k = 1 To HeShu
                                    DuanMianDian = New DuanMiaoDian
                                    strLine = fr.ReadLine
                                    ReDim strRowData(2)
                                    strRowData = Split(strLine, ",", , CompareMethod.Text)
                                    With DuanMianDian
                                        .ID = strRowData(0)
                                        .PingJu = strRowData(1)
                                        .GaoCha = strRowData(2)
                                    End With
                                    .DuanMianDian.Add(DuanMianDian)
                                Next
                            End If
                        End With
                        CurrentWay.YouBianPo.Add(BianPo)
                        lngtotalYouBianPo = lngtotalYouBianPo + 1
                        CmbYouBianPo.Items.Add(CmbYouBianPo.Items.Count + 1)
                        CmbYouBianPo.Text = CInt(CmbYouBianPo.Text) + 1
                    Next
                End If

                '断链

                Dim DuanLianPoint As DuanLian

                'ID, lngID
                'LaiZhuangHao, Dimlaizhaunghao
                'QuZhuangHao, DimquzhuangHao

                lngTotal01 = .ReadLine
                ' DuanLian is not cleared here; the collection was already emptied before the
                ' header was read, so the rows are appended to an empty list.
                If lngTotal01 > 0 Then
                    lngTotalDuanLian = 1
                    CmbDuanLian.Items.Clear()
                    CmbDuanLian.Items.Add(1)
                    CmbDuanLian.Text = "1"
                    ' k can be reused here because no point loop is running.
                    For k = 1 To lngTotal01
                        DuanLianPoint = New DuanLian

                        strLine = .ReadLine
                        ReDim strRowData(2)
                        strRowData = Split(strLine, ",", , CompareMethod.Text)
                        With DuanLianPoint
                            .ID = strRowData(0)
                            .LaiZhuangHao = strRowData(1)
                            .QuZhuangHao = strRowData(2)
                        End With

                        If CInt(CmbDuanLian.Text) = lngTotalDuanLian Then
                            CmbDuanLian.Items.Add(CmbDuanLian.Items.Count + 1)
                            lngTotalDuanLian = lngTotalDuanLian + 1
                        End If
                        CurrentWay.DuanLian.Add(DuanLianPoint)
                        CmbDuanLian.Text = CInt(CmbDuanLian.Text) + 1
                    Next
                End If

                ' Closing here is followed by the Using block's own disposal, which has no further
                ' effect on a reader that is already closed.
                .Close()
            End With
            ' Shown only after every section has been read. An exception earlier skips this
            ' message and leaves the route and controls holding whatever sections loaded before
            ' the failure.
            MsgBox("当前文件中数据已读出", MsgBoxStyle.Information)
        End Using
    End Sub

End Class
End Namespace
