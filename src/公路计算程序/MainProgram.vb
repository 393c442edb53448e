' Keeps the shared HighWay, and InputNum records the text box's top-level form, shows a modal
' NumInput dialog seeded with its text, and returns the edited text.
Imports System.Windows.Forms

Namespace 公路计算程序
Module MainProgram
    Public CurrentWay As HighWay = New HighWay()
    Public CurrentObject As Form

    Public Function InputNum(ByRef InTextBox As TextBox) As String
        Dim NumInputForm As New NumInput
        CurrentObject = InTextBox.TopLevelControl
        NumInputForm.TxtNumInput.Text = InTextBox.Text
        NumInputForm.ShowDialog()
        InputNum = NumInputForm.TxtNumInput.Text
        NumInputForm.Dispose()

    End Function
End Module
End Namespace
