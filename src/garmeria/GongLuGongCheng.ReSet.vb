' Holds the layout, mode-switching and new-route logic for the main road-design form. The
' constructor builds the controls, calls ReSet, and then runs the registration check. ReSet and
' the radio-button Click handlers keep CurrentWay.PinMianFangFa in step with RdnXianYuanFa and
' enable or disable the matching input controls and grids. The superelevation handlers also write
' CurrentWay.PingJiaoDian.CaoGaoJiSuanFangSi and show or hide grid columns 8 and 9.
' NewGreactWay_Click empties the grids and swaps CurrentWay for a fresh HighWay, while the option
' controls keep their current state.
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.Drawing.Pen
Imports System.Drawing.Drawing2D

Namespace garmeria
Partial Public Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Private events can be raised and handled only inside this class; NeedZuCe is handled by the
    ''' method just below.
    ''' </summary>
    Private Event StateChenged As StateChengedEventHandler    '跟屏幕刷新有关的改变

    '装订线需要处理的时候开启，不装订时候不处理
    Private Event NeedCuSiHuanWay As NeedCuSiHuanWayEventHandler   '实现线路结构的初始化,插入线基本属性设置，插入断链装订前插入设置，里程递增，以后每增加一个窗体就需要有一页插入到处理序列中的，特别是用了窗体里的定时器的窗体，一定要在GCSHW中添加

    Private Event SuiDongChenged As SuiDongChengedEventHandler  '处理状态变量sudongflag、更新半径列表

    Private Event DaDiToSiGongChenge As DaDiToSiGongChengeEventHandler   ' 粗俗三公功能键改变

    Private Event DanXianYuanChanged As DanXianYuanChangedEventHandler '单线元界面改变

    Private Event NeedZuCe As NeedZuCeEventHandler '需要注册
    ''' <summary>
    ''' The panel is made visible before ShowDialog, so the modal dialog opens with it showing;
    ''' ShowDialog blocks until the dialog closes.
    ''' </summary>
    Private Sub GongLuGongCheng_NeedZuCe() Handles Me.NeedZuCe
        MsgBox("你需要注册后才能继续使用本软件", MsgBoxStyle.Information)
        AboutMe.Panel1.Visible = True
        AboutMe.ShowDialog()
    End Sub


    Private ZuceChecking As New CheckZuCe
    ''' <summary>
    ''' Shared by every handler here, which write their mode settings into it; NewGreactWay_Click
    ''' replaces the instance.
    ''' </summary>
    Private CurrentWay As New HighWay
    Private LiSiLiChengPoint As New LiChengPoint
    Private LinSiXianYuan As New XianYuan
    Private StationColl As New Collection

    '状态机
    Private ZBtoZHNeedFangYang As Boolean = True


    Private SuiDongInOrCal As Boolean = False '隧洞计算还是隧洞插入0表示计算1表示插入
    Private DongDuanMian As New XianYuanLineWay
    ''' <summary>
    ''' Starts as a one-element array holding Nothing, so its length is 1, not 0.
    ''' </summary>
    Private DuanMianPoints() As Dian = {Nothing}

    ''' <summary>
    ''' Max values start low and Min values start high, so the range is inverted until real
    ''' coordinates are stored.
    ''' </summary>
    Private MaxX As Double = -99999
    Private MaxY As Double = -99999
    Private MinX As Double = 99999
    Private MinY As Double = 99999
    Private DadiToSiGongFalg As Boolean = True

    Private DanXianYuanCalFlag As Boolean = True

    ''' <summary>
    ''' All three SplitContainer Paint handlers repeat the same steps: they stretch both tab
    ''' controls to fill their parents on every repaint, which keeps them fitted after a resize.
    ''' </summary>
    Private Sub SplitContainer1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Paint
        TabCnlXianLuCanSu.Top = 0
        TabCnlXianLuCanSu.Left = 0
        TabCnlXianLuCanSu.Width = TabCnlXianLuCanSu.Parent.Width
        TabCnlXianLuCanSu.Height = TabCnlXianLuCanSu.Parent.Height

        TabControl1.Top = 0
        TabControl1.Left = 0
        TabControl1.Width = TabControl1.Parent.Width
        TabControl1.Height = TabControl1.Parent.Height
    End Sub

    Private Sub SplitContainer4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer4.Paint
        TabCnlXianLuCanSu.Top = 0
        TabCnlXianLuCanSu.Left = 0
        TabCnlXianLuCanSu.Width = TabCnlXianLuCanSu.Parent.Width
        TabCnlXianLuCanSu.Height = TabCnlXianLuCanSu.Parent.Height

        TabControl1.Top = 0
        TabControl1.Left = 0
        TabControl1.Width = TabControl1.Parent.Width
        TabControl1.Height = TabControl1.Parent.Height
    End Sub

    Private Sub SplitContainer2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer2.Paint
        TabCnlXianLuCanSu.Top = 0
        TabCnlXianLuCanSu.Left = 0
        TabCnlXianLuCanSu.Width = TabCnlXianLuCanSu.Parent.Width
        TabCnlXianLuCanSu.Height = TabCnlXianLuCanSu.Parent.Height

        TabControl1.Top = 0
        TabControl1.Left = 0
        TabControl1.Width = TabControl1.Parent.Width
        TabControl1.Height = TabControl1.Parent.Height
    End Sub

    ''' <summary>
    ''' Centres GroupBox4 in its parent on each axis, or pins it at 0 when it is not smaller. For
    ''' example, a parent width of 800 and a box width of 600 give 800-(100+600)=100. With 801 the
    ''' result is 100.5, which CInt rounds to even, giving 100.
    ''' </summary>
    Private Sub Panel1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.SizeChanged
        Dim isSmaller As Boolean = GroupBox4.Width < GroupBox4.Parent.Width
        If isSmaller Then
            GroupBox4.Left = CInt(GroupBox4.Parent.Width - ((GroupBox4.Parent.Width - GroupBox4.Width) / 2 + GroupBox4.Width))
        Else
            GroupBox4.Left = 0
        End If
        isSmaller = GroupBox4.Height < GroupBox4.Parent.Height
        If isSmaller Then
            GroupBox4.Top = CInt(GroupBox4.Parent.Height - ((GroupBox4.Parent.Height - GroupBox4.Height) / 2 + GroupBox4.Height))
        Else
            GroupBox4.Top = 0
        End If
    End Sub


    ''' <summary>
    ''' InitializeComponent must run first, because ReSet reads and sizes controls that it creates.
    ''' </summary>
    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        Me.WindowState = FormWindowState.Maximized
        ReSet()
        '检测软件是否注册
        If ZuceChecking.CheckMe() = False Then AppNeedReg = True

    End Sub

    ''' <summary>
    ''' Brings the form to its standard starting view and then calls XuanXiangKaChenged.
    ''' </summary>
    Private Sub ReSet()
        '标准界面
        PnlCaoGao.Visible = False
        PnlJiaKuan.Visible = False
        ' The same choice is repeated in both method Click handlers, so CurrentWay always follows
        ' the radio button's state.
        If RdnXianYuanFa.Checked = True Then
            CurrentWay.PinMianFangFa = FangFa.XianYuan
        Else
            CurrentWay.PinMianFangFa = FangFa.JiaoDian
        End If
        ' Columns 8 and 9 start hidden, which matches manual superelevation; only
        ' RdnZiDongBianPo_Click shows them.
        DGV_PingJiaoDian.Columns(9).Visible = False   '草高
        DGV_PingJiaoDian.Columns(8).Visible = False   '加宽
        TabCnlXianLuCanSu.Top = 0
        TabCnlXianLuCanSu.Left = 0
        TabCnlXianLuCanSu.Width = TabCnlXianLuCanSu.Parent.Width
        TabCnlXianLuCanSu.Height = TabCnlXianLuCanSu.Parent.Height
        Me.XuanXiangKaChenged()
    End Sub

    ''' <summary>
    ''' Enables the surface-width and slope inputs, selects tab page 0, and makes only the
    ''' intersection-point grid editable.
    ''' </summary>
    Private Sub RdnJiaoDianFa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdnJiaoDianFa.Click
        RdnZiDongBianPo.Enabled = True
        RdnSouDongBianPo.Enabled = True

        LBILuMianPo.Enabled = True
        TxtLuMianKuan.Enabled = True
        LbiLuMianKuan.Enabled = True
        YaoSuLuMianKuan.Enabled = True

        RdnZongXingZhuan.Enabled = True
        RdnNeiBianZhuan.Enabled = True
        RdnZongXingZhuan.Enabled = False
        RdnNeiBianZhuan.Enabled = False
        ' By the time Click is raised, a RadioButton's Checked value already holds its new state,
        ' so this reads the current choice.
        If RdnXianYuanFa.Checked = True Then
            CurrentWay.PinMianFangFa = FangFa.XianYuan
        Else
            CurrentWay.PinMianFangFa = FangFa.JiaoDian
        End If
        TabCnlXianLuCanSu.SelectedTab = TabCnlXianLuCanSu.TabPages(0)
        DGV_XianYuan.Enabled = False
        DGV_PingJiaoDian.Enabled = True
    End Sub

    ''' <summary>
    ''' The mirror of RdnJiaoDianFa_Click: it forces manual superelevation, disables the surface
    ''' inputs, selects tab page 1, and makes only DGV_XianYuan editable.
    ''' </summary>
    Private Sub RdnXianYuanFa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdnXianYuanFa.Click
        RdnZiDongBianPo.Enabled = False
        ' Setting Checked from code does not raise Click, so RdnSouDongBianPo_Click is called
        ' here to set the superelevation mode and grid columns 8 and 9 for manual slope.
        RdnSouDongBianPo.Checked = True
        RdnSouDongBianPo_Click(sender, e)
        LBILuMianPo.Enabled = False
        TxtLuMianKuan.Enabled = False
        LbiLuMianKuan.Enabled = False
        YaoSuLuMianKuan.Enabled = False
        RdnZongXingZhuan.Enabled = False
        RdnNeiBianZhuan.Enabled = False
        If RdnXianYuanFa.Checked = True Then
            CurrentWay.PinMianFangFa = FangFa.XianYuan
        Else
            CurrentWay.PinMianFangFa = FangFa.JiaoDian
        End If
        TabCnlXianLuCanSu.SelectedTab = TabCnlXianLuCanSu.TabPages(1)
        DGV_PingJiaoDian.Enabled = False
        DGV_XianYuan.Enabled = True
    End Sub

    ''' <summary>
    ''' Only the 3D view enables and shows the CaoGao and JiaKuan panels; RdbPingMian disables them
    ''' again.
    ''' </summary>
    Private Sub Rdb3D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rdb3D.Click
        PnlLuMianCanSu.Visible = True
        PnlBianPo.Visible = True
        PnlCaoGao.Enabled = True
        PnlJiaKuan.Enabled = True
        PnlCaoGao.Visible = True
        PnlJiaKuan.Visible = True
    End Sub

    Private Sub RdbPingMian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdbPingMian.Click
        PnlLuMianCanSu.Visible = False
        PnlBianPo.Visible = False
        PnlCaoGao.Enabled = False
        PnlJiaKuan.Enabled = False
        PnlCaoGao.Visible = False
        PnlJiaKuan.Visible = False
    End Sub

    ''' <summary>
    ''' This handler and RdbLuXianWaTian_Click only hide the panels, so whatever Enabled state was
    ''' last set stays as it was.
    ''' </summary>
    Private Sub RdbPinMianZhongXin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdbPinMianZhongXin.Click
        PnlLuMianCanSu.Visible = False
        PnlJiaKuan.Visible = False
        PnlBianPo.Visible = False
        PnlCaoGao.Visible = False
        PnlJiaKuan.Visible = False
    End Sub

    Private Sub RdbLuXianWaTian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdbLuXianWaTian.Click
        PnlLuMianCanSu.Visible = False
        PnlBianPo.Visible = False
        PnlCaoGao.Visible = False
        PnlJiaKuan.Visible = False
    End Sub

    '选中了自动变坡
    Private Sub RdnZiDongBianPo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdnZiDongBianPo.Click
        PnlLuMianCanSu.Visible = True
        LbiLuMianKuan.Enabled = True
        LBILuMianPo.Enabled = True
        YaoSuLuMianKuan.Enabled = True
        LBILuMianPo.Enabled = True
        TxtLuMianKuan.Enabled = True
        RdnZongXingZhuan.Enabled = True
        RdnNeiBianZhuan.Enabled = True
        ' Checked is set from code here, so the Click handlers of these buttons do not run.
        RdnXianXingChaoGao.Checked = True
        RdnSouDongBianPo.Checked = False
        RdnXianXingChaoGao.Enabled = False
        RdnGaoCiChaoGao.Enabled = False
        CurrentWay.PingJiaoDian.CaoGaoJiSuanFangSi = JiSuanFangSi.ZhiDong
        DGV_PingJiaoDian.Columns(9).Visible = True   '草高
        DGV_PingJiaoDian.Columns(8).Visible = True   '加宽
    End Sub

    ''' <summary>
    ''' Reverses RdnZiDongBianPo_Click: it locks the surface inputs, unlocks the superelevation type
    ''' choice, sets SouDong, and hides grid columns 8 and 9.
    ''' </summary>
    Private Sub RdnSouDongBianPo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdnSouDongBianPo.Click
        LbiLuMianKuan.Enabled = False
        LBILuMianPo.Enabled = False
        YaoSuLuMianKuan.Enabled = False
        LBILuMianPo.Enabled = False
        TxtLuMianKuan.Enabled = False
        RdnZongXingZhuan.Enabled = False
        RdnNeiBianZhuan.Enabled = False
        RdnXianXingChaoGao.Enabled = True
        RdnGaoCiChaoGao.Enabled = True
        CurrentWay.PingJiaoDian.CaoGaoJiSuanFangSi = JiSuanFangSi.SouDong
        DGV_PingJiaoDian.Columns(9).Visible = False   '草高
        DGV_PingJiaoDian.Columns(8).Visible = False   '加宽
    End Sub

    ''' <summary>
    ''' Handles both the toolbar and the menu command. The data grids are emptied before CurrentWay
    ''' is replaced.
    ''' </summary>
    Private Sub NewGreactWay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolNewWay.Click, NewGreactWay.Click
        DGV_PingJiaoDian.Rows.Clear()
        DGV_XianYuan.Rows.Clear()
        DGV_SuQuXian.Rows.Clear()
        DGV_ZuoChaoGao.Rows.Clear()
        DGV_YouChaoGao.Rows.Clear()

        CustomDGV_YouBianPo.Rows.Clear()
        CustomDGV_ZuoBianPo.Rows.Clear()
        DGV_DuanLian.Rows.Clear()

        ' The radio buttons are not reset here, so the new HighWay does not carry PinMianFangFa or
        ' CaoGaoJiSuanFangSi from earlier clicks unless its constructor sets them.
        CurrentWay = New HighWay() '构建一条新的路线
        Me.WindowState = FormWindowState.Maximized
        ' The caption is built from the new HighWay's Name.
        Me.Text = "garmeria " + CurrentWay.Name

    End Sub

End Class
End Namespace
