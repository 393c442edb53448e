' Puts the road input form into its initial state: the constructor creates working objects, builds
' the controls, then calls ReSet. ReSet sets every counter to 1, leaves each sequence combo box
' holding only the entry 1, picks default formats, disables or hides some panels, and chooses the
' plan method from a radio button.
Namespace 公路计算程序
Partial Public Class FrmGongLuInput
    Inherits System.Windows.Forms.Form

    Public WithEvents Rdb3D As System.Windows.Forms.RadioButton
    Public WithEvents RdbPingMian As System.Windows.Forms.RadioButton
    Public WithEvents RdbPinMianZhongXin As System.Windows.Forms.RadioButton
    Public WithEvents RdbLuXianWaTian As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' 生成对象
    ''' </summary>
    Public Sub New()
        LiSiLiChengPoint = New LiChengPoint
        LinSiXianYuan = New XianYuan
        CurrentYouDuanMian = New BianPoDuanMian

        ' 调用 Windows 窗体设计器所必需的
        InitializeComponent()
        ' ReSet must run after InitializeComponent, because it reads and fills controls that only
        ' exist once InitializeComponent has run.
        Call ReSet()
    End Sub

    Private Sub ReSet()
        ' Each counter starts at 1, matching the single entry 1 that each combo box is given
        ' below.
        lngTotalJiaoDian = 1
        lngTotalXianYuan = 1
        lngTotalSuJiaoDian = 1
        lngtotalZuoChaoGao = 1
        lngtotalYouChaoGao = 1
        lngtotalZuoBianPo = 1
        lngtotalYouBianPo = 1
        lngTotalDuanLian = 1
        lngtotalZuoPoDuanMianDian = 1
        lngtotalYouPoDuanMianDian = 1
        '清空已有的下拉框内容
        CmbXuHao.Items.Clear()
        CmbXianYuanXuHao.Items.Clear()
        cmbSujiaoDianXuHao.Items.Clear()
        CmbChaoGaoZuo.Items.Clear()
        CmbChaoGaoYou.Items.Clear()
        CmbZuoBianPo.Items.Clear()
        CbmZuoBianPoDuanMian.Items.Clear()
        CmbYouBianPo.Items.Clear()
        CbmYouBianPoDuanMian.Items.Clear()
        CmbDuanLian.Items.Clear()
        '第一个点信息

        Me.CmbXuHao.Items.Add(1)
        ' After clearing and adding one item, Items.Count is 1, so the box shows "1"; the boxes
        ' below follow the same pattern.
        Me.CmbXuHao.Text = CmbXuHao.Items.Count


        '新建线元为1
        Me.CmbXianYuanXuHao.Items.Add(1)
        Me.CmbXianYuanXuHao.Text = CmbXianYuanXuHao.Items.Count
        '新建中桩和剖面1
        Me.cmbSujiaoDianXuHao.Items.Add(1)
        Me.cmbSujiaoDianXuHao.Text = cmbSujiaoDianXuHao.Items.Count
        '新建超高1

        Me.CmbChaoGaoZuo.Items.Add(1)
        Me.CmbChaoGaoZuo.Text = CmbChaoGaoZuo.Items.Count

        ' This box's Text is set further down, after the chain-break list has been filled.
        Me.CmbChaoGaoYou.Items.Add(1)

        '新建断链1
        Me.CmbDuanLian.Items.Add(1)
        Me.CmbDuanLian.Text = CmbDuanLian.Items.Count

        CmbChaoGaoYou.Text = CmbChaoGaoYou.Items.Count

        '设置默认值
        Me.CmbYouDuanMiaoGeShi.Text = CmbYouDuanMiaoGeShi.Items(3)
        Me.CmbZuoDuanMiaoGeShi.Text = CmbZuoDuanMiaoGeShi.Items(3)

        '新建变坡段面

        Me.CbmZuoBianPoDuanMian.Items.Add(1)
        Me.CbmZuoBianPoDuanMian.Text = CbmZuoBianPoDuanMian.Items.Count
        '新建左变坡1

        Me.CmbZuoBianPo.Items.Add(1)
        Me.CmbZuoBianPo.Text = CmbZuoBianPo.Items.Count

        Me.CbmYouBianPoDuanMian.Items.Add(1)
        Me.CbmYouBianPoDuanMian.Text = CbmYouBianPoDuanMian.Items.Count
        Me.CmbYouBianPo.Items.Add(1)
        Me.CmbYouBianPo.Text = CmbYouBianPo.Items.Count
        Panel2.Enabled = False
        PnlCaoGao.Visible = False
        PnlJiaKuan.Visible = False
        ' Uses FangFa.XianYuan when RdnXianYuanFa is checked, otherwise FangFa.JiaoDian.
        If RdnXianYuanFa.Checked Then
            CurrentWay.PinMianFangFa = FangFa.XianYuan
        Else
            CurrentWay.PinMianFangFa = FangFa.JiaoDian
        End If
        PnlDuanLian.Enabled = False
        ' New left and right section objects replace any earlier ones, including the right one
        ' made in the constructor.
        CurrentZuoDuanMian = New BianPoDuanMian
        CurrentYouDuanMian = New BianPoDuanMian
    End Sub


End Class
End Namespace
