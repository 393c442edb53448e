' Two tools on one form share the same pattern: read settings from tool-strip boxes, check them
' with IsNumeric, walk the rows of a grid, and write rounded results back into later columns of
' that grid. The first tool converts each row's point between two plane frames, using an origin
' and a bearing and calling DaDiToSiGong or SiGongToDaDi. The second tool builds one alignment
' element, adds it to the form-level DanXianYuan collection, and works per row in one of two
' modes: forward (coordinates from chainage and offset) or reverse (chainage and offset from
' coordinates). DanXianYuanCalFlag selects the mode, and raising DanXianYuanChanged relabels the
' columns to match. Two loaders fill the first three columns of each grid from a comma-separated
' file. The LichengOut event from the collection reaches its handler while a row is being
' computed, which is why the compute loop moves CurrentCell to each row first.
Namespace garmeria
Partial Public Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The origin and the bearing are worked out once, then every grid row is converted with them.
    ''' Any bad entry ends the whole run with a message, and rows already converted keep their new
    ''' values.
    ''' </summary>
    Private Sub ToolStripCBXdaditosigong_Cal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripCBXdaditosigong_Cal.Click
        Dim FangWeiHuDu As Double
        Dim du As Double
        Dim fen As Double
        Dim miao As Double


        ' A rejected entry is cleared so the user types it again. The Return happens before any
        ' grid row is touched.
        If Not IsNumeric(Me.ToolStripdaditosigong_QiDianX.Text) Then
            MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, Me.Text)
            Me.ToolStripdaditosigong_QiDianX.Text = ""
            Return
        End If

        If Not IsNumeric(Me.ToolStripdaditosigong_QiDianY.Text) Then
            MsgBox("起点坐标需要数值!", MsgBoxStyle.Exclamation, Me.Text)
            Me.ToolStripdaditosigong_QiDianY.Text = ""
            Return
        End If

        Dim QidianX, QiDianY As Double
        ' The text is assigned straight to a Double through VB's implicit conversion, which is why
        ' the IsNumeric checks must come first.
        QidianX = Me.ToolStripdaditosigong_QiDianX.Text
        QiDianY = Me.ToolStripdaditosigong_QiDianY.Text

        ' Pol_rad fills this two-element array, and only Pol(1) is read afterwards, as the bearing
        ' in radians.
        Dim Pol(1) As Double


        ' Index 0 takes the bearing from the origin toward a second "front" point. Any other index
        ' uses the typed degrees, minutes and seconds.
        If Me.ToolStripCBXdaditosigong_dianOrAngle.SelectedIndex = 0 Then
            '直接通过前点坐标计算方位


            If Not IsNumeric(Me.ToolStripdaditosigong_QianDianX.Text) Then
                MsgBox("前点X需要数值!", MsgBoxStyle.Exclamation, Me.Text)
                Me.ToolStripdaditosigong_QianDianX.Text = ""
                Return
            End If
            If Not IsNumeric(Me.ToolStripdaditosigong_QianDianY.Text) Then
                MsgBox("前点Y需要数值!", MsgBoxStyle.Exclamation, Me.Text)
                Me.ToolStripdaditosigong_QianDianY.Text = ""
                Return
            End If


            Dim QianDianX, QianDianY As Double
            QianDianX = Me.ToolStripdaditosigong_QianDianX.Text
            QianDianY = Me.ToolStripdaditosigong_QianDianY.Text
            ' The differences are taken as front point minus origin, so the bearing is measured
            ' from the origin toward the front point.
            Pol_rad((QianDianX - QidianX), (QianDianY - QiDianY), Pol)
            FangWeiHuDu = Pol(1)


        Else
            'X轴上的方位角计算方位

            If Not IsNumeric(Me.ToolStripdaditosigong_FangWuiDu.Text) Then
                MsgBox("X轴方位的度数需要数值!", MsgBoxStyle.Exclamation, Me.Text)
                Me.ToolStripdaditosigong_FangWuiDu.Text = ""
                Return
            End If
            If Not IsNumeric(Me.ToolStripdaditosigong_FangWuiFen.Text) Then
                MsgBox("X轴方位的分数需要数值!", MsgBoxStyle.Exclamation, Me.Text)
                Me.ToolStripdaditosigong_FangWuiFen.Text = ""
                Return
            End If
            If Not IsNumeric(Me.ToolStripdaditosigong_FangWuiMiao.Text) Then
                MsgBox("X轴方位的秒数需要数值!", MsgBoxStyle.Exclamation, Me.Text)
                Me.ToolStripdaditosigong_FangWuiMiao.Text = ""
                Return
            End If

            du = Me.ToolStripdaditosigong_FangWuiDu.Text
            fen = Me.ToolStripdaditosigong_FangWuiFen.Text
            miao = Me.ToolStripdaditosigong_FangWuiMiao.Text


            ' Degrees, minutes and seconds are converted to radians. For example, 30°15'36" = 30 +
            ' 15/60 + 36/3600 = 30.26°, which is about 0.52814 rad; minutes and seconds take the
            ' sign of the degrees.
            FangWeiHuDu = ((du + If(du < 0, -1, 1) * (fen / 60 + miao / 3600)) * 3.14159265358979 / 180)
        End If



        Dim str As String
        Dim i As Integer
        Dim ZhuanHuanDianX, ZhuanHuanDianY As Double


        ' The bound stops one short of the last row, which the loop treats as the grid's blank
        ' entry row. With one row or none, the loop body never runs.
        For i = 0 To Me.CustomDataGridView_DaDiToSiGong.Rows.Count - 2
            '转换点X
            str = Me.CustomDataGridView_DaDiToSiGong.Item(1, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
            ' GetEditedFormattedValue returns the text as currently shown, so a cell still being
            ' edited is read without first committing the edit.
            If IsNumeric(str) Then
                ZhuanHuanDianX = str
            Else
                MsgBox(("第" & (i + 1) & "行中，转换点X需要数值"), MsgBoxStyle.Critical, "garmeria")
                Return
            End If

            '转换点Y
            str = Me.CustomDataGridView_DaDiToSiGong.Item(2, i).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.CurrentCellChange)
            If IsNumeric(str) Then
                ZhuanHuanDianY = str
            Else
                MsgBox(("第" & (i + 1) & "行中，转换点Y需要数值"), MsgBoxStyle.Critical, "garmeria")
                Return
            End If


            Dim sgdj As Dian

            ' Both conversion functions take the same five arguments in the same order. The flag
            ' only chooses the direction, and the returned Dian supplies columns 3 and 4.
            If Me.DadiToSiGongFalg = True Then
                sgdj = garmeria.DaDiToSiGong(QidianX, QiDianY, FangWeiHuDu, ZhuanHuanDianX, ZhuanHuanDianY)
            Else
                sgdj = garmeria.SiGongToDaDi(QidianX, QiDianY, FangWeiHuDu, ZhuanHuanDianX, ZhuanHuanDianY)
            End If

            ' Results are rounded to four decimals, so 1234.567891 is shown as 1234.5679.
            Me.CustomDataGridView_DaDiToSiGong.Item(3, i).Value = Math.Round(sgdj.X, 4)


            Me.CustomDataGridView_DaDiToSiGong.Item(4, i).Value = Math.Round(sgdj.Y, 4)


        Next
    End Sub

    ''' <summary>
    ''' Loads a file into columns 0 to 2 of the conversion grid, one row per line, after removing
    ''' every existing row.
    ''' </summary>
    Private Sub ToolStripCBXdaditosigong_ReadData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripCBXdaditosigong_ReadData.Click
        Dim str As String
        Dim filestr As String
        Dim Valueint As Integer

        Dim openfiledlg As New OpenFileDialog

        openfiledlg.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        ' The dialog result is not checked. If the user cancels, FileName stays empty on this new
        ' dialog, and the next test catches that.
        openfiledlg.ShowDialog()

        str = openfiledlg.FileName

        If str = "" Then
            MsgBox("没有读取到任何数据", MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If


        '清除原来表格中信息为读取后的信息作准备

        Me.CustomDataGridView_DaDiToSiGong.Rows.Clear()


        Using sw As New System.IO.StreamReader(str)     'Using End Using是释放使用资源的好办法
            ' Valueint is the 1-based line number used in messages. Valueint - 1 is the grid row
            ' just added, because the grid was cleared and gets exactly one row per line.
            Valueint = 1
            While Not sw.EndOfStream
                'filestr不是文件中数据的全部,而仅是其中的一行
                filestr = sw.ReadLine
                Dim StrValueArray(6) As String

                ' Split with limit -1 returns every field, so the seven-slot array is replaced by
                ' one sized to the line. A line with fewer than three fields throws inside the
                ' Try.
                StrValueArray = Split(filestr, ",", -1, CompareMethod.Text)

                Try

                    Me.CustomDataGridView_DaDiToSiGong.Rows.Add()
                    Me.CustomDataGridView_DaDiToSiGong.Item(0, Valueint - 1).Value = StrValueArray(0)
                    Me.CustomDataGridView_DaDiToSiGong.Item(1, Valueint - 1).Value = StrValueArray(1)
                    Me.CustomDataGridView_DaDiToSiGong.Item(2, Valueint - 1).Value = StrValueArray(2)

                Catch aa As Exception

                    ' Exit Sub leaves the Using block, so the reader is still disposed. Lines
                    ' loaded before the bad one stay in the grid.
                    MsgBox(("文件中第" & Valueint & "行格式有错"), MsgBoxStyle.OkOnly, Me.Text)
                    Exit Sub

                End Try


                Valueint = Valueint + 1

            End While
            sw.Close()
        End Using
    End Sub


    ''' <summary>
    ''' The collection is declared WithEvents so its LichengOut event reaches
    ''' DanXianYuan_LichengOut. It lives as long as the form, so every calculation adds to the same
    ''' collection.
    ''' </summary>
    Private WithEvents DanXianYuan As New XianYuanLineWay '作为对象使用，并不是单个的线元，而是线元的集合

    Private Sub ToolStrip_Page_DanDianYuan_QieHuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_Page_DanDianYuan_QieHuan.Click

        ' The flag is flipped first and then the event is raised, so the handler labels the
        ' columns for the new mode. The compute handler reads the same flag to decide which way to
        ' calculate.
        Me.DanXianYuanCalFlag = Not Me.DanXianYuanCalFlag
        RaiseEvent DanXianYuanChanged()
    End Sub

    ''' <summary>
    ''' In forward mode, columns 1 and 2 hold chainage and offset as inputs, and columns 4 and 5
    ''' receive X and Y. Reverse mode swaps those meanings. The compute handler uses the same column
    ''' indexes in both modes, so these headers must stay in step with it.
    ''' </summary>
    Private Sub GongLuGongCheng_DanXianYuanChanged() Handles Me.DanXianYuanChanged

        If Me.DanXianYuanCalFlag = True Then
            Me.ToolStrip_Page_DanDianYuan_QieHuan.Text = "正算"
            Me.ToolStrip_Page_DanDianYuan_QieHuan.ToolTipText = "现在是正算：用距起点长和距中心位置来计算该点坐标，要反算请点击"
            Me.DataGridVieW_Page_DanXianYuan.Columns(1).HeaderCell.Value = "距起点长"
            Me.DataGridVieW_Page_DanXianYuan.Columns(2).HeaderCell.Value = "距中"
            Me.DataGridVieW_Page_DanXianYuan.Columns(4).HeaderCell.Value = "X坐标"
            Me.DataGridVieW_Page_DanXianYuan.Columns(5).HeaderCell.Value = "Y坐标"
        Else
            Me.ToolStrip_Page_DanDianYuan_QieHuan.Text = "反算"
            Me.ToolStrip_Page_DanDianYuan_QieHuan.ToolTipText = "现在是反算：用坐标计算该点距起点长和距中心位置，要正算请点击"
            Me.DataGridVieW_Page_DanXianYuan.Columns(4).HeaderCell.Value = "距起点长"
            Me.DataGridVieW_Page_DanXianYuan.Columns(5).HeaderCell.Value = "距中"
            Me.DataGridVieW_Page_DanXianYuan.Columns(1).HeaderCell.Value = "X坐标"
            Me.DataGridVieW_Page_DanXianYuan.Columns(2).HeaderCell.Value = "Y坐标"
        End If

        Me.ToolStrip_Page_DanDianYuan_QieHuan.ForeColor = Color.Crimson


    End Sub

    ''' <summary>
    ''' The element is built from toolbar values with a start chainage of 0 and added to
    ''' DanXianYuan. Each grid row is then computed in the current mode. Column 6 receives an angle
    ''' in degrees, minutes and seconds taken from the result's RightFaxian.
    ''' </summary>
    Private Sub ToolStrip_Page_DanDianYuan_Cal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_Page_DanDianYuan_Cal.Click

        Dim QidianX, QidianY, Angle As Double
        Dim lc As LiChengPoint
        Dim DdssmmPole As ddssmm
        Dim XianyuanInclude As XianYuan

        If Not IsNumeric(Me.ToolStrip_Page_DanDianYuan_QidianR.Text) Then
            MsgBox("起点A的半径需要数值!", MsgBoxStyle.Exclamation, Me.Text)
            Me.ToolStrip_Page_DanDianYuan_QidianR.Text = ""
            Exit Sub
        End If
        If Not IsNumeric(Me.ToolStrip_Page_DanDianYuan_ZhongDianR.Text) Then
            MsgBox("终点B的半径需要数值!", MsgBoxStyle.Exclamation, Me.Text)
            Me.ToolStrip_Page_DanDianYuan_ZhongDianR.Text = ""
            Exit Sub
        End If
        If Not IsNumeric(Me.ToolStrip_Page_DanDianYuan_QidianChang.Text) Then
            MsgBox("线元长需要数值!", MsgBoxStyle.Exclamation, Me.Text)
            Me.ToolStrip_Page_DanDianYuan_QidianChang.Text = ""
            Exit Sub
        End If

        If Not IsNumeric(Me.ToolStrip_Page_DanDianYuan_QidianX.Text) Then
            MsgBox("起点X需要数值!", MsgBoxStyle.Exclamation, Me.Text)
            Me.ToolStrip_Page_DanDianYuan_QidianX.Text = ""
            Exit Sub
        End If

        If Not IsNumeric(Me.ToolStrip_Page_DanDianYuan_QidianY.Text) Then
            MsgBox("起点Y需要数值!", MsgBoxStyle.Exclamation, Me.Text)
            Me.ToolStrip_Page_DanDianYuan_QidianY.Text = ""
            Exit Sub
        End If

        ' An empty degree, minute or second box is set to "0" so a bearing can be entered with
        ' degrees only. The radius and length boxes get no such default and must hold numbers.
        If Me.ToolStrip_Page_DanDianYuan_QidianDu.Text = "" Then
            Me.ToolStrip_Page_DanDianYuan_QidianDu.Text = "0"
        End If

        If Not IsNumeric(Me.ToolStrip_Page_DanDianYuan_QidianDu.Text) Then
            MsgBox("方位的度数需要数值!", MsgBoxStyle.Exclamation, Me.Text)
            Me.ToolStrip_Page_DanDianYuan_QidianDu.Text = ""
            Exit Sub
        End If

        If Me.ToolStrip_Page_DanDianYuan_QidianFen.Text = "" Then
            Me.ToolStrip_Page_DanDianYuan_QidianFen.Text = "0"
        End If

        If Not IsNumeric(Me.ToolStrip_Page_DanDianYuan_QidianFen.Text) Then
            MsgBox("方位的分值需要数值!", MsgBoxStyle.Exclamation, Me.Text)
            Me.ToolStrip_Page_DanDianYuan_QidianFen.Text = ""
            Exit Sub
        End If

        If Me.ToolStrip_Page_DanDianYuan_QidianMiao.Text = "" Then
            Me.ToolStrip_Page_DanDianYuan_QidianMiao.Text = "0"
        End If

        If Not IsNumeric(Me.ToolStrip_Page_DanDianYuan_QidianMiao.Text) Then
            MsgBox("方位的秒值需要数值!", MsgBoxStyle.Exclamation, Me.Text)
            Me.ToolStrip_Page_DanDianYuan_QidianMiao.Text = ""
            Exit Sub
        End If

        XianyuanInclude = New XianYuan

        With XianyuanInclude
            .ID = 1
            .QiDianLiCheng = 0
            .QiDianQuLvBanJing = Me.ToolStrip_Page_DanDianYuan_QidianR.Text
            .ZhongDianQulvBanJing = Me.ToolStrip_Page_DanDianYuan_ZhongDianR.Text
            .QiDianX = Me.ToolStrip_Page_DanDianYuan_QidianX.Text
            .QiDianY = Me.ToolStrip_Page_DanDianYuan_QidianY.Text
            .XianYuanChang = Me.ToolStrip_Page_DanDianYuan_QidianChang.Text
            ' The bearing is the sum of degrees, minutes and seconds, converted to radians. For
            ' example, 45°30'0" gives 45.5°, which is about 0.79412 rad.
            .QiDianFangWeiHuDu = ((CDbl(Me.ToolStrip_Page_DanDianYuan_QidianDu.Text) + CDbl(Me.ToolStrip_Page_DanDianYuan_QidianFen.Text) / 60 + CDbl(Me.ToolStrip_Page_DanDianYuan_QidianMiao.Text) / 3600) * 3.14159265358979 / 180)

        End With
        '考虑的是线元的集合，实际线路中没有比较线元的ID都是1，都是1的话，其他的线元的ID就无法加进去了

        Me.DanXianYuan.Add(XianyuanInclude)

        Dim FileStr As String

        Dim juli, jvzhong As Double
        Dim Valueint As Integer
        ' As in the conversion loop, the last grid row is skipped.
        For Valueint = 0 To Me.DataGridVieW_Page_DanXianYuan.Rows.Count - 2
            ' The current cell is moved before computing, so a LichengOut raised during this row's
            ' calculation marks this row, found through CurrentCell.RowIndex.
            Me.DataGridVieW_Page_DanXianYuan.CurrentCell = Me.DataGridVieW_Page_DanXianYuan.Item(0, Valueint)

            If Me.DanXianYuanCalFlag Then
                '正算
                FileStr = Me.DataGridVieW_Page_DanXianYuan.Item(1, Valueint).GetEditedFormattedValue(Valueint, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(FileStr) Then
                    juli = FileStr
                Else
                    MsgBox(("第" & (Valueint + 1) & "行中，距起点长度要数值"), MsgBoxStyle.Critical, "garmeria")
                    Exit Sub
                End If

                FileStr = Me.DataGridVieW_Page_DanXianYuan.Item(2, Valueint).GetEditedFormattedValue(Valueint, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(FileStr) Then
                    jvzhong = FileStr
                Else
                    MsgBox(("第" & (Valueint + 1) & "行中，距中心需要数值"), MsgBoxStyle.Critical, "garmeria")
                    Exit Sub
                End If

                FileStr = Me.DataGridVieW_Page_DanXianYuan.Item(3, Valueint).GetEditedFormattedValue(Valueint, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(FileStr) Then
                    ' Column 3 is read only in forward mode, and its value passes through DegToRad
                    ' before GetCoordinates uses it.
                    Angle = garmeria.DegToRad(FileStr)
                Else
                    MsgBox(("第" & (Valueint + 1) & "行中，斜交角度需要数值"), MsgBoxStyle.Critical, "garmeria")
                    Exit Sub
                End If

                ' The returned point supplies X and Y for columns 4 and 5.
                lc = Me.DanXianYuan.GetCoordinates(juli, jvzhong, Angle)
                Me.DataGridVieW_Page_DanXianYuan.Item(4, Valueint).Value = Math.Round(lc.x, 4)
                Me.DataGridVieW_Page_DanXianYuan.Item(5, Valueint).Value = Math.Round(lc.y, 4)
                ' A quarter turn is taken off RightFaxian before conversion. For example, a
                ' RightFaxian of π leaves π/2, which is 90°.
                DdssmmPole = RadToDuFenMiao(lc.RightFaxian - (3.14159265358979 / 2))
                Me.DataGridVieW_Page_DanXianYuan.Item(6, Valueint).Value = DdssmmPole.du & "º" & DdssmmPole.mm & "'" & DdssmmPole.ss & "''"


            Else
                '反算
                FileStr = Me.DataGridVieW_Page_DanXianYuan.Item(1, Valueint).GetEditedFormattedValue(Valueint, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(FileStr) Then
                    ' In reverse mode, columns 1 and 2 hold X and Y. The QidianX and QidianY
                    ' locals are reused here for that purpose.
                    QidianX = FileStr
                Else
                    MsgBox(("第" & (Valueint + 1) & "行中，X坐标需要数值"), MsgBoxStyle.Critical, "garmeria")
                    Exit Sub
                End If
                FileStr = Me.DataGridVieW_Page_DanXianYuan.Item(2, Valueint).GetEditedFormattedValue(Valueint, DataGridViewDataErrorContexts.CurrentCellChange)
                If IsNumeric(FileStr) Then
                    QidianY = FileStr
                Else
                    MsgBox(("第" & (Valueint + 1) & "行中，Y坐标需要数值"), MsgBoxStyle.Critical, "garmeria")
                    Exit Sub
                End If

                ' The third argument is 0. Columns 4 and 5 receive the chainage and offset found
                ' for the point, and column 3 is not read in this mode.
                lc = Me.DanXianYuan.GetLiCheng(QidianX, QidianY, 0)
                Me.DataGridVieW_Page_DanXianYuan.Item(4, Valueint).Value = Math.Round(lc.Licheng, 4)
                Me.DataGridVieW_Page_DanXianYuan.Item(5, Valueint).Value = Math.Round(lc.PianJu, 4)
                DdssmmPole = (RadToDuFenMiao(lc.RightFaxian - (3.14159265358979 / 2)))
                Me.DataGridVieW_Page_DanXianYuan.Item(6, Valueint).Value = DdssmmPole.du & "º" & DdssmmPole.mm & "'" & DdssmmPole.ss & "''"


            End If

        Next

    End Sub

    ''' <summary>
    ''' The notice is written to column 7 of whichever row is current, which the compute loop set
    ''' just before its calculation. EventDescription is not used.
    ''' </summary>
    Private Sub DanXianYuan_LichengOut(ByVal EventDescription As String) Handles DanXianYuan.LichengOut


        Me.DataGridVieW_Page_DanXianYuan.Item(7, Me.DataGridVieW_Page_DanXianYuan.CurrentCell.RowIndex).Value = "所计算的点超出线路范围"
        Exit Sub

    End Sub


    ''' <summary>
    ''' Loads a file into the element grid the same way the conversion loader fills its grid.
    ''' Columns 1 and 2 are read as chainage and offset, or as X and Y, according to the mode that
    ''' is active when the calculation runs.
    ''' </summary>
    Private Sub ToolStrip_Page_DanDianYuan_ReadData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_Page_DanDianYuan_ReadData.Click
        Dim str As String
        Dim filestr As String
        Dim Valueint As Integer

        Dim openfiledlg As New OpenFileDialog

        openfiledlg.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        openfiledlg.ShowDialog()

        str = openfiledlg.FileName

        If str = "" Then
            MsgBox("没有读取到任何数据", MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If


        '清除原来表格中信息为读取后的信息作准备

        Me.DataGridVieW_Page_DanXianYuan.Rows.Clear()


        Using sw As New System.IO.StreamReader(str)     'Using End Using是释放使用资源的好办法
            Valueint = 1
            While Not sw.EndOfStream
                'filestr不是文件中数据的全部,而仅是其中的一行
                filestr = sw.ReadLine
                Dim StrValueArray(6) As String

                ' Every field is kept. A line with fewer than three fields throws on the row
                ' assignments below and is reported by its line number.
                StrValueArray = Split(filestr, ",", -1, CompareMethod.Text)

                Try

                    Me.DataGridVieW_Page_DanXianYuan.Rows.Add()
                    Me.DataGridVieW_Page_DanXianYuan.Item(0, Valueint - 1).Value = StrValueArray(0)
                    Me.DataGridVieW_Page_DanXianYuan.Item(1, Valueint - 1).Value = StrValueArray(1)
                    Me.DataGridVieW_Page_DanXianYuan.Item(2, Valueint - 1).Value = StrValueArray(2)

                Catch aa As Exception

                    MsgBox(("文件中第" & Valueint & "行格式有错"), MsgBoxStyle.OkOnly, Me.Text)
                    Exit Sub

                End Try


                ' The line counter moves forward only after a line has loaded without error.
                Valueint = Valueint + 1

            End While
            sw.Close()
        End Using
    End Sub

End Class

End Namespace
