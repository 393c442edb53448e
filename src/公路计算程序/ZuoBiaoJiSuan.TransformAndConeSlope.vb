' Handles the coordinate-transformation and cone-slope controls of the ZuoBiaoJiSuan form. Both
' calculate buttons follow the same path. They validate the start point and the point to convert,
' then get a rotation angle in radians, either from the degree-minute-second boxes or from Pol_rad
' applied to the start-to-end differences. They write that angle back as degrees, minutes and
' seconds, pass the start point, angle and input point to SiGongToDaDi or DaDiToSiGong, and show
' the result to four decimals. Form-level fields such as QiDianX, QiDianY and FangWei carry values
' between these steps. The check boxes only switch which inputs can be edited, and the cone-slope
' button hands off to Cal.
Imports System.Math
Namespace 公路计算程序
Partial Public Class ZuoBiaoJiSuan
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Chooses the angle source: when checked, the angle panel is typed into and the end point is
    ''' ignored; when unchecked, the angle comes from the end point.
    ''' </summary>
    Private Sub ChkYongJiaoDu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChkYongJiaoDu.Click
        If ChkYongJiaoDu.Checked = True Then
            Me.Panel8.Enabled = True
            Me.TxtFirstEndX.Enabled = False
            Me.TxtFirstEndY.Enabled = False
        Else
            Me.Panel8.Enabled = False
            Me.TxtFirstEndX.Enabled = True
            Me.TxtFirstEndY.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Validation stops at the first non-numeric box, clears only that box and exits, so nothing is
    ''' computed or overwritten until every needed field is numeric.
    ''' </summary>
    Private Sub BtmSiGongCal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtmSiGongCal.Click

        If Not IsNumeric(Me.TxtFirstStartX.Text) Then
            MsgBox("起点坐标需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
            Me.TxtFirstStartX.Text = ""
            Exit Sub
        ElseIf Not IsNumeric(Me.TxtFirstStartY.Text) Then
            MsgBox("起点坐标需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
            Me.TxtFirstStartY.Text = ""
            Exit Sub
        Else
            ' The text is assigned straight to the fields and converted implicitly; the IsNumeric
            ' checks above keep this conversion from failing.
            QiDianX = Me.TxtFirstStartX.Text
            QiDianY = Me.TxtFirstStartY.Text
        End If

        If Not IsNumeric(Me.TxtChangeX.Text) Then
            MsgBox("转换坐标需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
            Me.TxtChangeX.Text = ""
            Exit Sub
        ElseIf Not IsNumeric(Me.TxtChangeY.Text) Then
            MsgBox("转换坐标需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
            Me.TxtChangeY.Text = ""
            Exit Sub
        End If

        If Me.ChkYongJiaoDu.CheckState = CheckState.Checked Then
            If Not IsNumeric(Me.TxtXuanZuanDu.Text) Then
                MsgBox("旋转角的度数需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
                Me.TxtXuanZuanDu.Text = ""
                Exit Sub
            ElseIf Not IsNumeric(Me.TxtXuanZuanFen.Text) Then
                MsgBox("旋转角的分数需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
                Me.TxtXuanZuanFen.Text = ""
                Exit Sub
            ElseIf Not IsNumeric(Me.TxtXuanZuanMiao.Text) Then
                MsgBox("旋转角的秒数需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
                Me.TxtXuanZuanMiao.Text = ""
                Exit Sub
            Else
                AngleDu = CDbl(Me.TxtXuanZuanDu.Text)
                angleFen = CDbl(Me.TxtXuanZuanFen.Text)
                angleMiao = CDbl(Me.TxtXuanZuanMiao.Text)
                ' Minutes and seconds take the sign of the degrees, so 30, 15, 36 gives 30.26
                ' degrees (about 0.5281 rad) and -30, 15, 36 gives -30.26 degrees; entering
                ' minutes and seconds as positive keeps both parts on the same side.
                FangWei = (AngleDu + If(AngleDu < 0, -1#, 1#) * (angleFen / 60# + angleMiao / 3600#)) * 3.14159265358979 / 180#
            End If
        End If

        ' This is a separate test rather than an Else, so if the check box is in neither state,
        ' neither branch runs and FangWei keeps the value from the previous calculation.
        If Me.ChkYongJiaoDu.CheckState = CheckState.Unchecked Then
            If Not IsNumeric(Me.TxtFirstEndX.Text) Then
                MsgBox("终点坐标需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
                Me.TxtFirstEndX.Text = ""
                Exit Sub
            ElseIf Not IsNumeric(Me.TxtFirstEndY.Text) Then
                MsgBox("终点坐标需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
                Me.TxtFirstEndY.Text = ""
                Exit Sub
            Else
                QianDianX = CDbl(Me.TxtFirstEndX.Text)
                QianDianY = CDbl(Me.TxtFirstEndY.Text)
                ' Pol_rad receives the end-minus-start differences and fills Deltaxy; element 1 is
                ' taken as the rotation angle in radians, so the line from the start point to the
                ' end point sets the axis.
                Pol_rad(QianDianX - QiDianX, QianDianY - QiDianY, Deltaxy)
                FangWei = Deltaxy(1)
            End If
        End If
        ' Writing the angle back shows the angle actually used, including one derived from the end
        ' point, and leaves the boxes filled if the angle check box is ticked later.
        Dim A As ddssmm = RadToDuFenMiao(FangWei)
        Me.TxtXuanZuanDu.Text = A.du
        Me.TxtXuanZuanFen.Text = A.mm
        Me.TxtXuanZuanMiao.Text = A.ss
        ' The point to convert is only read here, after the angle work; it was validated near the
        ' top.
        Dim ChangeX As Double = CDbl(Me.TxtChangeX.Text)
        Dim ChangeY As Double = CDbl(Me.TxtChangeY.Text)
        Dim B As Dian = SiGongToDaDi(QiDianX, QiDianY, FangWei, ChangeX, ChangeY)
        ' Rounds to four decimals, so 1234.567891 becomes 1234.5679, and the rounded value is then
        ' shown as text.
        Me.TxtResultX.Text = Math.Round(B.X, 4)
        Me.TxtResultY.Text = Math.Round(B.Y, 4)

    End Sub

    ''' <summary>
    ''' Uses the same validation and angle steps as BtmSiGongCal_Click; only the final call differs,
    ''' passing the same start point, angle and input point to DaDiToSiGong, so changes to the
    ''' checks in one handler need to be mirrored in the other.
    ''' </summary>
    Private Sub BtmDaDiCal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtmDaDiCal.Click

        If Not IsNumeric(Me.TxtFirstStartX.Text) Then
            MsgBox("起点坐标需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
            Me.TxtFirstStartX.Text = ""
            Exit Sub
        ElseIf Not IsNumeric(Me.TxtFirstStartY.Text) Then
            MsgBox("起点坐标需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
            Me.TxtFirstStartY.Text = ""
            Exit Sub
        Else
            QiDianX = Me.TxtFirstStartX.Text
            QiDianY = Me.TxtFirstStartY.Text
        End If

        If Not IsNumeric(Me.TxtChangeX.Text) Then
            MsgBox("转换坐标需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
            Me.TxtChangeX.Text = ""
            Exit Sub
        ElseIf Not IsNumeric(Me.TxtChangeY.Text) Then
            MsgBox("转换坐标需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
            Me.TxtChangeY.Text = ""
            Exit Sub
        End If

        If Me.ChkYongJiaoDu.CheckState = CheckState.Checked Then
            If Not IsNumeric(Me.TxtXuanZuanDu.Text) Then
                MsgBox("旋转角的度数需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
                Me.TxtXuanZuanDu.Text = ""
                Exit Sub
            ElseIf Not IsNumeric(Me.TxtXuanZuanFen.Text) Then
                MsgBox("旋转角的分数需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
                Me.TxtXuanZuanFen.Text = ""
                Exit Sub
            ElseIf Not IsNumeric(Me.TxtXuanZuanMiao.Text) Then
                MsgBox("旋转角的秒数需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
                Me.TxtXuanZuanMiao.Text = ""
                Exit Sub
            Else
                AngleDu = CDbl(Me.TxtXuanZuanDu.Text)
                angleFen = CDbl(Me.TxtXuanZuanFen.Text)
                angleMiao = CDbl(Me.TxtXuanZuanMiao.Text)
                FangWei = (AngleDu + If(AngleDu < 0, -1#, 1#) * (angleFen / 60# + angleMiao / 3600#)) * 3.14159265358979 / 180#
            End If
        End If

        If Me.ChkYongJiaoDu.CheckState = CheckState.Unchecked Then
            If Not IsNumeric(Me.TxtFirstEndX.Text) Then
                MsgBox("终点坐标需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
                Me.TxtFirstEndX.Text = ""
                Exit Sub
            ElseIf Not IsNumeric(Me.TxtFirstEndY.Text) Then
                MsgBox("终点坐标需要数值!", vbOKOnly + MsgBoxStyle.Exclamation, "类型错误")
                Me.TxtFirstEndY.Text = ""
                Exit Sub
            Else
                QianDianX = CDbl(Me.TxtFirstEndX.Text)
                QianDianY = CDbl(Me.TxtFirstEndY.Text)
                Pol_rad(QianDianX - QiDianX, QianDianY - QiDianY, Deltaxy)
                FangWei = Deltaxy(1)
            End If
        End If

        Dim A As ddssmm = RadToDuFenMiao(FangWei)
        Me.TxtXuanZuanDu.Text = A.du
        Me.TxtXuanZuanFen.Text = A.mm
        Me.TxtXuanZuanMiao.Text = A.ss
        Dim ChangeX As Double = CDbl(Me.TxtChangeX.Text)
        Dim ChangeY As Double = CDbl(Me.TxtChangeY.Text)
        Dim B As Dian = DaDiToSiGong(QiDianX, QiDianY, FangWei, ChangeX, ChangeY)
        Me.TxtResultX.Text = Math.Round(B.X, 4)
        Me.TxtResultY.Text = Math.Round(B.Y, 4)

    End Sub

    ''' <summary>
    ''' Locking freezes the start point, end point and angle panel so that repeated conversions
    ''' reuse the same reference; unlocking enables all of them again regardless of ChkYongJiaoDu
    ''' until that box is clicked again.
    ''' </summary>
    Private Sub ChkLock_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChkLock.Click

        If Me.ChkLock.Checked = True Then
            Me.Panel8.Enabled = False
            Me.TxtFirstEndX.Enabled = False
            Me.TxtFirstEndY.Enabled = False
            Me.TxtFirstStartX.Enabled = False
            Me.TxtFirstStartY.Enabled = False
        Else
            Me.Panel8.Enabled = True
            Me.TxtFirstEndX.Enabled = True
            Me.TxtFirstEndY.Enabled = True
            Me.TxtFirstStartX.Enabled = True
            Me.TxtFirstStartY.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Disables or enables the whole cone-slope input panel as a unit.
    ''' </summary>
    Private Sub ChkZhuiPoLock_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChkZhuiPoLock.Click
        If Me.ChkZhuiPoLock.Checked = True Then
            Me.PalZhuiPo.Enabled = False
        Else
            Me.PalZhuiPo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The cone-slope calculation is carried out entirely by Cal; this handler passes nothing to
    ''' it.
    ''' </summary>
    Private Sub BtmZhuiPoCal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtmZhuiPoCal.Click
        Call Cal()
    End Sub


End Class
End Namespace
