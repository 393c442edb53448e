Namespace 公路计算程序
''' <summary>
''' 数字输入窗体：MainProgram.InputNum 预置 TxtNumInput 为文本框的值，关闭后读回。
''' </summary>
Public Class NumInput
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtNumInput As System.Windows.Forms.TextBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button

    Public Sub New()
        Me.TxtNumInput = New System.Windows.Forms.TextBox
        Me.BtnOK = New System.Windows.Forms.Button
        Me.TxtNumInput.Location = New System.Drawing.Point(8, 8)
        Me.TxtNumInput.Size = New System.Drawing.Size(150, 21)
        Me.BtnOK.Location = New System.Drawing.Point(164, 7)
        Me.BtnOK.Size = New System.Drawing.Size(54, 22)
        Me.BtnOK.Text = "确 定"
        ' Setting DialogResult on the button closes the modal form with OK when it is clicked,
        ' with no Click handler needed.
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        ' With BtnOK as AcceptButton, Enter presses it, so the user can type a value and press
        ' Enter to close.
        Me.AcceptButton = Me.BtnOK
        ' The width leaves an 8-pixel margin on each side: the button ends at 164 + 54 = 218, and
        ' 218 + 8 = 226.
        Me.ClientSize = New System.Drawing.Size(226, 37)
        Me.Controls.Add(Me.TxtNumInput)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "输入"
    End Sub

    '关闭后焦点回到原文本框会再次打开本窗体，故把 CurrentObject 的焦点移到下一个控件
    Private Sub NumInput_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' With True, GetNextControl steps forward in tab order from the active control. When
        ' CurrentObject is Nothing, no focus moves.
        If CurrentObject IsNot Nothing Then CurrentObject.ActiveControl = CurrentObject.GetNextControl(CurrentObject.ActiveControl, True)
    End Sub
End Class
End Namespace
