Namespace 公路计算程序
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComSet
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.CmbTotalstation = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.BtmCOMInt = New System.Windows.Forms.Button
        Me.CmbDataControl = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CmbStopDit = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.CmbCheckDit = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmbDadaDit = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbCOM = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbBaudSpeed = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtmOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'CmbTotalstation
        '
        Me.CmbTotalstation.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbTotalstation.Items.Add("徕卡")
        Me.CmbTotalstation.Items.Add("索佳(科力达）")
        Me.CmbTotalstation.Items.Add("拓普康")
        Me.CmbTotalstation.Items.Add("尼康")
        Me.CmbTotalstation.Items.Add("南方")
        Me.CmbTotalstation.Items.Add("宾得")
        Me.CmbTotalstation.Location = New System.Drawing.Point(112, 17)
        Me.CmbTotalstation.Name = "CmbTotalstation"
        Me.CmbTotalstation.Size = New System.Drawing.Size(94, 26)
        Me.CmbTotalstation.TabIndex = 25
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label11.Location = New System.Drawing.Point(21, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 15)
        Me.Label11.Text = "仪器名称"
        '
        'BtmCOMInt
        '
        Me.BtmCOMInt.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmCOMInt.Location = New System.Drawing.Point(39, 239)
        Me.BtmCOMInt.Name = "BtmCOMInt"
        Me.BtmCOMInt.Size = New System.Drawing.Size(100, 23)
        Me.BtmCOMInt.TabIndex = 31
        Me.BtmCOMInt.Text = "还原为默认值"
        '
        'CmbDataControl
        '
        Me.CmbDataControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbDataControl.Items.Add("无")
        Me.CmbDataControl.Items.Add("Xon/Xoff")
        Me.CmbDataControl.Items.Add("硬件")
        Me.CmbDataControl.Items.Add("硬件和软件控制")
        Me.CmbDataControl.Location = New System.Drawing.Point(112, 211)
        Me.CmbDataControl.Name = "CmbDataControl"
        Me.CmbDataControl.Size = New System.Drawing.Size(94, 26)
        Me.CmbDataControl.TabIndex = 30
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label6.Location = New System.Drawing.Point(39, 219)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 15)
        Me.Label6.Text = "数据流控制"
        '
        'CmbStopDit
        '
        Me.CmbStopDit.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbStopDit.Items.Add("1")
        Me.CmbStopDit.Items.Add("2")
        Me.CmbStopDit.Items.Add("1.5")
        Me.CmbStopDit.Location = New System.Drawing.Point(112, 180)
        Me.CmbStopDit.Name = "CmbStopDit"
        Me.CmbStopDit.Size = New System.Drawing.Size(94, 26)
        Me.CmbStopDit.TabIndex = 29
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label5.Location = New System.Drawing.Point(39, 188)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 15)
        Me.Label5.Text = "停止位"
        '
        'CmbCheckDit
        '
        Me.CmbCheckDit.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbCheckDit.Items.Add("无")
        Me.CmbCheckDit.Items.Add("奇校验")
        Me.CmbCheckDit.Items.Add("偶校验")
        Me.CmbCheckDit.Items.Add("标记")
        Me.CmbCheckDit.Items.Add("空格")
        Me.CmbCheckDit.Location = New System.Drawing.Point(112, 154)
        Me.CmbCheckDit.Name = "CmbCheckDit"
        Me.CmbCheckDit.Size = New System.Drawing.Size(94, 26)
        Me.CmbCheckDit.TabIndex = 28
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label4.Location = New System.Drawing.Point(39, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 15)
        Me.Label4.Text = "奇偶校验"
        '
        'CmbDadaDit
        '
        Me.CmbDadaDit.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbDadaDit.Items.Add("5")
        Me.CmbDadaDit.Items.Add("6")
        Me.CmbDadaDit.Items.Add("7")
        Me.CmbDadaDit.Items.Add("8")
        Me.CmbDadaDit.Location = New System.Drawing.Point(112, 118)
        Me.CmbDadaDit.Name = "CmbDadaDit"
        Me.CmbDadaDit.Size = New System.Drawing.Size(94, 26)
        Me.CmbDadaDit.TabIndex = 26
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label3.Location = New System.Drawing.Point(39, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 15)
        Me.Label3.Text = "数据位"
        '
        'CmbCOM
        '
        Me.CmbCOM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbCOM.Location = New System.Drawing.Point(112, 51)
        Me.CmbCOM.Name = "CmbCOM"
        Me.CmbCOM.Size = New System.Drawing.Size(94, 26)
        Me.CmbCOM.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label2.Location = New System.Drawing.Point(39, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 15)
        Me.Label2.Text = "端口"
        '
        'CmbBaudSpeed
        '
        Me.CmbBaudSpeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbBaudSpeed.Items.Add("1200")
        Me.CmbBaudSpeed.Items.Add("2400")
        Me.CmbBaudSpeed.Items.Add("4800")
        Me.CmbBaudSpeed.Items.Add("9600")
        Me.CmbBaudSpeed.Items.Add("19200")
        Me.CmbBaudSpeed.Location = New System.Drawing.Point(112, 84)
        Me.CmbBaudSpeed.Name = "CmbBaudSpeed"
        Me.CmbBaudSpeed.Size = New System.Drawing.Size(94, 26)
        Me.CmbBaudSpeed.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label1.Location = New System.Drawing.Point(39, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.Text = "波特率"
        '
        'BtmOK
        '
        Me.BtmOK.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtmOK.Location = New System.Drawing.Point(151, 239)
        Me.BtmOK.Name = "BtmOK"
        Me.BtmOK.Size = New System.Drawing.Size(54, 22)
        Me.BtmOK.TabIndex = 38
        Me.BtmOK.Text = "确 定"
        '
        'ComSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.Controls.Add(Me.BtmOK)
        Me.Controls.Add(Me.CmbTotalstation)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.BtmCOMInt)
        Me.Controls.Add(Me.CmbDataControl)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CmbStopDit)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmbCheckDit)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmbDadaDit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CmbCOM)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbBaudSpeed)
        Me.Controls.Add(Me.Label1)
        Me.MinimizeBox = False
        Me.Name = "ComSet"
        Me.Text = "通讯设置"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmbTotalstation As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents BtmCOMInt As System.Windows.Forms.Button
    Friend WithEvents CmbDataControl As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbStopDit As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmbCheckDit As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbDadaDit As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbCOM As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbBaudSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtmOK As System.Windows.Forms.Button
End Class
End Namespace
