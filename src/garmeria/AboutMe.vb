' Shows an About box that also handles registration: the checkbox picks the hard-disk or USB-disk
' mode on the shared CheckZuCe instance, which then supplies the serial number shown in four text
' boxes. Product labels come from the assembly info. When Panel1 is visible, OK joins the four
' entered code boxes and checks them against that same instance. Success clears
' GongLuGongCheng.AppNeedReg; the form closes either way.
Namespace garmeria
Public NotInheritable Class AboutMe

    ''' <summary>
    ''' The two codes stored in ZuCeFangSi; hard disk is used whenever the checkbox is not checked.
    ''' </summary>
    Private Const USE_HARD_DISK_REG As String = "UHDR"
    Private Const USE_USB_DISK_REG As String = "UUDR"
    ''' <summary>
    ''' Every handler shares this instance, so ZuCeFangSi must be set before GetSerialName or
    ''' CompareXuLieAndZuCeMa runs.
    ''' </summary>
    Private WithEvents ZuceChecking As CheckZuCe = New CheckZuCe '有可能为了检察注册码，需要本实例

    Dim xuliehao As String

    Private Sub AboutMe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '默认以硬盘信息方式注册
        If Me.CheckBoxUSBDisk.CheckState <> CheckState.Checked Then
            ZuceChecking.ZuCeFangSi = USE_HARD_DISK_REG
        Else
            ZuceChecking.ZuCeFangSi = USE_USB_DISK_REG
        End If

        xuliehao = ZuceChecking.GetSerialName      '获得序列号
        '显示序列号
        TextBoxXuliehao1.Text = xuliehao.Substring(0, 4)
        TextBoxXuliehao2.Text = xuliehao.Substring(4, 4)
        TextBoxXuliehao3.Text = xuliehao.Substring(8, 4)
        TextBoxXuliehao4.Text = xuliehao.Substring(12, 4)

        Dim ApplicationTitle As String
        ' Falls back to the assembly file name without extension when no title is set.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("关于 {0}", ApplicationTitle)
        ' 使用存储在程序集信息中的信息初始化“关于”框中的所有标签文本。
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("版本： {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        ' A visible Panel1 means registration is still required, so a notice is added to the
        ' description.
        If Me.Panel1.Visible = False Then
            Me.TextBoxDescription.Text = My.Application.Info.Description
        Else
            Me.TextBoxDescription.Text = My.Application.Info.Description + "，你需要注册才能继续使用本软件！"
        End If

    End Sub

    Private Sub ButtonAboutMeOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAboutMeOk.Click
        '检查注册码是否有效
        If Me.Panel1.Visible = True Then
            ZuceChecking.ZuCeMa = TextBoxZuCeHao1.Text + TextBoxZuCeHao2.Text + TextBoxZuCeHao3.Text + TextBoxZuCeHao4.Text
            ' The mode is set again so that the comparison uses the checkbox's state at click
            ' time.
            If Me.CheckBoxUSBDisk.CheckState <> CheckState.Checked Then
                ZuceChecking.ZuCeFangSi = USE_HARD_DISK_REG
            Else
                ZuceChecking.ZuCeFangSi = USE_USB_DISK_REG
            End If
            If ZuceChecking.CompareXuLieAndZuCeMa(ZuceChecking.ZuCeMa) Then
                GongLuGongCheng.AppNeedReg = False
                MsgBox("感谢你注册，请保留好你的注册码，当你重装系统后，将会用它来再次注册")
            End If

        End If
        Me.Close()
    End Sub

    Private Sub CheckBoxUSBDisk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUSBDisk.CheckedChanged

        If Me.CheckBoxUSBDisk.CheckState <> CheckState.Checked Then
            ZuceChecking.ZuCeFangSi = USE_HARD_DISK_REG
        Else
            ZuceChecking.ZuCeFangSi = USE_USB_DISK_REG
        End If
        xuliehao = ZuceChecking.GetSerialName      '获得序列号
        '显示序列号
        TextBoxXuliehao1.Text = xuliehao.Substring(0, 4)
        TextBoxXuliehao2.Text = xuliehao.Substring(4, 4)
        TextBoxXuliehao3.Text = xuliehao.Substring(8, 4)
        TextBoxXuliehao4.Text = xuliehao.Substring(12, 4)

    End Sub

    Private Sub ZuceChecking_NoUsbDiskOnSystem() Handles ZuceChecking.NoUsbDiskOnSystem
        MsgBox("如果：" + Chr(13) + Chr(10) + "1、当前系统中没有插入U盘,请插入后重新选择注册" + Chr(13) + Chr(10) + "2、有多个U盘，但你注册用的U盘不是第一个，请取下不是注册所使用的 ", , Me.Text)
        ' Unchecking a checked box raises CheckedChanged, which switches back to hard-disk mode
        ' and reloads the serial.
        Me.CheckBoxUSBDisk.CheckState = CheckState.Unchecked
    End Sub
End Class
End Namespace
