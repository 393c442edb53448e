Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: answer the dialogs that a handler opens while it runs, read a message box's text,
''' and run the total-station stand-in.
''' </summary>
Public Module Ui
    Public ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../.."))

    ''' <summary>Runs body; meanwhile a timer hands each form that becomes visible to answer.</summary>
    Public Sub WithDialogs(ByVal answer As Action(Of Form), ByVal body As Action)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)().Where(Function(f) MessageText(f) Is Nothing))
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.Visible AndAlso seen.Add(f) Then answer(f)
                               Next
                           End Sub
        t.Start()
        Try
            body()
        Finally
            t.Stop()
            t.Dispose()
        End Try
    End Sub

    ''' <summary>The text of a message box form, or Nothing for any other form.</summary>
    Public Function MessageText(ByVal f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, Nothing, CStr(field.GetValue(f)))
    End Function

    ''' <summary>Closes every message box that shows while body runs and returns their texts.</summary>
    Public Function Messages(ByVal body As Action) As List(Of String)
        Dim texts As New List(Of String)
        WithDialogs(Sub(f)
                        If MessageText(f) IsNot Nothing Then texts.Add(MessageText(f)) : f.Close()
                    End Sub, body)
        Return texts
    End Function

    ''' <summary>Waits, pumping messages, until done holds or the time runs out.</summary>
    Public Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim until = DateTime.Now.AddSeconds(seconds)
        While Not done() AndAlso DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return done()
    End Function

    ''' <summary>A private field or WithEvents member of obj, read by name.</summary>
    Public Function Member(ByVal obj As Object, ByVal name As String) As Object
        Const flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim p = obj.GetType().GetProperty(name, flags)
        Return If(p IsNot Nothing, p.GetValue(obj), obj.GetType().GetField(name, flags).GetValue(obj))
    End Function

    ''' <summary>Starts stubs/totalstation on port and waits for its link to appear.</summary>
    Public Function StartStation(ByVal brand As String, ByVal x As String, ByVal y As String, ByVal h As String, ByVal port As String) As Process
        Dim p = Process.Start(New ProcessStartInfo("sh", $"{Root}/stubs/totalstation {brand} {x} {y} {h} {port}") With {.UseShellExecute = False})
        Assert.True(WaitFor(Function() File.Exists(port), 5), "the stand-in's port " & port)
        Return p
    End Function

    ''' <summary>Stops the instrument with SIGTERM, so that socat removes its port link.</summary>
    Public Sub StopStation(ByVal p As Process)
        If Not p.HasExited Then Process.Start("kill", p.Id.ToString()).WaitForExit()
        p.WaitForExit()
    End Sub

    Public Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each d In AllControls(c)
                Yield d
            Next
        Next
    End Function

    ''' <summary>Types name into an open or save file dialog's form and presses its OK button.</summary>
    Public Function ChooseFile(ByVal f As Form, ByVal name As String) As Boolean
        If f.GetType().DeclaringType IsNot GetType(CommonDialog) Then Return False
        AllControls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = name
        CType(f.AcceptButton, Button).PerformClick()
        Return True
    End Function

    ''' <summary>Runs body, answering each file dialog with name and closing each message box.</summary>
    Public Function WithFile(ByVal name As String, ByVal body As Action) As List(Of String)
        Dim texts As New List(Of String)
        WithDialogs(Sub(f)
                        If ChooseFile(f, name) Then Return
                        If MessageText(f) IsNot Nothing Then texts.Add(MessageText(f)) : f.Close()
                    End Sub, body)
        Return texts
    End Function

    Public Function DataFile(ByVal name As String) As String
        Return Path.Combine(Root, "tests", "data", name)
    End Function

    ''' <summary>Chooses brand (ComSet index) and port in the form's 联接全站仪 dialog and presses OK.</summary>
    Public Sub Connect(ByVal openMenu As MenuItem, ByVal brand As Integer, ByVal port As String)
        WithDialogs(Sub(f)
                        Dim dlg = TryCast(f, 公路计算程序.ComSet)
                        If dlg Is Nothing Then Return
                        dlg.CmbTotalstation.SelectedIndex = brand
                        dlg.CmbCOM.SelectedItem = port
                        dlg.BtmOK.PerformClick()
                    End Sub, Sub() openMenu.PerformClick())
    End Sub

    ''' <summary>Runs body and fails with their texts if it shows any message box.</summary>
    Public Sub NoMessages(ByVal body As Action)
        Dim texts = Messages(body)
        Assert.True(texts.Count = 0, "messages: " & String.Join(" | ", texts))
    End Sub

    ''' <summary>Clicks a control that has no PerformClick (a check box), as a user's click does.</summary>
    Public Sub ClickOn(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Focuses box, answers the keypad it opens with value, and returns how often the
    ''' keypad opened.</summary>
    Public Function TypeOnKeypad(ByVal box As TextBox, ByVal value As String) As Integer
        Dim openings = 0
        WithDialogs(Sub(f)
                        Dim pad = TryCast(f, 公路计算程序.NumInput)
                        If pad Is Nothing Then Return
                        openings += 1
                        pad.TxtNumInput.Text = value
                        pad.BtnOK.PerformClick()
                    End Sub,
                    Sub()
                        box.Focus()
                        WaitFor(Function() openings > 0 AndAlso box.Text = value, 3)
                        WaitFor(Function() False, 1)
                    End Sub)
        Return openings
    End Function
End Module
