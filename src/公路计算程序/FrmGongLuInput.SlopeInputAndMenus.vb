' Handles the side-slope input and the menu commands of the road input form. Each of
' CurrentWay.ZuoBianPo and CurrentWay.YouBianPo holds numbered sections, and each section holds
' DuanMiaoDian points with PingJu and GaoCha values. A section combo picks the section and a point
' combo picks the point. A section number one past the stored count stands for the unsaved
' CurrentZuoDuanMian or CurrentYouDuanMian. The Next and Last buttons only store data and change a
' combo's text; the combo's TextChanged handler then reloads the text boxes, so storing and
' display are linked through those events. Most menu items open a calculation form only when
' UpdateJieMian returns True, and one item imports PingJiaoDian records from a comma-separated
' file.
Namespace 公路计算程序
Partial Public Class FrmGongLuInput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both text boxes are checked before anything is built, so a non-numeric entry leaves every
    ''' list unchanged and only clears the bad box. The point's ID is the number shown in
    ''' CbmZuoBianPoDuanMian. The section number decides where the point goes: past ZuoBianPo.Count
    ''' it goes into the unsaved CurrentZuoDuanMian, otherwise into that stored section. For
    ''' example, with 2 stored sections and CmbZuoBianPo at 3, the point joins CurrentZuoDuanMian.
    ''' </summary>
    Private Sub BtmZuoPoDuanMianNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmZuoPoDuanMianNext.Click
        Dim ZuoBianPoIndex As Integer
        Dim NewDuanMianDian As DuanMiaoDian
        If Not IsNumeric(TxtZuoPoDuanMianPingJu.Text) Then
            MsgBox("平距需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtZuoPoDuanMianPingJu.Text = ""
            Exit Sub
        End If
        If Not IsNumeric(TxtZuoPoDuanMianGaoCha.Text) Then
            MsgBox("高差需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtZuoPoDuanMianGaoCha.Text = ""
            Exit Sub
        End If
        NewDuanMianDian = New DuanMiaoDian
        With NewDuanMianDian
            .ID = CInt(CbmZuoBianPoDuanMian.Text)
            .PingJu = CDbl(TxtZuoPoDuanMianPingJu.Text)
            .GaoCha = CDbl(TxtZuoPoDuanMianGaoCha.Text)
        End With
        ' An empty section combo counts as section 1, and every handler here that reads
        ' CmbZuoBianPo or CmbYouBianPo applies the same rule.
        If CmbZuoBianPo.Text = "" Then
            ZuoBianPoIndex = 1
        Else
            ZuoBianPoIndex = CInt(CmbZuoBianPo.Text)
        End If
        If ZuoBianPoIndex > CurrentWay.ZuoBianPo.Count Then
            CurrentZuoDuanMian.DuanMianDian.Add(NewDuanMianDian)
        Else
            CurrentWay.ZuoBianPo.Item(ZuoBianPoIndex).DuanMianDian.Add(NewDuanMianDian)
        End If
        ' A new number is appended only when the current point is the last listed one, so stepping
        ' through existing points does not grow the list. For example, at point 3 with items 1 to
        ' 3, item 4 is added and the text becomes 4. Setting Text fires
        ' CbmZuoBianPoDuanMian_TextChanged, which fills or blanks the boxes for point 4.
        If CInt(CbmZuoBianPoDuanMian.Text) = CbmZuoBianPoDuanMian.Items.Count Then
            CbmZuoBianPoDuanMian.Items.Add(CbmZuoBianPoDuanMian.Items.Count + 1)
            CbmZuoBianPoDuanMian.Text = CInt(CbmZuoBianPoDuanMian.Text) + 1
        Else
            CbmZuoBianPoDuanMian.Text = CInt(CbmZuoBianPoDuanMian.Text) + 1
        End If
    End Sub
    ''' <summary>
    ''' Steps back one point. The TextChanged handler disables this button at point 1, which keeps
    ''' the number from falling below 1.
    ''' </summary>
    Private Sub BtmZuoPoDuanMianLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmZuoPoDuanMianLast.Click
        CbmZuoBianPoDuanMian.Text = CInt(CbmZuoBianPoDuanMian.Text) - 1
    End Sub
    ''' <summary>
    ''' Reloads the point boxes whenever the point number changes. It picks the unsaved section or a
    ''' stored one by the same section-number rule as the Next handler. Any exception raised while
    ''' reading is caught and blanks both boxes. If Item returns Nothing, the boxes keep their
    ''' previous text.
    ''' </summary>
    Private Sub CbmZuoBianPoDuanMian_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbmZuoBianPoDuanMian.TextChanged
        Dim tshIndex As Integer
        Dim tshBianPoIndex As Integer
        If CmbZuoBianPo.Text = "" Then
            tshBianPoIndex = 1
        Else
            tshBianPoIndex = CInt(CmbZuoBianPo.Text)
        End If
        If CbmZuoBianPoDuanMian.Text = "" Then
            tshIndex = 1
        Else
            tshIndex = CInt(CbmZuoBianPoDuanMian.Text)
        End If
        ' Disabling Last at point 1 is the only guard against stepping to point 0.
        If tshIndex = 1 Then
            BtmZuoPoDuanMianLast.Enabled = False
        Else
            BtmZuoPoDuanMianLast.Enabled = True
        End If
        If tshBianPoIndex > CurrentWay.ZuoBianPo.Count Then
            Try
                If Not CurrentZuoDuanMian.DuanMianDian.Item(tshIndex) Is Nothing Then
                    TxtZuoPoDuanMianPingJu.Text = CurrentZuoDuanMian.DuanMianDian.Item(tshIndex).PingJu
                    TxtZuoPoDuanMianGaoCha.Text = CurrentZuoDuanMian.DuanMianDian.Item(tshIndex).GaoCha
                End If
            Catch ex As System.Exception
                TxtZuoPoDuanMianPingJu.Text = ""
                TxtZuoPoDuanMianGaoCha.Text = ""
            End Try
        Else
            Try
                If Not CurrentWay.ZuoBianPo.Item(tshBianPoIndex).DuanMianDian.Item(tshIndex) Is Nothing Then
                    TxtZuoPoDuanMianPingJu.Text = CurrentWay.ZuoBianPo.Item(tshBianPoIndex).DuanMianDian.Item(tshIndex).PingJu
                    TxtZuoPoDuanMianGaoCha.Text = CurrentWay.ZuoBianPo.Item(tshBianPoIndex).DuanMianDian.Item(tshIndex).GaoCha
                End If
            Catch ex As System.Exception
                TxtZuoPoDuanMianPingJu.Text = ""
                TxtZuoPoDuanMianGaoCha.Text = ""
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Deletes the last point of the chosen section by passing Count as the index, so points are
    ''' only ever removed from the end. The combo's top number and lngtotalZuoPoDuanMianDian shrink
    ''' only while more than one number remains. As a result, item 1 stays in the combo even after
    ''' the final point is gone.
    ''' </summary>
    Private Sub BtnZuoLastPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZuoLastPoint.Click
        Dim tshBianPoIndex As Integer
        If CmbZuoBianPo.Text = "" Then
            tshBianPoIndex = 1
        Else
            tshBianPoIndex = CInt(CmbZuoBianPo.Text)
        End If
        If tshBianPoIndex > CurrentWay.ZuoBianPo.Count Then
            If Not CurrentZuoDuanMian.DuanMianDian.Count = 0 Then
                CurrentZuoDuanMian.DuanMianDian.Delete(CInt(CurrentZuoDuanMian.DuanMianDian.Count))
                If CbmZuoBianPoDuanMian.Items.Count > 1 Then
                    CbmZuoBianPoDuanMian.Items.Remove(CbmZuoBianPoDuanMian.Items.Count)
                    CbmZuoBianPoDuanMian.Text = CbmZuoBianPoDuanMian.Items.Count
                    lngtotalZuoPoDuanMianDian = lngtotalZuoPoDuanMianDian - 1
                End If
            End If
        Else
            If Not CurrentWay.ZuoBianPo.Item(tshBianPoIndex).DuanMianDian.Count = 0 Then
                CurrentWay.ZuoBianPo.Item(tshBianPoIndex).DuanMianDian.Delete(CInt(CurrentWay.ZuoBianPo.Item(tshBianPoIndex).DuanMianDian.Count))
                If CbmZuoBianPoDuanMian.Items.Count > 1 Then
                    CbmZuoBianPoDuanMian.Items.Remove(CbmZuoBianPoDuanMian.Items.Count)
                    CbmZuoBianPoDuanMian.Text = CbmZuoBianPoDuanMian.Items.Count
                    lngtotalZuoPoDuanMianDian = lngtotalZuoPoDuanMianDian - 1
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves a YouBianPo section and moves to the next number. A number past YouBianPo.Count means
    ''' the unsaved CurrentYouDuanMian: it must have at least one point, gets its number, station
    ''' and format, is appended, and is then replaced by a fresh BianPoDuanMian so later points do
    ''' not land in the stored object. A number within range updates that stored section in place,
    ''' and is refused if all its points were deleted.
    ''' </summary>
    Private Sub BtmyouBianPoNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmYouBianPoNext.Click
        Dim YouBianPoIndex As Integer
        If CmbYouBianPo.Text = "" Then
            YouBianPoIndex = 1
        Else
            YouBianPoIndex = CInt(CmbYouBianPo.Text)
        End If
        If Not IsNumeric(TxtYouBianPoLicheng.Text) Then
            MsgBox("桩号需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtYouBianPoLicheng.Text = ""
            Exit Sub
        End If
        If YouBianPoIndex > CurrentWay.YouBianPo.Count Then
            If CurrentYouDuanMian.DuanMianDian.Count = 0 Then
                MsgBox("不能加入一个断面元素为0的断面", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' The combo number is added before the section is stored, and the ID is the number
            ' read from CmbYouBianPo.Text, 1 when it is empty.
            CmbYouBianPo.Items.Add(CmbYouBianPo.Items.Count + 1)
            lngtotalYouBianPo = lngtotalYouBianPo + 1
            With CurrentYouDuanMian
                .ID = YouBianPoIndex
                .ZhuangHao = CDbl(TxtYouBianPoLicheng.Text)
                ' SelectedIndex values 0 to 3 map to the four DuanMianGeShi values. Any other
                ' index, including -1 when nothing is selected, leaves ShuRuGeShi as it was.
                Select Case CmbYouDuanMiaoGeShi.SelectedIndex
                    Case 0
                        .ShuRuGeShi = DuanMianGeShi.PJueDuiGJueDui
                    Case 1
                        .ShuRuGeShi = DuanMianGeShi.PJueDuiGXiangDui
                    Case 2
                        .ShuRuGeShi = DuanMianGeShi.PXiangDuiGJueDui
                    Case 3
                        .ShuRuGeShi = DuanMianGeShi.PXiangDuiGXiangDui
                End Select
            End With
            CurrentWay.YouBianPo.Add(CurrentYouDuanMian)
            CurrentYouDuanMian = New BianPoDuanMian
        Else
            If CurrentWay.YouBianPo.Item(YouBianPoIndex).DuanMianDian.Count = 0 Then
                MsgBox("不能将当前断面元素全部删完", MsgBoxStyle.Critical)
                Exit Sub
            End If
            With CurrentWay.YouBianPo.Item(YouBianPoIndex)
                .ID = YouBianPoIndex
                .ZhuangHao = CDbl(TxtYouBianPoLicheng.Text)
                Select Case CmbYouDuanMiaoGeShi.SelectedIndex
                    Case 0
                        .ShuRuGeShi = DuanMianGeShi.PJueDuiGJueDui
                    Case 1
                        .ShuRuGeShi = DuanMianGeShi.PJueDuiGXiangDui
                    Case 2
                        .ShuRuGeShi = DuanMianGeShi.PXiangDuiGJueDui
                    Case 3
                        .ShuRuGeShi = DuanMianGeShi.PXiangDuiGXiangDui
                End Select
            End With
        End If
        ' Resets the point counter for the section that comes next.
        lngtotalYouPoDuanMianDian = 1
        ' This fires CmbyouBianPo_TextChanged. For example, after new section 3 is saved with 2
        ' stored before it, Count is 3 and the text becomes 4, so the inputs are cleared for a new
        ' section.
        CmbYouBianPo.Text = YouBianPoIndex + 1
    End Sub
    ''' <summary>
    ''' Steps back one section. CmbyouBianPo_TextChanged disables this button at section 1.
    ''' </summary>
    Private Sub BtmyouBianPoLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmYouBianPoLast.Click
        CmbYouBianPo.Text = CInt(CmbYouBianPo.Text) - 1
    End Sub
    ''' <summary>
    ''' Refreshes the section view when the section number changes. A number past YouBianPo.Count
    ''' clears the station and leaves the point combo with only item 1. A stored section shows its
    ''' ZhuangHao and one combo item per point, with the text on the last point. In both cases,
    ''' setting CbmYouBianPoDuanMian.Text triggers that combo's handler, which fills the point
    ''' boxes.
    ''' </summary>
    Private Sub CmbyouBianPo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbYouBianPo.TextChanged
        Dim tshBianPoIndex1 As Integer
        Dim tshIndex As Integer
        If CmbYouBianPo.Text = "" Then
            tshIndex = 1
        Else
            tshIndex = CInt(CmbYouBianPo.Text)
        End If
        If tshIndex = 1 Then
            BtmYouBianPoLast.Enabled = False
        Else
            BtmYouBianPoLast.Enabled = True
        End If
        If tshIndex > CurrentWay.YouBianPo.Count Then
            TxtYouBianPoLicheng.Text = ""
            CbmYouBianPoDuanMian.Items.Clear()
            CbmYouBianPoDuanMian.Items.Add(1)
            CbmYouBianPoDuanMian.Text = CbmYouBianPoDuanMian.Items.Count
            TxtYouPoDuanMianPingJu.Text = ""
            TxtYouPoDuanMianGaoCha.Text = ""
        Else
            TxtYouBianPoLicheng.Text = CurrentWay.YouBianPo.Item(tshIndex).ZhuangHao
            CbmYouBianPoDuanMian.Items.Clear()
            ' Item numbers 1 to Count match the point indexes, so the combo text can be passed
            ' straight to DuanMianDian.Item.
            For tshBianPoIndex1 = 1 To CInt(CurrentWay.YouBianPo.Item(tshIndex).DuanMianDian.Count)
                CbmYouBianPoDuanMian.Items.Add(tshBianPoIndex1)
            Next
            CbmYouBianPoDuanMian.Text = CbmYouBianPoDuanMian.Items.Count
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as the ZuoBianPo point handler, but for YouBianPo. It validates both
    ''' numbers, uses the point combo number as the ID, and appends the point to CurrentYouDuanMian
    ''' or to the stored section chosen by CmbYouBianPo.
    ''' </summary>
    Private Sub BtmyouPoDuanMianNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmYouPoDuanMianNext.Click
        Dim NewDuanMianDian As DuanMiaoDian
        Dim YouBianPoIndex As Integer
        If Not IsNumeric(TxtYouPoDuanMianPingJu.Text) Then
            MsgBox("平距需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtYouPoDuanMianPingJu.Text = ""
            Exit Sub
        End If
        If Not IsNumeric(TxtYouPoDuanMianGaoCha.Text) Then
            MsgBox("高差需要数值!", MsgBoxStyle.Exclamation, "类型错误")
            TxtYouPoDuanMianGaoCha.Text = ""
            Exit Sub
        End If
        NewDuanMianDian = New DuanMiaoDian
        With NewDuanMianDian
            .ID = CInt(CbmYouBianPoDuanMian.Text)
            .PingJu = CDbl(TxtYouPoDuanMianPingJu.Text)
            .GaoCha = CDbl(TxtYouPoDuanMianGaoCha.Text)
        End With
        If CmbYouBianPo.Text = "" Then
            YouBianPoIndex = 1
        Else
            YouBianPoIndex = CInt(CmbYouBianPo.Text)
        End If
        If YouBianPoIndex > CurrentWay.YouBianPo.Count Then
            CurrentYouDuanMian.DuanMianDian.Add(NewDuanMianDian)
        Else
            CurrentWay.YouBianPo.Item(YouBianPoIndex).DuanMianDian.Add(NewDuanMianDian)
        End If
        ' The list grows only when the current point is the last listed one, and then the text
        ' moves on by one, which reloads the boxes through CbmyouBianPoDuanMian_TextChanged.
        If CInt(CbmYouBianPoDuanMian.Text) = CbmYouBianPoDuanMian.Items.Count Then
            CbmYouBianPoDuanMian.Items.Add(CbmYouBianPoDuanMian.Items.Count + 1)
            CbmYouBianPoDuanMian.Text = CInt(CbmYouBianPoDuanMian.Text) + 1
        Else
            CbmYouBianPoDuanMian.Text = CInt(CbmYouBianPoDuanMian.Text) + 1
        End If
    End Sub
    Private Sub BtmyouPoDuanMianLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmYouPoDuanMianLast.Click
        CbmYouBianPoDuanMian.Text = CInt(CbmYouBianPoDuanMian.Text) - 1
    End Sub
    ''' <summary>
    ''' Uses the same lookup as the ZuoBianPo point handler, against YouBianPo and
    ''' CurrentYouDuanMian. A caught exception blanks both boxes, and a Nothing item leaves them
    ''' unchanged.
    ''' </summary>
    Private Sub CbmyouBianPoDuanMian_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbmYouBianPoDuanMian.TextChanged
        Dim tshIndex As Integer
        Dim tshBianPoIndex As Integer
        If CmbYouBianPo.Text = "" Then
            tshBianPoIndex = 1
        Else
            tshBianPoIndex = CInt(CmbYouBianPo.Text)
        End If
        If CbmYouBianPoDuanMian.Text = "" Then
            tshIndex = 1
        Else
            tshIndex = CInt(CbmYouBianPoDuanMian.Text)
        End If
        ' Point 1 disables the Last button so the number cannot drop to 0.
        If tshIndex = 1 Then
            BtmYouPoDuanMianLast.Enabled = False
        Else
            BtmYouPoDuanMianLast.Enabled = True
        End If
        If tshBianPoIndex > CurrentWay.YouBianPo.Count Then
            Try
                If Not CurrentYouDuanMian.DuanMianDian.Item(tshIndex) Is Nothing Then
                    TxtYouPoDuanMianPingJu.Text = CurrentYouDuanMian.DuanMianDian.Item(tshIndex).PingJu
                    TxtYouPoDuanMianGaoCha.Text = CurrentYouDuanMian.DuanMianDian.Item(tshIndex).GaoCha
                End If
            Catch ex As System.Exception
                TxtYouPoDuanMianPingJu.Text = ""
                TxtYouPoDuanMianGaoCha.Text = ""
            End Try
        Else
            Try
                If Not CurrentWay.YouBianPo.Item(tshBianPoIndex).DuanMianDian.Item(tshIndex) Is Nothing Then
                    TxtYouPoDuanMianPingJu.Text = CurrentWay.YouBianPo.Item(tshBianPoIndex).DuanMianDian.Item(tshIndex).PingJu
                    TxtYouPoDuanMianGaoCha.Text = CurrentWay.YouBianPo.Item(tshBianPoIndex).DuanMianDian.Item(tshIndex).GaoCha
                End If
            Catch ex As System.Exception
                TxtYouPoDuanMianPingJu.Text = ""
                TxtYouPoDuanMianGaoCha.Text = ""
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Removes the final point of the chosen YouBianPo section. For example, with points 1 to 3
    ''' listed, point 3 is deleted, item 3 is removed, and the combo text becomes 2, which reloads
    ''' point 2 into the boxes. When only item 1 is listed, the point is still deleted but the combo
    ''' and counter stay as they are.
    ''' </summary>
    Private Sub BtnyouLastPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYouLastPoint.Click
        Dim tshBianPoIndex As Integer
        If CmbYouBianPo.Text = "" Then
            tshBianPoIndex = 1
        Else
            tshBianPoIndex = CInt(CmbYouBianPo.Text)
        End If
        If tshBianPoIndex > CurrentWay.YouBianPo.Count Then
            If Not CurrentYouDuanMian.DuanMianDian.Count = 0 Then
                CurrentYouDuanMian.DuanMianDian.Delete(CInt(CurrentYouDuanMian.DuanMianDian.Count))
                If CbmYouBianPoDuanMian.Items.Count > 1 Then
                    CbmYouBianPoDuanMian.Items.Remove(CbmYouBianPoDuanMian.Items.Count)
                    CbmYouBianPoDuanMian.Text = CbmYouBianPoDuanMian.Items.Count
                    lngtotalYouPoDuanMianDian = lngtotalYouPoDuanMianDian - 1
                End If
            End If
        Else
            If Not CurrentWay.YouBianPo.Item(tshBianPoIndex).DuanMianDian.Count = 0 Then
                CurrentWay.YouBianPo.Item(tshBianPoIndex).DuanMianDian.Delete(CInt(CurrentWay.YouBianPo.Item(tshBianPoIndex).DuanMianDian.Count))
                If CbmYouBianPoDuanMian.Items.Count > 1 Then
                    CbmYouBianPoDuanMian.Items.Remove(CbmYouBianPoDuanMian.Items.Count)
                    CbmYouBianPoDuanMian.Text = CbmYouBianPoDuanMian.Items.Count
                    lngtotalYouPoDuanMianDian = lngtotalYouPoDuanMianDian - 1
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens a new, non-modal about form on every click.
    ''' </summary>
    Private Sub MnuAbout1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAbout1.Click
        Dim FrmAbout As New FrmAbout
        FrmAbout.Show()

    End Sub
    ''' <summary>
    ''' The form is created first but shown only when UpdateJieMian returns True. A False result
    ''' leaves it unshown, which is the pattern most menu items here follow.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

        Dim FrmDuanMian1 As New DuanMianCeLiang
        If UpdateJieMian() Then
            FrmDuanMian1.Show()
        End If
    End Sub
    Private Sub MnuBianPo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuBianPo.Click
        Dim frmBianpo As New BianPoJiSuan
        If UpdateJieMian() Then
            frmBianpo.Show()
        End If
    End Sub
    ''' <summary>
    ''' Opens SuiDong without calling UpdateJieMian first.
    ''' </summary>
    Private Sub MnuSuiDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSuiDong.Click
        Dim frmSuiDong As New SuiDong
        frmSuiDong.Show()
    End Sub
    Private Sub MnuPiLianJiSuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPiLianJiSuan.Click
        If UpdateJieMian() Then
            Dim LianXuJiSuan1 As New LianXuJiSuan
            LianXuJiSuan1.Show()
        End If
    End Sub
    ''' <summary>
    ''' The radio choice is copied into CurrentWay.PinMianFangFa before UpdateJieMian runs, so the
    ''' opened form sees the method picked here: XianYuan when RdnXianYuanFa is checked, JiaoDian
    ''' otherwise.
    ''' </summary>
    Private Sub MnuZuoBiaoToLicheng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuZuoBiaoToLicheng.Click
        If RdnXianYuanFa.Checked = True Then
            CurrentWay.PinMianFangFa = FangFa.XianYuan
        Else
            CurrentWay.PinMianFangFa = FangFa.JiaoDian
        End If
        If UpdateJieMian() Then
            Dim FrmZuoBiaoToLicheng As New LiChengToZuoBiao
            FrmZuoBiaoToLicheng.Show()
        End If
    End Sub
    ''' <summary>
    ''' Sets PinMianFangFa by the same radio rule before UpdateJieMian, then opens LiChengToZuoBiao.
    ''' </summary>
    Private Sub MnuLiChengToZuoBiao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuLiChengToZuoBiao.Click
        If RdnXianYuanFa.Checked Then
            CurrentWay.PinMianFangFa = FangFa.XianYuan
        Else
            CurrentWay.PinMianFangFa = FangFa.JiaoDian
        End If
        If UpdateJieMian() Then
            Dim FrmLiChengToZuoBiao As New LiChengToZuoBiao
            FrmLiChengToZuoBiao.Show()
        End If
    End Sub
    Private Sub MnuLuMianGuaXian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuLuMianGuaXian.Click
        Dim LuMianGuaXian1 As New LuMianGuaXian
        If UpdateJieMian() Then
            LuMianGuaXian1.Show()
        End If
    End Sub
    ''' <summary>
    ''' Opens ZuoBiaoJiSuan directly, without calling UpdateJieMian.
    ''' </summary>
    Private Sub MnuZuoBiaoZF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuZuoBiaoZF.Click
        Dim ZuoBiaoJiSuan1 As New ZuoBiaoJiSuan
        ZuoBiaoJiSuan1.Show()
    End Sub
    ''' <summary>
    ''' Imports PingJiaoDian records. The first line holds the record count. Each following line has
    ''' comma-separated fields in this order: ID, JiaoDianHao, ZhuangHao, x, y, Ls1, Ls2, R,
    ''' QuanJiaKuan, ChaoGaoHenPo. Every record is parsed into tshNewPoints before
    ''' CurrentWay.PingJiaoDian is touched.
    ''' </summary>
    Private Sub MnuPingJiaoDian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPingJiaoDian.Click
        Dim FileOpen1 As New System.Windows.Forms.OpenFileDialog
        Dim FileName As String
        Dim Linedate As Long
        Dim lngindex As Long

        Dim tshDataString As String
        Dim tshDataArray() As String
        Dim CurrentPingJiaoDian As PingJiaoDian
        Dim tshCurrentLine As Long
        Dim tshNewPoints As New System.Collections.Generic.List(Of PingJiaoDian)
        FileOpen1.Filter = "CSV(逗号分隔)  (*.Csv)|*.csv|文本文件  (*.txt)|*.TXT|数据文件  (*.Dat)|*.Dat|所有文件  (*.* )|*.*"
        FileOpen1.ShowDialog()
        FileName = FileOpen1.FileName
        ' A cancelled dialog leaves FileName empty and ends the import here.
        If FileName = "" Then
            MsgBox("没有读取到任何数据")
            Exit Sub
        End If
        Using myfile As New System.IO.StreamReader(FileName)
            tshCurrentLine = tshCurrentLine + 1
            Try
                Linedate = CLng(myfile.ReadLine)
            Catch ex As Exception
                MsgBox("文件中第" & tshCurrentLine & "行格式有错")
                Exit Sub
            End Try
            ' A count of 0 or less skips parsing and leaves the current points as they were,
            ' though the completion message is still shown.
            If Linedate > 0 Then
                For lngindex = 1 To Linedate
                    CurrentPingJiaoDian = New PingJiaoDian
                    tshDataString = myfile.ReadLine
                    ReDim tshDataArray(9)
                    ' Split replaces the array set up by ReDim. A line with fewer than ten fields
                    ' makes an index fail inside the Try, so it is reported as a bad line; fields
                    ' after the tenth are ignored.
                    tshDataArray = Split(tshDataString, ",", -1, CompareMethod.Text)
                    tshCurrentLine = tshCurrentLine + 1
                    ' Any unparsable field stops the import at this line. The old list has not
                    ' been cleared yet, so the current points stay as they were.
                    Try
                        With CurrentPingJiaoDian
                            .ID = CInt(tshDataArray(0))
                            .JiaoDianHao = tshDataArray(1)
                            .ZhuangHao = CDbl(tshDataArray(2))
                            .x = CDbl(tshDataArray(3))
                            .y = CDbl(tshDataArray(4))
                            .Ls1 = CDbl(tshDataArray(5))
                            .Ls2 = CDbl(tshDataArray(6))
                            .R = CDbl(tshDataArray(7))
                            .QuanJiaKuan = CDbl(tshDataArray(8))
                            .ChaoGaoHenPo = CDbl(tshDataArray(9))
                        End With
                    Catch ex As Exception
                        MsgBox("文件中第" & tshCurrentLine & "行格式有错")
                        Exit Sub
                    End Try
                    tshNewPoints.Add(CurrentPingJiaoDian)
                Next
                ' Rebuilds the list and CmbXuHao together. The combo starts with item 1, and each
                ' stored point adds the next number while the text follows lngTotalJiaoDian. For
                ' example, 3 points give items 1 to 4, text 4 and lngTotalJiaoDian 4, leaving one
                ' empty slot after the last point.
                CurrentWay.PingJiaoDian.Clear()
                lngTotalJiaoDian = 1
                CmbXuHao.Items.Clear()
                CmbXuHao.Items.Add(1)
                CmbXuHao.Text = "1"
                For Each CurrentPingJiaoDian In tshNewPoints
                    If CInt(CmbXuHao.Text) = lngTotalJiaoDian Then
                        CmbXuHao.Items.Add(CmbXuHao.Items.Count + 1)
                        lngTotalJiaoDian = lngTotalJiaoDian + 1
                    End If
                    CurrentWay.PingJiaoDian.Add(CurrentPingJiaoDian)
                    CmbXuHao.Text = CInt(CmbXuHao.Text) + 1
                Next
            End If
            myfile.Close()
            MsgBox("当前文件中数据已读出", MsgBoxStyle.Information)
        End Using
    End Sub
End Class
End Namespace
