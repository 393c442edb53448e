Namespace garmeria
Partial Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeRouteTablesLayout()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PnlJiaKuan.Location = New System.Drawing.Point(3, 61)
        Me.PnlJiaKuan.Name = "PnlJiaKuan"
        Me.PnlJiaKuan.Size = New System.Drawing.Size(220, 26)
        Me.PnlJiaKuan.TabIndex = 7
        '
        'RdnGaoCiJiaKuan
        '
        Me.RdnGaoCiJiaKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnGaoCiJiaKuan.Location = New System.Drawing.Point(121, 3)
        Me.RdnGaoCiJiaKuan.Name = "RdnGaoCiJiaKuan"
        Me.RdnGaoCiJiaKuan.Size = New System.Drawing.Size(83, 20)
        Me.RdnGaoCiJiaKuan.TabIndex = 30
        Me.RdnGaoCiJiaKuan.Text = "高次加宽"
        '
        'RdnXianXingJiaoKuan
        '
        Me.RdnXianXingJiaoKuan.Checked = True
        Me.RdnXianXingJiaoKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnXianXingJiaoKuan.Location = New System.Drawing.Point(26, 2)
        Me.RdnXianXingJiaoKuan.Name = "RdnXianXingJiaoKuan"
        Me.RdnXianXingJiaoKuan.Size = New System.Drawing.Size(89, 21)
        Me.RdnXianXingJiaoKuan.TabIndex = 30
        Me.RdnXianXingJiaoKuan.TabStop = True
        Me.RdnXianXingJiaoKuan.Text = "线性加宽"
        '
        'PnlCaoGao
        '
        Me.PnlCaoGao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlCaoGao.Controls.Add(Me.RdnGaoCiChaoGao)
        Me.PnlCaoGao.Controls.Add(Me.RdnXianXingChaoGao)
        Me.PnlCaoGao.Location = New System.Drawing.Point(3, 93)
        Me.PnlCaoGao.Name = "PnlCaoGao"
        Me.PnlCaoGao.Size = New System.Drawing.Size(220, 25)
        Me.PnlCaoGao.TabIndex = 6
        '
        'RdnGaoCiChaoGao
        '
        Me.RdnGaoCiChaoGao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnGaoCiChaoGao.Location = New System.Drawing.Point(121, 1)
        Me.RdnGaoCiChaoGao.Name = "RdnGaoCiChaoGao"
        Me.RdnGaoCiChaoGao.Size = New System.Drawing.Size(83, 22)
        Me.RdnGaoCiChaoGao.TabIndex = 1
        Me.RdnGaoCiChaoGao.Text = "抛物线超高"
        '
        'RdnXianXingChaoGao
        '
        Me.RdnXianXingChaoGao.Checked = True
        Me.RdnXianXingChaoGao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnXianXingChaoGao.Location = New System.Drawing.Point(26, 3)
        Me.RdnXianXingChaoGao.Name = "RdnXianXingChaoGao"
        Me.RdnXianXingChaoGao.Size = New System.Drawing.Size(96, 19)
        Me.RdnXianXingChaoGao.TabIndex = 0
        Me.RdnXianXingChaoGao.TabStop = True
        Me.RdnXianXingChaoGao.Text = "线性超高"
        '
        'PnlLuMianCanSu
        '
        Me.PnlLuMianCanSu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlLuMianCanSu.Controls.Add(Me.RdnNeiBianZhuan)
        Me.PnlLuMianCanSu.Controls.Add(Me.RdnZongXingZhuan)
        Me.PnlLuMianCanSu.Controls.Add(Me.TxtLuJianPo)
        Me.PnlLuMianCanSu.Controls.Add(Me.Label28)
        Me.PnlLuMianCanSu.Controls.Add(Me.LBILuJianKuan)
        Me.PnlLuMianCanSu.Controls.Add(Me.YaoSuLuJianKuan)
        Me.PnlLuMianCanSu.Controls.Add(Me.TxtLuMianKuan)
        Me.PnlLuMianCanSu.Controls.Add(Me.LBILuMianPo)
        Me.PnlLuMianCanSu.Controls.Add(Me.LbiLuMianKuan)
        Me.PnlLuMianCanSu.Controls.Add(Me.YaoSuLuMianKuan)
        Me.PnlLuMianCanSu.Location = New System.Drawing.Point(3, 121)
        Me.PnlLuMianCanSu.Name = "PnlLuMianCanSu"
        Me.PnlLuMianCanSu.Size = New System.Drawing.Size(220, 72)
        Me.PnlLuMianCanSu.TabIndex = 11
        Me.PnlLuMianCanSu.Visible = False
        '
        'RdnNeiBianZhuan
        '
        Me.RdnNeiBianZhuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnNeiBianZhuan.Location = New System.Drawing.Point(122, 50)
        Me.RdnNeiBianZhuan.Name = "RdnNeiBianZhuan"
        Me.RdnNeiBianZhuan.Size = New System.Drawing.Size(95, 18)
        Me.RdnNeiBianZhuan.TabIndex = 25
        Me.RdnNeiBianZhuan.Text = "绕内边旋转"
        '
        'RdnZongXingZhuan
        '
        Me.RdnZongXingZhuan.Checked = True
        Me.RdnZongXingZhuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdnZongXingZhuan.Location = New System.Drawing.Point(25, 50)
        Me.RdnZongXingZhuan.Name = "RdnZongXingZhuan"
        Me.RdnZongXingZhuan.Size = New System.Drawing.Size(103, 18)
        Me.RdnZongXingZhuan.TabIndex = 24
        Me.RdnZongXingZhuan.TabStop = True
        Me.RdnZongXingZhuan.Text = "绕中心旋转"
        '
        'TxtLuJianPo
        '
        Me.TxtLuJianPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtLuJianPo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtLuJianPo.Location = New System.Drawing.Point(156, 26)
        Me.TxtLuJianPo.Name = "TxtLuJianPo"
        Me.TxtLuJianPo.Size = New System.Drawing.Size(55, 21)
        Me.TxtLuJianPo.TabIndex = 11
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label28.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label28.Location = New System.Drawing.Point(113, 30)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(50, 19)
        Me.Label28.TabIndex = 26
        Me.Label28.Text = "路肩坡"
        '
        'LBILuJianKuan
        '
        Me.LBILuJianKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LBILuJianKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.LBILuJianKuan.Location = New System.Drawing.Point(8, 30)
        Me.LBILuJianKuan.Name = "LBILuJianKuan"
        Me.LBILuJianKuan.Size = New System.Drawing.Size(50, 19)
        Me.LBILuJianKuan.TabIndex = 27
        Me.LBILuJianKuan.Text = "路肩宽"
        '
        'YaoSuLuJianKuan
        '
        Me.YaoSuLuJianKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.YaoSuLuJianKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.YaoSuLuJianKuan.Location = New System.Drawing.Point(59, 26)
        Me.YaoSuLuJianKuan.Name = "YaoSuLuJianKuan"
        Me.YaoSuLuJianKuan.Size = New System.Drawing.Size(45, 21)
        Me.YaoSuLuJianKuan.TabIndex = 10
        '
        'TxtLuMianKuan
        '
        Me.TxtLuMianKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtLuMianKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtLuMianKuan.Location = New System.Drawing.Point(156, 3)
        Me.TxtLuMianKuan.Name = "TxtLuMianKuan"
        Me.TxtLuMianKuan.Size = New System.Drawing.Size(55, 21)
        Me.TxtLuMianKuan.TabIndex = 4
        '
        'LBILuMianPo
        '
        Me.LBILuMianPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LBILuMianPo.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.LBILuMianPo.Location = New System.Drawing.Point(113, 8)
        Me.LBILuMianPo.Name = "LBILuMianPo"
        Me.LBILuMianPo.Size = New System.Drawing.Size(50, 19)
        Me.LBILuMianPo.TabIndex = 28
        Me.LBILuMianPo.Text = "路拱坡"
        '
        'LbiLuMianKuan
        '
        Me.LbiLuMianKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LbiLuMianKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.LbiLuMianKuan.Location = New System.Drawing.Point(8, 8)
        Me.LbiLuMianKuan.Name = "LbiLuMianKuan"
        Me.LbiLuMianKuan.Size = New System.Drawing.Size(50, 19)
        Me.LbiLuMianKuan.TabIndex = 29
        Me.LbiLuMianKuan.Text = "路面宽"
        '
        'YaoSuLuMianKuan
        '
        Me.YaoSuLuMianKuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.YaoSuLuMianKuan.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.YaoSuLuMianKuan.Location = New System.Drawing.Point(59, 3)
        Me.YaoSuLuMianKuan.Name = "YaoSuLuMianKuan"
        Me.YaoSuLuMianKuan.Size = New System.Drawing.Size(45, 21)
        Me.YaoSuLuMianKuan.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel6)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 69)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(226, 61)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "计算选择"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel6.Controls.Add(Me.RdbLuXianWaTian)
        Me.Panel6.Controls.Add(Me.RdbPingMian)
        Me.Panel6.Controls.Add(Me.RdbPinMianZhongXin)
        Me.Panel6.Controls.Add(Me.Rdb3D)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 17)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(220, 41)
        Me.Panel6.TabIndex = 10
        '
        'RdbLuXianWaTian
        '
        Me.RdbLuXianWaTian.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdbLuXianWaTian.Location = New System.Drawing.Point(108, 22)
        Me.RdbLuXianWaTian.Name = "RdbLuXianWaTian"
        Me.RdbLuXianWaTian.Size = New System.Drawing.Size(109, 16)
        Me.RdbLuXianWaTian.TabIndex = 3
        Me.RdbLuXianWaTian.Text = "挖填边线控制"
        '
        'RdbPingMian
        '
        Me.RdbPingMian.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdbPingMian.Location = New System.Drawing.Point(5, 3)
        Me.RdbPingMian.Name = "RdbPingMian"
        Me.RdbPingMian.Size = New System.Drawing.Size(85, 16)
        Me.RdbPingMian.TabIndex = 2
        Me.RdbPingMian.Text = "平面坐标"
        '
        'RdbPinMianZhongXin
        '
        Me.RdbPinMianZhongXin.Checked = True
        Me.RdbPinMianZhongXin.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RdbPinMianZhongXin.Location = New System.Drawing.Point(5, 22)
        Me.RdbPinMianZhongXin.Name = "RdbPinMianZhongXin"
        Me.RdbPinMianZhongXin.Size = New System.Drawing.Size(123, 16)
        Me.RdbPinMianZhongXin.TabIndex = 1
        Me.RdbPinMianZhongXin.TabStop = True
        Me.RdbPinMianZhongXin.Text = "平面+中心高程"
        '
        'Rdb3D
        '
        Me.Rdb3D.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Rdb3D.Location = New System.Drawing.Point(108, 3)
        Me.Rdb3D.Name = "Rdb3D"
        Me.Rdb3D.Size = New System.Drawing.Size(103, 16)
        Me.Rdb3D.TabIndex = 0
        Me.Rdb3D.Text = "路面三维坐标"
        '
        'TabCnlXianLuCanSu
        '
        Me.TabCnlXianLuCanSu.ContextMenuStrip = Me.RightClickMenu
        Me.TabCnlXianLuCanSu.Controls.Add(Me.pagePingJiaoDian)
        Me.TabCnlXianLuCanSu.Controls.Add(Me.PageXianYuan)
        Me.TabCnlXianLuCanSu.Controls.Add(Me.PageSuJiaoDian)
        Me.TabCnlXianLuCanSu.Controls.Add(Me.PageChaoGao)
        Me.TabCnlXianLuCanSu.Controls.Add(Me.PageBianPo)
        Me.TabCnlXianLuCanSu.Controls.Add(Me.pageDuanLian)
        Me.TabCnlXianLuCanSu.HotTrack = True
        Me.TabCnlXianLuCanSu.Location = New System.Drawing.Point(3, 12)
        Me.TabCnlXianLuCanSu.Name = "TabCnlXianLuCanSu"
        Me.TabCnlXianLuCanSu.SelectedIndex = 0
        Me.TabCnlXianLuCanSu.Size = New System.Drawing.Size(534, 167)
        Me.TabCnlXianLuCanSu.TabIndex = 11
        '
        'pagePingJiaoDian
        '
        Me.pagePingJiaoDian.AutoScroll = True
        Me.pagePingJiaoDian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pagePingJiaoDian.Controls.Add(Me.DGV_PingJiaoDian)
        Me.pagePingJiaoDian.ForeColor = System.Drawing.Color.Black
        Me.pagePingJiaoDian.Location = New System.Drawing.Point(4, 21)
        Me.pagePingJiaoDian.Name = "pagePingJiaoDian"
        Me.pagePingJiaoDian.Padding = New System.Windows.Forms.Padding(3)
        Me.pagePingJiaoDian.Size = New System.Drawing.Size(526, 142)
        Me.pagePingJiaoDian.TabIndex = 0
        Me.pagePingJiaoDian.Text = "平交点"
        Me.pagePingJiaoDian.ToolTipText = "使用交点法计算时，输入线路交点数据"
        Me.pagePingJiaoDian.UseVisualStyleBackColor = True
        '
        'DGV_PingJiaoDian
        '
        Me.DGV_PingJiaoDian.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_PingJiaoDian.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_PingJiaoDian.ColumnHeadersHeight = 25
        Me.DGV_PingJiaoDian.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.Column4, Me.Column5})
        Me.DGV_PingJiaoDian.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGV_PingJiaoDian.ContextMenuStrip = Me.RightClickMenu
        Me.DGV_PingJiaoDian.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_PingJiaoDian.EnableHeadersVisualStyles = False
        Me.DGV_PingJiaoDian.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_PingJiaoDian.Location = New System.Drawing.Point(3, 3)
        Me.DGV_PingJiaoDian.Name = "DGV_PingJiaoDian"
        Me.DGV_PingJiaoDian.RowHeadersVisible = False
        Me.DGV_PingJiaoDian.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_PingJiaoDian.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_PingJiaoDian.RowTemplate.Height = 23
        Me.DGV_PingJiaoDian.Size = New System.Drawing.Size(520, 136)
        Me.DGV_PingJiaoDian.TabIndex = 10
        '
        'DataGridViewTextBoxColumn34
        '
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn34.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn34.HeaderText = "序号"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn34.Width = 35
        '
        'DataGridViewTextBoxColumn35
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn35.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn35.HeaderText = "交点名"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ToolTipText = "线路转折控制点名，任意字符值"
        Me.DataGridViewTextBoxColumn35.Width = 66
        '
        'DataGridViewTextBoxColumn36
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Format = "##000.000"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn36.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn36.HeaderText = "交点桩号"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ToolTipText = "线路转折控制点的桩号"
        Me.DataGridViewTextBoxColumn36.Width = 78
        '
        'DataGridViewTextBoxColumn37
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.Format = "##000.0000"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn37.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn37.HeaderText = "X坐标"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ToolTipText = "线路转折控制点的X坐标"
        Me.DataGridViewTextBoxColumn37.Width = 60
        '
        'DataGridViewTextBoxColumn38
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.Format = "##000.0000"
        Me.DataGridViewTextBoxColumn38.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn38.HeaderText = "Y坐标"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ToolTipText = "线路转折控制点的Y坐标"
        Me.DataGridViewTextBoxColumn38.Width = 60
        '
        'DataGridViewTextBoxColumn39
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "##000.0000"
        Me.DataGridViewTextBoxColumn39.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn39.HeaderText = "LS1"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ToolTipText = "线路转折控制点所插入的第一缓和曲线长"
        Me.DataGridViewTextBoxColumn39.Width = 48
        '
        'DataGridViewTextBoxColumn40
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "##000.0000"
        Me.DataGridViewTextBoxColumn40.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn40.HeaderText = "LS2"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ToolTipText = "线路转折控制点所插入的第二缓和曲线长"
        Me.DataGridViewTextBoxColumn40.Width = 48
        '
        'DataGridViewTextBoxColumn41
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "##00.0000"
        Me.DataGridViewTextBoxColumn41.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn41.HeaderText = "圆半径"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ToolTipText = "线路转折控制点所插入的圆曲线半径"
        Me.DataGridViewTextBoxColumn41.Width = 66
        '
        'Column4
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "0.000"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column4.HeaderText = "全加宽"
        Me.Column4.Name = "Column4"
        Me.Column4.ToolTipText = "线路转折控制点所插入的圆曲线的加宽值，无输0，自动计算时才有意义"
        Me.Column4.Width = 66
        '
        'Column5
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "0.000"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column5.HeaderText = "全超高横坡"
        Me.Column5.Name = "Column5"
        Me.Column5.ToolTipText = "线路转折控制点所插入的圆曲线胡超高时的横坡，绝对值，无+-，自动计算时才有意义"
        Me.Column5.Width = 90
        '
        'PageXianYuan
        '
        Me.PageXianYuan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PageXianYuan.Controls.Add(Me.DGV_XianYuan)
        Me.PageXianYuan.Location = New System.Drawing.Point(4, 21)
        Me.PageXianYuan.Name = "PageXianYuan"
        Me.PageXianYuan.Padding = New System.Windows.Forms.Padding(3)
        Me.PageXianYuan.Size = New System.Drawing.Size(526, 142)
        Me.PageXianYuan.TabIndex = 1
        Me.PageXianYuan.Text = "线元"
        Me.PageXianYuan.UseVisualStyleBackColor = True
        '
        'DGV_XianYuan
        '
        Me.DGV_XianYuan.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_XianYuan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGV_XianYuan.ColumnHeadersHeight = 25
        Me.DGV_XianYuan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_XianYuan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_XianYuan_XuHao, Me.DGV_XianYuan_QiZhuangHao, Me.DGV_XianYuan_QiX, Me.DGV_XianYuan_QiY, Me.DGV_XianYuan_QiFangWei, Me.DGV_XianYuan_QiR, Me.DGV_XianYuan_ZhongR, Me.DGV_XianYuan_Chang})
        Me.DGV_XianYuan.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGV_XianYuan.ContextMenuStrip = Me.RightClickMenu
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.Format = "N4"
        DataGridViewCellStyle14.NullValue = Nothing
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_XianYuan.DefaultCellStyle = DataGridViewCellStyle14
        Me.DGV_XianYuan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_XianYuan.EnableHeadersVisualStyles = False
        Me.DGV_XianYuan.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_XianYuan.Location = New System.Drawing.Point(3, 3)
        Me.DGV_XianYuan.Name = "DGV_XianYuan"
        Me.DGV_XianYuan.RowHeadersVisible = False
        Me.DGV_XianYuan.RowTemplate.Height = 23
        Me.DGV_XianYuan.Size = New System.Drawing.Size(520, 136)
        Me.DGV_XianYuan.TabIndex = 0
        '
        'DGV_XianYuan_XuHao
        '
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_XianYuan_XuHao.DefaultCellStyle = DataGridViewCellStyle15
        Me.DGV_XianYuan_XuHao.HeaderText = "序号"
        Me.DGV_XianYuan_XuHao.Name = "DGV_XianYuan_XuHao"
        Me.DGV_XianYuan_XuHao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_XianYuan_XuHao.Width = 42
        '
        'DGV_XianYuan_QiZhuangHao
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "N3"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.DGV_XianYuan_QiZhuangHao.DefaultCellStyle = DataGridViewCellStyle16
        Me.DGV_XianYuan_QiZhuangHao.HeaderText = "起点桩号"
        Me.DGV_XianYuan_QiZhuangHao.Name = "DGV_XianYuan_QiZhuangHao"
        Me.DGV_XianYuan_QiZhuangHao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_XianYuan_QiZhuangHao.Width = 59
        '
        'DGV_XianYuan_QiX
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "N4"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.DGV_XianYuan_QiX.DefaultCellStyle = DataGridViewCellStyle17
        Me.DGV_XianYuan_QiX.HeaderText = "起点X"
        Me.DGV_XianYuan_QiX.Name = "DGV_XianYuan_QiX"
        Me.DGV_XianYuan_QiX.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_XianYuan_QiX.Width = 41
        '
        'DGV_XianYuan_QiY
        '
        Me.DGV_XianYuan_QiY.HeaderText = "起点Y"
        Me.DGV_XianYuan_QiY.Name = "DGV_XianYuan_QiY"
        Me.DGV_XianYuan_QiY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_XianYuan_QiY.Width = 41
        '
        'DGV_XianYuan_QiFangWei
        '
        Me.DGV_XianYuan_QiFangWei.HeaderText = "起点方位"
        Me.DGV_XianYuan_QiFangWei.Name = "DGV_XianYuan_QiFangWei"
        Me.DGV_XianYuan_QiFangWei.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_XianYuan_QiFangWei.Width = 59
        '
        'DGV_XianYuan_QiR
        '
        Me.DGV_XianYuan_QiR.HeaderText = "起点半径"
        Me.DGV_XianYuan_QiR.Name = "DGV_XianYuan_QiR"
        Me.DGV_XianYuan_QiR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_XianYuan_QiR.Width = 59
        '
        'DGV_XianYuan_ZhongR
        '
        Me.DGV_XianYuan_ZhongR.HeaderText = "终点半径"
        Me.DGV_XianYuan_ZhongR.Name = "DGV_XianYuan_ZhongR"
        Me.DGV_XianYuan_ZhongR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_XianYuan_ZhongR.Width = 59
        '
        'DGV_XianYuan_Chang
        '
        Me.DGV_XianYuan_Chang.HeaderText = "线元长"
        Me.DGV_XianYuan_Chang.Name = "DGV_XianYuan_Chang"
        Me.DGV_XianYuan_Chang.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_XianYuan_Chang.Width = 47
        '
        'PageSuJiaoDian
        '
        Me.PageSuJiaoDian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PageSuJiaoDian.Controls.Add(Me.DGV_SuQuXian)
        Me.PageSuJiaoDian.Location = New System.Drawing.Point(4, 21)
        Me.PageSuJiaoDian.Name = "PageSuJiaoDian"
        Me.PageSuJiaoDian.Size = New System.Drawing.Size(526, 142)
        Me.PageSuJiaoDian.TabIndex = 2
        Me.PageSuJiaoDian.Text = "竖曲线"
        Me.PageSuJiaoDian.UseVisualStyleBackColor = True
        '
        'DGV_SuQuXian
        '
        Me.DGV_SuQuXian.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_SuQuXian.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DGV_SuQuXian.ColumnHeadersHeight = 25
        Me.DGV_SuQuXian.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33})
        Me.DGV_SuQuXian.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGV_SuQuXian.ContextMenuStrip = Me.RightClickMenu
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.Format = "N4"
        DataGridViewCellStyle19.NullValue = Nothing
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_SuQuXian.DefaultCellStyle = DataGridViewCellStyle19
        Me.DGV_SuQuXian.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_SuQuXian.EnableHeadersVisualStyles = False
        Me.DGV_SuQuXian.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_SuQuXian.Location = New System.Drawing.Point(0, 0)
        Me.DGV_SuQuXian.Name = "DGV_SuQuXian"
        Me.DGV_SuQuXian.RowHeadersVisible = False
        Me.DGV_SuQuXian.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_SuQuXian.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.DGV_SuQuXian.RowTemplate.Height = 23
        Me.DGV_SuQuXian.Size = New System.Drawing.Size(526, 142)
        Me.DGV_SuQuXian.TabIndex = 12
        '
        'DataGridViewTextBoxColumn30
        '
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn30.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn30.HeaderText = "序号"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.Width = 54
        '
        'DataGridViewTextBoxColumn31
        '
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.NullValue = Nothing
        Me.DataGridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn31.HeaderText = "竖交点桩号"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ToolTipText = "竖曲线的竖交点桩号"
        Me.DataGridViewTextBoxColumn31.Width = 90
        '
        'DataGridViewTextBoxColumn32
        '
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn32.HeaderText = "起点高程"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ToolTipText = "竖曲线的竖交点高程"
        Me.DataGridViewTextBoxColumn32.Width = 78
        '
        'DataGridViewTextBoxColumn33
        '
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn33.HeaderText = "竖曲线半径"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ToolTipText = "竖交点所对的竖曲线半径，第一个和最后一个交点无意义，但不能为0，"
        Me.DataGridViewTextBoxColumn33.Width = 90
        '
        'PageChaoGao
        '
        Me.PageChaoGao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PageChaoGao.Controls.Add(Me.SplitContainer6)
        Me.PageChaoGao.Location = New System.Drawing.Point(4, 21)
        Me.PageChaoGao.Name = "PageChaoGao"
        Me.PageChaoGao.Size = New System.Drawing.Size(526, 142)
        Me.PageChaoGao.TabIndex = 5
        Me.PageChaoGao.Text = "超高"
        Me.PageChaoGao.UseVisualStyleBackColor = True
        '
        'SplitContainer6
        '
        Me.SplitContainer6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer6.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer6.Name = "SplitContainer6"
        '
        'SplitContainer6.Panel1
        '
        Me.SplitContainer6.Panel1.Controls.Add(Me.DGV_ZuoChaoGao)
        '
        'SplitContainer6.Panel2
        '
        Me.SplitContainer6.Panel2.Controls.Add(Me.DGV_YouChaoGao)
        Me.SplitContainer6.Size = New System.Drawing.Size(526, 142)
        Me.SplitContainer6.SplitterDistance = 278
        Me.SplitContainer6.TabIndex = 0
        '
        'DGV_ZuoChaoGao
        '
        Me.DGV_ZuoChaoGao.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_ZuoChaoGao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.DGV_ZuoChaoGao.ColumnHeadersHeight = 25
        Me.DGV_ZuoChaoGao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_ZuoChaoGao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_ZuoChaoGao_XuHao, Me.DGV_ZuoChaoGao_ZhuangHao, Me.DGV_ZuoChaoGao_Kuan, Me.DGV_ZuoChaoGao_PoDu})
        Me.DGV_ZuoChaoGao.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGV_ZuoChaoGao.ContextMenuStrip = Me.RightClickMenu
        Me.DGV_ZuoChaoGao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_ZuoChaoGao.EnableHeadersVisualStyles = False
        Me.DGV_ZuoChaoGao.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_ZuoChaoGao.Location = New System.Drawing.Point(0, 0)
        Me.DGV_ZuoChaoGao.Name = "DGV_ZuoChaoGao"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_ZuoChaoGao.RowHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.DGV_ZuoChaoGao.RowHeadersVisible = False
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_ZuoChaoGao.RowsDefaultCellStyle = DataGridViewCellStyle27
        Me.DGV_ZuoChaoGao.RowTemplate.Height = 23
        Me.DGV_ZuoChaoGao.Size = New System.Drawing.Size(276, 140)
        Me.DGV_ZuoChaoGao.TabIndex = 4
        '
        'DGV_ZuoChaoGao_XuHao
        '
        Me.DGV_ZuoChaoGao_XuHao.HeaderText = "序号"
        Me.DGV_ZuoChaoGao_XuHao.Name = "DGV_ZuoChaoGao_XuHao"
        Me.DGV_ZuoChaoGao_XuHao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_ZuoChaoGao_XuHao.Width = 35
        '
        'DGV_ZuoChaoGao_ZhuangHao
        '
        Me.DGV_ZuoChaoGao_ZhuangHao.HeaderText = "桩号"
        Me.DGV_ZuoChaoGao_ZhuangHao.Name = "DGV_ZuoChaoGao_ZhuangHao"
        Me.DGV_ZuoChaoGao_ZhuangHao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_ZuoChaoGao_ZhuangHao.Width = 35
        '
        'DGV_ZuoChaoGao_Kuan
        '
        Me.DGV_ZuoChaoGao_Kuan.HeaderText = "左宽"
        Me.DGV_ZuoChaoGao_Kuan.Name = "DGV_ZuoChaoGao_Kuan"
        Me.DGV_ZuoChaoGao_Kuan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_ZuoChaoGao_Kuan.Width = 35
        '
        'DGV_ZuoChaoGao_PoDu
        '
        Me.DGV_ZuoChaoGao_PoDu.HeaderText = "坡度(%)"
        Me.DGV_ZuoChaoGao_PoDu.Name = "DGV_ZuoChaoGao_PoDu"
        Me.DGV_ZuoChaoGao_PoDu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_ZuoChaoGao_PoDu.Width = 53
        '
        'DGV_YouChaoGao
        '
        Me.DGV_YouChaoGao.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_YouChaoGao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.DGV_YouChaoGao.ColumnHeadersHeight = 25
        Me.DGV_YouChaoGao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_YouChaoGao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_YouChaoGao_XuHao, Me.DGV_YouChaoGao_ZhuangHao, Me.DGV_YouChaoGao_Kuan, Me.DGV_YouChaoGao_PoDu})
        Me.DGV_YouChaoGao.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGV_YouChaoGao.ContextMenuStrip = Me.RightClickMenu
        Me.DGV_YouChaoGao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_YouChaoGao.EnableHeadersVisualStyles = False
        Me.DGV_YouChaoGao.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_YouChaoGao.Location = New System.Drawing.Point(0, 0)
        Me.DGV_YouChaoGao.Name = "DGV_YouChaoGao"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_YouChaoGao.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.DGV_YouChaoGao.RowHeadersVisible = False
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_YouChaoGao.RowsDefaultCellStyle = DataGridViewCellStyle30
        Me.DGV_YouChaoGao.RowTemplate.Height = 23
        Me.DGV_YouChaoGao.Size = New System.Drawing.Size(242, 140)
        Me.DGV_YouChaoGao.TabIndex = 6
        '
        'DGV_YouChaoGao_XuHao
        '
        Me.DGV_YouChaoGao_XuHao.HeaderText = "序号"
        Me.DGV_YouChaoGao_XuHao.Name = "DGV_YouChaoGao_XuHao"
        Me.DGV_YouChaoGao_XuHao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_YouChaoGao_XuHao.Width = 35
        '
        'DGV_YouChaoGao_ZhuangHao
        '
        Me.DGV_YouChaoGao_ZhuangHao.HeaderText = "桩号"
        Me.DGV_YouChaoGao_ZhuangHao.Name = "DGV_YouChaoGao_ZhuangHao"
        Me.DGV_YouChaoGao_ZhuangHao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_YouChaoGao_ZhuangHao.Width = 35
        '
        'DGV_YouChaoGao_Kuan
        '
        Me.DGV_YouChaoGao_Kuan.HeaderText = "右宽"
        Me.DGV_YouChaoGao_Kuan.Name = "DGV_YouChaoGao_Kuan"
        Me.DGV_YouChaoGao_Kuan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_YouChaoGao_Kuan.Width = 35
        '
        'DGV_YouChaoGao_PoDu
        '
        Me.DGV_YouChaoGao_PoDu.HeaderText = "坡度(%)"
        Me.DGV_YouChaoGao_PoDu.Name = "DGV_YouChaoGao_PoDu"
        Me.DGV_YouChaoGao_PoDu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_YouChaoGao_PoDu.Width = 53
        '
        'PageBianPo
        '
        Me.PageBianPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PageBianPo.Controls.Add(Me.SplitContainer3)
        Me.PageBianPo.Location = New System.Drawing.Point(4, 21)
        Me.PageBianPo.Name = "PageBianPo"
        Me.PageBianPo.Size = New System.Drawing.Size(526, 142)
        Me.PageBianPo.TabIndex = 4
        Me.PageBianPo.Text = "边坡"
        Me.PageBianPo.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SplitContainer3.Panel1.Controls.Add(Me.CustomDGV_ZuoBianPo)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SplitContainer3.Panel2.Controls.Add(Me.CustomDGV_YouBianPo)
        Me.SplitContainer3.Size = New System.Drawing.Size(526, 142)
        Me.SplitContainer3.SplitterDistance = 330
        Me.SplitContainer3.TabIndex = 0
        '
        'CustomDGV_ZuoBianPo
        '
        Me.CustomDGV_ZuoBianPo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDGV_ZuoBianPo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.CustomDGV_ZuoBianPo.ColumnHeadersHeight = 25
        Me.CustomDGV_ZuoBianPo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25})
        Me.CustomDGV_ZuoBianPo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.CustomDGV_ZuoBianPo.ContextMenuStrip = Me.RightClickMenu
        Me.CustomDGV_ZuoBianPo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomDGV_ZuoBianPo.EnableHeadersVisualStyles = False
        Me.CustomDGV_ZuoBianPo.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomDGV_ZuoBianPo.Location = New System.Drawing.Point(0, 0)
        Me.CustomDGV_ZuoBianPo.Name = "CustomDGV_ZuoBianPo"
        Me.CustomDGV_ZuoBianPo.RowHeadersVisible = False
        Me.CustomDGV_ZuoBianPo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomDGV_ZuoBianPo.RowsDefaultCellStyle = DataGridViewCellStyle32
        Me.CustomDGV_ZuoBianPo.RowTemplate.Height = 23
        Me.CustomDGV_ZuoBianPo.Size = New System.Drawing.Size(328, 140)
        Me.CustomDGV_ZuoBianPo.TabIndex = 11
        '
        'DataGridViewTextBoxColumn21
        '
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle33
        Me.DataGridViewTextBoxColumn21.HeaderText = "序号"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Width = 54
        '
        'DataGridViewTextBoxColumn22
        '
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle34.NullValue = Nothing
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridViewTextBoxColumn22.HeaderText = "桩号"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ToolTipText = "边坡断面的桩号"
        Me.DataGridViewTextBoxColumn22.Width = 54
        '
        'DataGridViewTextBoxColumn23
        '
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridViewTextBoxColumn23.HeaderText = "断面格式"
        Me.DataGridViewTextBoxColumn23.Items.AddRange(New Object() {"平距绝对，高差绝对", "平距绝对，高差相对", "平距相对，高差绝对", "平距相对，高差相对"})
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewTextBoxColumn23.ToolTipText = "断面上的点使用的意义"
        Me.DataGridViewTextBoxColumn23.Width = 78
        '
        'DataGridViewTextBoxColumn24
        '
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn24.HeaderText = "平距"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ToolTipText = "按断面格式确的平距"
        Me.DataGridViewTextBoxColumn24.Width = 54
        '
        'DataGridViewTextBoxColumn25
        '
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn25.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn25.HeaderText = "高差"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ToolTipText = "按断面格式确的高差"
        Me.DataGridViewTextBoxColumn25.Width = 54
        '
        'CustomDGV_YouBianPo
        '
        Me.CustomDGV_YouBianPo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle38.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDGV_YouBianPo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.CustomDGV_YouBianPo.ColumnHeadersHeight = 25
        Me.CustomDGV_YouBianPo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewComboBoxColumn1, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29})
        Me.CustomDGV_YouBianPo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.CustomDGV_YouBianPo.ContextMenuStrip = Me.RightClickMenu
        Me.CustomDGV_YouBianPo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomDGV_YouBianPo.EnableHeadersVisualStyles = False
        Me.CustomDGV_YouBianPo.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomDGV_YouBianPo.Location = New System.Drawing.Point(0, 0)
        Me.CustomDGV_YouBianPo.Name = "CustomDGV_YouBianPo"
        Me.CustomDGV_YouBianPo.RowHeadersVisible = False
        Me.CustomDGV_YouBianPo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomDGV_YouBianPo.RowsDefaultCellStyle = DataGridViewCellStyle39
        Me.CustomDGV_YouBianPo.RowTemplate.Height = 23
        Me.CustomDGV_YouBianPo.Size = New System.Drawing.Size(190, 140)
        Me.CustomDGV_YouBianPo.TabIndex = 12
        '
        'DataGridViewTextBoxColumn26
        '
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn26.HeaderText = "序号"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Width = 54
        '
        'DataGridViewTextBoxColumn27
        '
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle41.NullValue = Nothing
        Me.DataGridViewTextBoxColumn27.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewTextBoxColumn27.HeaderText = "桩号"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ToolTipText = "边坡断面的桩号"
        Me.DataGridViewTextBoxColumn27.Width = 54
        '
        'DataGridViewComboBoxColumn1
        '
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewComboBoxColumn1.DefaultCellStyle = DataGridViewCellStyle42
        Me.DataGridViewComboBoxColumn1.HeaderText = "断面格式"
    End Sub
End Class
End Namespace
