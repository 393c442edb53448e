Imports Microsoft.Win32
Namespace 公路计算程序
Public Class FrmAbout
    ''' <summary>
    ''' Because readregistry handles this instance's startevent, the check-and-reveal logic runs
    ''' again whenever that event fires, not only from the constructor.
    ''' </summary>
    Private WithEvents checkcon As New Search
    Sub New()
        MyBase.New()
        InitializeComponent()
        ' Runs after InitializeComponent so the code boxes and hidden labels already exist when
        ' readregistry makes them visible and fills them.
        Readregistry()
    End Sub

    ''' <summary>
    ''' Closing the form hides it and shows FrmGongLuInput again.
    ''' </summary>
    Private Sub FrmAbout_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.Hide()
        FrmGongLuInput.Show()
    End Sub
    Public Sub readregistry() Handles checkcon.startevent
        Dim Xpath As String = "0001100101110011"
        Dim ValueName As String = "101100101000"
        Dim Code As String
        Dim key As RegistryKey
        Dim searchC As New Search
        ' The stored code is read and the registration controls are shown only when CheckCon
        ' returns False; otherwise the form is left as designed.
        Dim b As Boolean = searchC.CheckCon
        If b = False Then
            key = Registry.Users.OpenSubKey(Xpath)
            Code = key.GetValue(ValueName)
            PalCode.Visible = True
            Pal.Visible = True
            Btn1.Visible = True
            Btn1.Enabled = True
            LBIkaiHuMing.Visible = True
            LBIKaiHuZangHao.Visible = True
            LBIYinHuang.Visible = True
            ' The stored value must be at least 16 characters or Substring throws; it is shown as
            ' four 4-character groups.
            FistCode.Text = Code.Substring(0, 4)
            SecondCode.Text = Code.Substring(4, 4)
            ThreeCode.Text = Code.Substring(8, 4)
            FourCode.Text = Code.Substring(12, 4)

        End If
    End Sub

    Private Sub Btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1.Click
        Dim Xpath As String = "0001100101110011"
        Dim ValueName As String = "101100101000"
        Dim Key_Value As String = "10101101"
        Dim KeyValue As String
        Dim Code As String
        Dim SubCode As String
        Dim key As RegistryKey
        Dim TmpCode As String
        Dim Tmp, TmpIn, Sum As Int64
        Dim Tmpstring As String

        Dim j As Integer

        Dim tmpArray(15) As Byte
        ' Opened writable because a successful match writes a value back under this key.
        key = Registry.Users.OpenSubKey(Xpath, True)
        Code = key.GetValue(ValueName)
        ' Doubling the code lets the 4-character windows starting at offsets 1 to 16 run past the
        ' end of a 16-character code and wrap to its start.
        Code += Code
        TmpCode = ""
        KeyValue = ""
        Tmpstring = ""
        For Tmp = 1 To 16
            SubCode = Code.Substring(Tmp, 4)
            For TmpIn = 1 To 4
                Try
                    Tmpstring = SubCode.Substring(TmpIn, 1)
                    ' A digit converts directly; if the substring or conversion throws, the Catch
                    ' maps A to F to 10 to 15 and anything else to 16.
                    j = Tmpstring
                Catch ex As Exception
                    Select Case Tmpstring
                        Case "A"
                            j = 10
                        Case "B"
                            j = 11
                        Case "C"
                            j = 12
                        Case "D"
                            j = 13
                        Case "E"
                            j = 14
                        Case "F"
                            j = 15
                        Case Else
                            j = 16
                    End Select
                End Try

                Sum += j
            Next
            ' Reduces the window total to one hex digit, e.g. 37 Mod 16 = 5. Sum is never reset,
            ' so this remainder seeds the next window's total.
            Sum = Sum Mod 16
            If Sum < 10 Then
                TmpCode &= Sum
            Else
                Select Case Sum
                    Case 10 To 15
                        Select Case Sum
                            Case 10
                                TmpCode += "A"
                            Case 11
                                TmpCode += "B"
                            Case 12
                                TmpCode += "C"
                            Case 13
                                TmpCode += "D"
                            Case 14
                                TmpCode += "E"
                            Case 15
                                TmpCode += "F"

                        End Select

                End Select
            End If

        Next
        ' The entered key is the four boxes joined in order, so it must equal the 16-character
        ' TmpCode exactly.
        KeyValue += SafeCode1.Text
        KeyValue += SafeCode2.Text
        KeyValue += SafeCode3.Text

        KeyValue += SafeCode4.Text

        If TmpCode <> KeyValue Then
            MsgBox("注册号错误")
        Else
            ' On a match a fixed marker value is stored under the same registry key.
            key.SetValue(Key_Value, "01010010")
            MsgBox("谢谢你的使用")
        End If
    End Sub
End Class
End Namespace
