Namespace garmeria
Partial Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeStationCoordinatesLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GongLuGongCheng))
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DataGridViewComboBoxColumn1.Items.AddRange(New Object() {"平距绝对，高差绝对", "平距绝对，高差相对", "平距相对，高差绝对", "平距相对，高差相对"})
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        Me.DataGridViewComboBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewComboBoxColumn1.ToolTipText = "断面上的点使用的意义"
        Me.DataGridViewComboBoxColumn1.Width = 78
        '
        'DataGridViewTextBoxColumn28
        '
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn28.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn28.HeaderText = "平距"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ToolTipText = "按断面格式确的平距"
        Me.DataGridViewTextBoxColumn28.Width = 54
        '
        'DataGridViewTextBoxColumn29
        '
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn29.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn29.HeaderText = "高差"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ToolTipText = "按断面格式确的高差"
        Me.DataGridViewTextBoxColumn29.Width = 54
        '
        'pageDuanLian
        '
        Me.pageDuanLian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pageDuanLian.Controls.Add(Me.DGV_DuanLian)
        Me.pageDuanLian.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pageDuanLian.Location = New System.Drawing.Point(4, 21)
        Me.pageDuanLian.Name = "pageDuanLian"
        Me.pageDuanLian.Size = New System.Drawing.Size(526, 142)
        Me.pageDuanLian.TabIndex = 6
        Me.pageDuanLian.Text = "断链"
        Me.pageDuanLian.UseVisualStyleBackColor = True
        '
        'DGV_DuanLian
        '
        Me.DGV_DuanLian.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_DuanLian.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.DGV_DuanLian.ColumnHeadersHeight = 25
        Me.DGV_DuanLian.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_DuanLian.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_DuanLian_XuHao, Me.DGV_DuanLian_LaiZhuangHao, Me.DGV_DuanLian_QuZhuangHao})
        Me.DGV_DuanLian.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGV_DuanLian.ContextMenuStrip = Me.RightClickMenu
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_DuanLian.DefaultCellStyle = DataGridViewCellStyle32
        Me.DGV_DuanLian.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_DuanLian.EnableHeadersVisualStyles = False
        Me.DGV_DuanLian.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_DuanLian.Location = New System.Drawing.Point(0, 0)
        Me.DGV_DuanLian.Name = "DGV_DuanLian"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle33.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_DuanLian.RowHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.DGV_DuanLian.RowHeadersVisible = False
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_DuanLian.RowsDefaultCellStyle = DataGridViewCellStyle39
        Me.DGV_DuanLian.RowTemplate.Height = 23
        Me.DGV_DuanLian.Size = New System.Drawing.Size(526, 142)
        Me.DGV_DuanLian.TabIndex = 5
        '
        'DGV_DuanLian_XuHao
        '
        Me.DGV_DuanLian_XuHao.HeaderText = "序号"
        Me.DGV_DuanLian_XuHao.Name = "DGV_DuanLian_XuHao"
        Me.DGV_DuanLian_XuHao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_DuanLian_XuHao.Width = 35
        '
        'DGV_DuanLian_LaiZhuangHao
        '
        Me.DGV_DuanLian_LaiZhuangHao.HeaderText = "来向桩号"
        Me.DGV_DuanLian_LaiZhuangHao.Name = "DGV_DuanLian_LaiZhuangHao"
        Me.DGV_DuanLian_LaiZhuangHao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_DuanLian_LaiZhuangHao.ToolTipText = "从开始处推算到此的桩号"
        Me.DGV_DuanLian_LaiZhuangHao.Width = 59
        '
        'DGV_DuanLian_QuZhuangHao
        '
        DataGridViewCellStyle40.Format = "N4"
        DataGridViewCellStyle40.NullValue = Nothing
        Me.DGV_DuanLian_QuZhuangHao.DefaultCellStyle = DataGridViewCellStyle40
        Me.DGV_DuanLian_QuZhuangHao.HeaderText = "去向桩号"
        Me.DGV_DuanLian_QuZhuangHao.Name = "DGV_DuanLian_QuZhuangHao"
        Me.DGV_DuanLian_QuZhuangHao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGV_DuanLian_QuZhuangHao.ToolTipText = "从断链处向后推算的桩号"
        Me.DGV_DuanLian_QuZhuangHao.Width = 59
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SplitContainer2.Panel1.Controls.Add(Me.PictureBox_ZuoBiaoToZhuangHao)
        Me.SplitContainer2.Panel1.Controls.Add(Me.PictureBox_ZhuiPo)
        Me.SplitContainer2.Panel1.Controls.Add(Me.PictureBox_DanXianYuan)
        Me.SplitContainer2.Panel1.Controls.Add(Me.PictureBox_PiLiangJiSuan)
        Me.SplitContainer2.Panel1.Controls.Add(Me.PictureBox_DaDiToSiGong)
        Me.SplitContainer2.Panel1.Controls.Add(Me.PictureBox_SuiDongDuanMian)
        Me.SplitContainer2.Panel1.Controls.Add(Me.PictureBox_ZhuangHaoToZuoBiao)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SplitContainer2.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer2.Size = New System.Drawing.Size(814, 293)
        Me.SplitContainer2.SplitterDistance = 209
        Me.SplitContainer2.TabIndex = 0
        '
        'PictureBox_ZuoBiaoToZhuangHao
        '
        Me.PictureBox_ZuoBiaoToZhuangHao.Image = My.Resources.Resources.坐标计算
        Me.PictureBox_ZuoBiaoToZhuangHao.Location = New System.Drawing.Point(114, 5)
        Me.PictureBox_ZuoBiaoToZhuangHao.Name = "PictureBox_ZuoBiaoToZhuangHao"
        Me.PictureBox_ZuoBiaoToZhuangHao.Size = New System.Drawing.Size(54, 44)
        Me.PictureBox_ZuoBiaoToZhuangHao.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_ZuoBiaoToZhuangHao.TabIndex = 8
        Me.PictureBox_ZuoBiaoToZhuangHao.TabStop = False
        '
        'PictureBox_ZhuiPo
        '
        Me.PictureBox_ZhuiPo.Image = My.Resources.Resources.锥坡51
        Me.PictureBox_ZhuiPo.Location = New System.Drawing.Point(57, 4)
        Me.PictureBox_ZhuiPo.Name = "PictureBox_ZhuiPo"
        Me.PictureBox_ZhuiPo.Size = New System.Drawing.Size(50, 43)
        Me.PictureBox_ZhuiPo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_ZhuiPo.TabIndex = 7
        Me.PictureBox_ZhuiPo.TabStop = False
        '
        'PictureBox_DanXianYuan
        '
        Me.PictureBox_DanXianYuan.Image = My.Resources.Resources.线元
        Me.PictureBox_DanXianYuan.Location = New System.Drawing.Point(211, 49)
        Me.PictureBox_DanXianYuan.Name = "PictureBox_DanXianYuan"
        Me.PictureBox_DanXianYuan.Size = New System.Drawing.Size(115, 90)
        Me.PictureBox_DanXianYuan.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_DanXianYuan.TabIndex = 6
        Me.PictureBox_DanXianYuan.TabStop = False
        '
        'PictureBox_PiLiangJiSuan
        '
        Me.PictureBox_PiLiangJiSuan.Image = My.Resources.Resources.批量计算1
        Me.PictureBox_PiLiangJiSuan.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox_PiLiangJiSuan.Name = "PictureBox_PiLiangJiSuan"
        Me.PictureBox_PiLiangJiSuan.Size = New System.Drawing.Size(50, 43)
        Me.PictureBox_PiLiangJiSuan.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_PiLiangJiSuan.TabIndex = 4
        Me.PictureBox_PiLiangJiSuan.TabStop = False
        '
        'PictureBox_DaDiToSiGong
        '
        Me.PictureBox_DaDiToSiGong.Image = My.Resources.Resources.坐标系1
        Me.PictureBox_DaDiToSiGong.Location = New System.Drawing.Point(211, 156)
        Me.PictureBox_DaDiToSiGong.Name = "PictureBox_DaDiToSiGong"
        Me.PictureBox_DaDiToSiGong.Size = New System.Drawing.Size(91, 100)
        Me.PictureBox_DaDiToSiGong.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_DaDiToSiGong.TabIndex = 0
        Me.PictureBox_DaDiToSiGong.TabStop = False
        '
        'PictureBox_SuiDongDuanMian
        '
        Me.PictureBox_SuiDongDuanMian.Location = New System.Drawing.Point(3, 52)
        Me.PictureBox_SuiDongDuanMian.Name = "PictureBox_SuiDongDuanMian"
        Me.PictureBox_SuiDongDuanMian.Size = New System.Drawing.Size(50, 43)
        Me.PictureBox_SuiDongDuanMian.TabIndex = 3
        Me.PictureBox_SuiDongDuanMian.TabStop = False
        '
        'PictureBox_ZhuangHaoToZuoBiao
        '
        Me.PictureBox_ZhuangHaoToZuoBiao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox_ZhuangHaoToZuoBiao.Location = New System.Drawing.Point(56, 52)
        Me.PictureBox_ZhuangHaoToZuoBiao.Name = "PictureBox_ZhuangHaoToZuoBiao"
        Me.PictureBox_ZhuangHaoToZuoBiao.Size = New System.Drawing.Size(50, 43)
        Me.PictureBox_ZhuangHaoToZuoBiao.TabIndex = 1
        Me.PictureBox_ZhuangHaoToZuoBiao.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Page_ZuoBiao)
        Me.TabControl1.Controls.Add(Me.Page_PiLiangJiSuan)
        Me.TabControl1.Controls.Add(Me.Page_SuiDao)
        Me.TabControl1.Controls.Add(Me.Page_ZuiPo)
        Me.TabControl1.Controls.Add(Me.Page_DanXianYuan)
        Me.TabControl1.Controls.Add(Me.Page_PolAndRec)
        Me.TabControl1.Controls.Add(Me.Page_DaDitoSiGong)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(528, 158)
        Me.TabControl1.TabIndex = 13
        '
        'Page_ZuoBiao
        '
        Me.Page_ZuoBiao.AutoScroll = True
        Me.Page_ZuoBiao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Page_ZuoBiao.Controls.Add(Me.TABZuoBiao_DGV)
        Me.Page_ZuoBiao.Controls.Add(Me.ToolStrip1)
        Me.Page_ZuoBiao.ForeColor = System.Drawing.Color.Black
        Me.Page_ZuoBiao.Location = New System.Drawing.Point(4, 21)
        Me.Page_ZuoBiao.Name = "Page_ZuoBiao"
        Me.Page_ZuoBiao.Padding = New System.Windows.Forms.Padding(3)
        Me.Page_ZuoBiao.Size = New System.Drawing.Size(520, 133)
        Me.Page_ZuoBiao.TabIndex = 0
        Me.Page_ZuoBiao.Text = "桩号<->坐标"
        Me.Page_ZuoBiao.UseVisualStyleBackColor = True
        '
        'TABZuoBiao_DGV
        '
        Me.TABZuoBiao_DGV.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle34.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TABZuoBiao_DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.TABZuoBiao_DGV.ColumnHeadersHeight = 25
        Me.TABZuoBiao_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.TABZuoBiao_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TABZuoBiao_DGV_XuHao, Me.TABZuoBiao_DGV_ZhaungHao, Me.TABZuoBiao_DGV_PianJu, Me.TABZuoBiao_DGV_XieJiaoDu, Me.TABZuoBiao_DGV_X, Me.TABZuoBiao_DGV_Y, Me.TABZuoBiao_DGV_H, Me.TABZuoBiao_DGV_FangWei, Me.TABZuoBiao_DGV_PingJu, Me.TABZuoBiao_DGV_ToFangWeiJiao, Me.TABZuoBiao_DGV_Note})
        Me.TABZuoBiao_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.TABZuoBiao_DGV.ContextMenuStrip = Me.RightClickMenu
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle35.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle35.Format = "N4"
        DataGridViewCellStyle35.NullValue = Nothing
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TABZuoBiao_DGV.DefaultCellStyle = DataGridViewCellStyle35
        Me.TABZuoBiao_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TABZuoBiao_DGV.EnableHeadersVisualStyles = False
        Me.TABZuoBiao_DGV.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TABZuoBiao_DGV.Location = New System.Drawing.Point(3, 28)
        Me.TABZuoBiao_DGV.Name = "TABZuoBiao_DGV"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle36.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TABZuoBiao_DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.TABZuoBiao_DGV.RowHeadersVisible = False
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TABZuoBiao_DGV.RowsDefaultCellStyle = DataGridViewCellStyle37
        Me.TABZuoBiao_DGV.RowTemplate.Height = 23
        Me.TABZuoBiao_DGV.Size = New System.Drawing.Size(514, 102)
        Me.TABZuoBiao_DGV.TabIndex = 9
        '
        'TABZuoBiao_DGV_XuHao
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.Format = "000"
        DataGridViewCellStyle25.NullValue = Nothing
        Me.TABZuoBiao_DGV_XuHao.DefaultCellStyle = DataGridViewCellStyle25
        Me.TABZuoBiao_DGV_XuHao.HeaderText = "序号"
        Me.TABZuoBiao_DGV_XuHao.Name = "TABZuoBiao_DGV_XuHao"
        Me.TABZuoBiao_DGV_XuHao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TABZuoBiao_DGV_XuHao.Width = 35
        '
        'TABZuoBiao_DGV_ZhaungHao
        '
        Me.TABZuoBiao_DGV_ZhaungHao.HeaderText = "桩号"
        Me.TABZuoBiao_DGV_ZhaungHao.Name = "TABZuoBiao_DGV_ZhaungHao"
        Me.TABZuoBiao_DGV_ZhaungHao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TABZuoBiao_DGV_ZhaungHao.Width = 35
        '
        'TABZuoBiao_DGV_PianJu
        '
        Me.TABZuoBiao_DGV_PianJu.HeaderText = "距中"
        Me.TABZuoBiao_DGV_PianJu.Name = "TABZuoBiao_DGV_PianJu"
        Me.TABZuoBiao_DGV_PianJu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TABZuoBiao_DGV_PianJu.Width = 35
        '
        'TABZuoBiao_DGV_XieJiaoDu
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.Format = "#000.000000"
        DataGridViewCellStyle26.NullValue = "90.000000"
        Me.TABZuoBiao_DGV_XieJiaoDu.DefaultCellStyle = DataGridViewCellStyle26
        Me.TABZuoBiao_DGV_XieJiaoDu.HeaderText = "斜交角度"
        Me.TABZuoBiao_DGV_XieJiaoDu.Name = "TABZuoBiao_DGV_XieJiaoDu"
        Me.TABZuoBiao_DGV_XieJiaoDu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TABZuoBiao_DGV_XieJiaoDu.ToolTipText = "计算点和中线的角度值，0-360间。"
        Me.TABZuoBiao_DGV_XieJiaoDu.Width = 60
        '
        'TABZuoBiao_DGV_X
        '
        Me.TABZuoBiao_DGV_X.HeaderText = "X坐标"
        Me.TABZuoBiao_DGV_X.Name = "TABZuoBiao_DGV_X"
        Me.TABZuoBiao_DGV_X.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TABZuoBiao_DGV_X.Width = 41
        '
        'TABZuoBiao_DGV_Y
        '
        Me.TABZuoBiao_DGV_Y.HeaderText = "Y坐标"
        Me.TABZuoBiao_DGV_Y.Name = "TABZuoBiao_DGV_Y"
        Me.TABZuoBiao_DGV_Y.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TABZuoBiao_DGV_Y.Width = 41
        '
        'TABZuoBiao_DGV_H
        '
        Me.TABZuoBiao_DGV_H.HeaderText = "H高程"
        Me.TABZuoBiao_DGV_H.Name = "TABZuoBiao_DGV_H"
        Me.TABZuoBiao_DGV_H.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TABZuoBiao_DGV_H.Width = 41
        '
        'TABZuoBiao_DGV_FangWei
        '
        Me.TABZuoBiao_DGV_FangWei.HeaderText = "切线方位"
        Me.TABZuoBiao_DGV_FangWei.Name = "TABZuoBiao_DGV_FangWei"
        Me.TABZuoBiao_DGV_FangWei.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TABZuoBiao_DGV_FangWei.Width = 59
        '
        'TABZuoBiao_DGV_PingJu
        '
        Me.TABZuoBiao_DGV_PingJu.HeaderText = "测站到点平距"
        Me.TABZuoBiao_DGV_PingJu.Name = "TABZuoBiao_DGV_PingJu"
        Me.TABZuoBiao_DGV_PingJu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TABZuoBiao_DGV_PingJu.Width = 83
        '
        'TABZuoBiao_DGV_ToFangWeiJiao
        '
        Me.TABZuoBiao_DGV_ToFangWeiJiao.HeaderText = "方位角"
        Me.TABZuoBiao_DGV_ToFangWeiJiao.Name = "TABZuoBiao_DGV_ToFangWeiJiao"
        Me.TABZuoBiao_DGV_ToFangWeiJiao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TABZuoBiao_DGV_ToFangWeiJiao.Width = 47
        '
        'TABZuoBiao_DGV_Note
        '
        Me.TABZuoBiao_DGV_Note.HeaderText = "备注"
        Me.TABZuoBiao_DGV_Note.Name = "TABZuoBiao_DGV_Note"
        Me.TABZuoBiao_DGV_Note.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TABZuoBiao_DGV_Note.Width = 35
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TabZuoBiaoToolBut_ZHtoZB, Me.ToolStripSeparator1, Me.TabZuoBiaoToolBut_ZBtoZH, Me.ToolStripSeparator10, Me.TabZuoBiaoToolBut_FangYang, Me.ToolStripSeparator11, Me.ToolStripLabel1, Me.ToolStripComboBoxKongZhiDian, Me.ToolStripLabel2, Me.ToolStripTextBox_KongZi_X, Me.ToolStripLabel3, Me.ToolStripTextBox_KongZi_Y, Me.ToolStripTextBox_JiaRu, Me.ToolStripSeparator12, Me.ToolStripTextBox_ReadPoint, Me.ToolStripSeparator13})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(514, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TabZuoBiaoToolBut_ZHtoZB
        '
        Me.TabZuoBiaoToolBut_ZHtoZB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TabZuoBiaoToolBut_ZHtoZB.Image = CType(resources.GetObject("TabZuoBiaoToolBut_ZHtoZB.Image"), System.Drawing.Image)
        Me.TabZuoBiaoToolBut_ZHtoZB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TabZuoBiaoToolBut_ZHtoZB.Name = "TabZuoBiaoToolBut_ZHtoZB"
        Me.TabZuoBiaoToolBut_ZHtoZB.Size = New System.Drawing.Size(81, 22)
        Me.TabZuoBiaoToolBut_ZHtoZB.Text = "桩号计算坐标"
        Me.TabZuoBiaoToolBut_ZHtoZB.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TabZuoBiaoToolBut_ZBtoZH
        '
        Me.TabZuoBiaoToolBut_ZBtoZH.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TabZuoBiaoToolBut_ZBtoZH.Image = CType(resources.GetObject("TabZuoBiaoToolBut_ZBtoZH.Image"), System.Drawing.Image)
        Me.TabZuoBiaoToolBut_ZBtoZH.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TabZuoBiaoToolBut_ZBtoZH.Name = "TabZuoBiaoToolBut_ZBtoZH"
        Me.TabZuoBiaoToolBut_ZBtoZH.Size = New System.Drawing.Size(81, 22)
        Me.TabZuoBiaoToolBut_ZBtoZH.Text = "坐标计算桩号"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'TabZuoBiaoToolBut_FangYang
        '
        Me.TabZuoBiaoToolBut_FangYang.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TabZuoBiaoToolBut_FangYang.ForeColor = System.Drawing.Color.Black
        Me.TabZuoBiaoToolBut_FangYang.Image = CType(resources.GetObject("TabZuoBiaoToolBut_FangYang.Image"), System.Drawing.Image)
        Me.TabZuoBiaoToolBut_FangYang.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TabZuoBiaoToolBut_FangYang.Name = "TabZuoBiaoToolBut_FangYang"
        Me.TabZuoBiaoToolBut_FangYang.Size = New System.Drawing.Size(57, 22)
        Me.TabZuoBiaoToolBut_FangYang.Text = "同时放样"
        Me.TabZuoBiaoToolBut_FangYang.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.TabZuoBiaoToolBut_FangYang.ToolTipText = "现在处于需要放样状态，如不需要放样，请单击该按钮"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(35, 22)
        Me.ToolStripLabel1.Text = "测站:"
        '
        'ToolStripComboBoxKongZhiDian
        '
        Me.ToolStripComboBoxKongZhiDian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripComboBoxKongZhiDian.Name = "ToolStripComboBoxKongZhiDian"
        Me.ToolStripComboBoxKongZhiDian.Size = New System.Drawing.Size(80, 25)
        Me.ToolStripComboBoxKongZhiDian.ToolTipText = "输入测站点点名或是在列表中选择控制点"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(17, 22)
        Me.ToolStripLabel2.Text = "X:"
        '
        'ToolStripTextBox_KongZi_X
        '
        Me.ToolStripTextBox_KongZi_X.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTextBox_KongZi_X.Name = "ToolStripTextBox_KongZi_X"
        Me.ToolStripTextBox_KongZi_X.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.ToolStripTextBox_KongZi_X.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTextBox_KongZi_X.ToolTipText = "如果没有选择测站点，在此处输入测站X坐标"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(17, 22)
        Me.ToolStripLabel3.Text = "Y:"
        '
        'ToolStripTextBox_KongZi_Y
        '
        Me.ToolStripTextBox_KongZi_Y.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTextBox_KongZi_Y.Name = "ToolStripTextBox_KongZi_Y"
        Me.ToolStripTextBox_KongZi_Y.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.ToolStripTextBox_KongZi_Y.Size = New System.Drawing.Size(100, 21)
        Me.ToolStripTextBox_KongZi_Y.ToolTipText = "如果没有选择测站点，在此处输入测站Y坐标"
        '
        'ToolStripTextBox_JiaRu
        '
        Me.ToolStripTextBox_JiaRu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripTextBox_JiaRu.Image = CType(resources.GetObject("ToolStripTextBox_JiaRu.Image"), System.Drawing.Image)
        Me.ToolStripTextBox_JiaRu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripTextBox_JiaRu.Name = "ToolStripTextBox_JiaRu"
        Me.ToolStripTextBox_JiaRu.Size = New System.Drawing.Size(33, 16)
        Me.ToolStripTextBox_JiaRu.Text = "加入"
        Me.ToolStripTextBox_JiaRu.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolStripTextBox_JiaRu.ToolTipText = "将当前测站加入到控制点中"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripTextBox_ReadPoint
        '
        Me.ToolStripTextBox_ReadPoint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripTextBox_ReadPoint.Image = CType(resources.GetObject("ToolStripTextBox_ReadPoint.Image"), System.Drawing.Image)
        Me.ToolStripTextBox_ReadPoint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripTextBox_ReadPoint.Name = "ToolStripTextBox_ReadPoint"
        Me.ToolStripTextBox_ReadPoint.Size = New System.Drawing.Size(33, 16)
        Me.ToolStripTextBox_ReadPoint.Text = "读入"
        Me.ToolStripTextBox_ReadPoint.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolStripTextBox_ReadPoint.ToolTipText = "读入文件中的控制点用于测站选择"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'Page_PiLiangJiSuan
        '
        Me.Page_PiLiangJiSuan.BackColor = System.Drawing.Color.Transparent
        Me.Page_PiLiangJiSuan.Controls.Add(Me.DataGridView1)
        Me.Page_PiLiangJiSuan.Controls.Add(Me.ToolStrip2)
        Me.Page_PiLiangJiSuan.Location = New System.Drawing.Point(4, 21)
        Me.Page_PiLiangJiSuan.Name = "Page_PiLiangJiSuan"
        Me.Page_PiLiangJiSuan.Size = New System.Drawing.Size(520, 133)
        Me.Page_PiLiangJiSuan.TabIndex = 2
        Me.Page_PiLiangJiSuan.Text = "批量计算"
        Me.Page_PiLiangJiSuan.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridView1.ColumnHeadersHeight = 25
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn10})
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DataGridView1.ContextMenuStrip = Me.RightClickMenu
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.Format = "N4"
        DataGridViewCellStyle18.NullValue = Nothing
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGridView1.Location = New System.Drawing.Point(0, 25)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.Size = New System.Drawing.Size(520, 108)
        Me.DataGridView1.TabIndex = 9
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "序号"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 54
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "桩号"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 54
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "距中"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 54
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "X坐标"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Y坐标"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "H高程"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "切线方位"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 78
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "备注"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 54
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabe_waySTtoEnd, Me.ToolStripLabel4, Me.ToolStripTbx_StartZhuangHao, Me.ToolStripLabel5, Me.ToolStripTbx_EndZhuangHao, Me.ToolStripLabel6, Me.ToolStripTbx_PianJu, Me.ToolStripLabel7, Me.ToolStripTbx_JianJu, Me.ToolStripSeparator14, Me.ToolStripButton_PianLianStart, Me.ToolStripSeparator15, Me.ToolStripProgressBar1})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(520, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabe_waySTtoEnd
        '
        Me.ToolStripLabe_waySTtoEnd.Name = "ToolStripLabe_waySTtoEnd"
        Me.ToolStripLabe_waySTtoEnd.Size = New System.Drawing.Size(59, 22)
        Me.ToolStripLabe_waySTtoEnd.Text = "计算范围:"
        Me.ToolStripLabe_waySTtoEnd.ToolTipText = "当前线路起始桩号，超出则无法计算"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(17, 22)
        Me.ToolStripLabel4.Text = "从"
        '
        'ToolStripTbx_StartZhuangHao
        '
        Me.ToolStripTbx_StartZhuangHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTbx_StartZhuangHao.Name = "ToolStripTbx_StartZhuangHao"
        Me.ToolStripTbx_StartZhuangHao.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.ToolStripTbx_StartZhuangHao.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTbx_StartZhuangHao.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTbx_StartZhuangHao.ToolTipText = "指量计算的起始桩号"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(17, 22)
        Me.ToolStripLabel5.Text = "到"
        '
        'ToolStripTbx_EndZhuangHao
        '
        Me.ToolStripTbx_EndZhuangHao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTbx_EndZhuangHao.Name = "ToolStripTbx_EndZhuangHao"
        Me.ToolStripTbx_EndZhuangHao.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.ToolStripTbx_EndZhuangHao.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTbx_EndZhuangHao.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(41, 22)
        Me.ToolStripLabel6.Text = "距中："
        '
        'ToolStripTbx_PianJu
        '
        Me.ToolStripTbx_PianJu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTbx_PianJu.Name = "ToolStripTbx_PianJu"
        Me.ToolStripTbx_PianJu.TextBox.MinimumSize = New System.Drawing.Size(50, 0)
        Me.ToolStripTbx_PianJu.Size = New System.Drawing.Size(50, 25)
        Me.ToolStripTbx_PianJu.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTbx_PianJu.ToolTipText = "计算的位置，左负右正中心为0"
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(35, 22)
        Me.ToolStripLabel7.Text = "间距:"
        '
        'ToolStripTbx_JianJu
        '
        Me.ToolStripTbx_JianJu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTbx_JianJu.Name = "ToolStripTbx_JianJu"
        Me.ToolStripTbx_JianJu.TextBox.MinimumSize = New System.Drawing.Size(50, 0)
        Me.ToolStripTbx_JianJu.Size = New System.Drawing.Size(50, 25)
        Me.ToolStripTbx_JianJu.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripTbx_JianJu.ToolTipText = "批量计算的间距"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_PianLianStart
        '
        Me.ToolStripButton_PianLianStart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_PianLianStart.Image = CType(resources.GetObject("ToolStripButton_PianLianStart.Image"), System.Drawing.Image)
        Me.ToolStripButton_PianLianStart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_PianLianStart.Name = "ToolStripButton_PianLianStart"
        Me.ToolStripButton_PianLianStart.Size = New System.Drawing.Size(57, 16)
        Me.ToolStripButton_PianLianStart.Text = "开始计算"
        Me.ToolStripButton_PianLianStart.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripProgressBar1.Visible = False
        '
        'Page_SuiDao
        '
        Me.Page_SuiDao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Page_SuiDao.Controls.Add(Me.CustomDataGridView_suiDongOutput)
        Me.Page_SuiDao.Controls.Add(Me.CustomDataGridView_suiDongInput)
        Me.Page_SuiDao.Controls.Add(Me.ToolStripSuiDong)
        Me.Page_SuiDao.Location = New System.Drawing.Point(4, 21)
        Me.Page_SuiDao.Name = "Page_SuiDao"
        Me.Page_SuiDao.Size = New System.Drawing.Size(520, 133)
        Me.Page_SuiDao.TabIndex = 5
        Me.Page_SuiDao.Text = "隧洞断面"
        Me.Page_SuiDao.UseVisualStyleBackColor = True
        '
        'CustomDataGridView_suiDongOutput
        '
        Me.CustomDataGridView_suiDongOutput.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle38.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDataGridView_suiDongOutput.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.CustomDataGridView_suiDongOutput.ColumnHeadersHeight = 25
        Me.CustomDataGridView_suiDongOutput.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Page_SuiDong_DGV_OutXuHao, Me.Page_SuiDong_DGV_OutX, Me.Page_SuiDong_DGV_OutY, Me.Page_SuiDong_DGV_OutH, Me.Page_SuiDong_DGV_OutChao, Me.Page_SuiDong_DGV_OutQian, Me.Page_SuiDong_DGV_OutZhuangHao, Me.Page_SuiDong_DGV_OutPianJu, Me.Page_SuiDong_DGV_OutDiBuGao})
        Me.CustomDataGridView_suiDongOutput.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.CustomDataGridView_suiDongOutput.ContextMenuStrip = Me.RightClickMenu
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.Format = "N4"
        DataGridViewCellStyle24.NullValue = Nothing
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CustomDataGridView_suiDongOutput.DefaultCellStyle = DataGridViewCellStyle24
        Me.CustomDataGridView_suiDongOutput.EnableHeadersVisualStyles = False
        Me.CustomDataGridView_suiDongOutput.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomDataGridView_suiDongOutput.Location = New System.Drawing.Point(53, 101)
        Me.CustomDataGridView_suiDongOutput.Name = "CustomDataGridView_suiDongOutput"
        Me.CustomDataGridView_suiDongOutput.RowHeadersVisible = False
        Me.CustomDataGridView_suiDongOutput.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomDataGridView_suiDongOutput.RowsDefaultCellStyle = DataGridViewCellStyle28
        Me.CustomDataGridView_suiDongOutput.RowTemplate.Height = 23
        Me.CustomDataGridView_suiDongOutput.Size = New System.Drawing.Size(489, 66)
        Me.CustomDataGridView_suiDongOutput.TabIndex = 4
        '
        'Page_SuiDong_DGV_OutXuHao
        '
        Me.Page_SuiDong_DGV_OutXuHao.HeaderText = "序号"
        Me.Page_SuiDong_DGV_OutXuHao.Name = "Page_SuiDong_DGV_OutXuHao"
        Me.Page_SuiDong_DGV_OutXuHao.Width = 54
        '
        'Page_SuiDong_DGV_OutX
        '
        Me.Page_SuiDong_DGV_OutX.HeaderText = "实测点X"
        Me.Page_SuiDong_DGV_OutX.Name = "Page_SuiDong_DGV_OutX"
        Me.Page_SuiDong_DGV_OutX.Width = 72
        '
        'Page_SuiDong_DGV_OutY
        '
        Me.Page_SuiDong_DGV_OutY.HeaderText = "实测点Y"
        Me.Page_SuiDong_DGV_OutY.Name = "Page_SuiDong_DGV_OutY"
        Me.Page_SuiDong_DGV_OutY.Width = 72
        '
        'Page_SuiDong_DGV_OutH
        '
        Me.Page_SuiDong_DGV_OutH.HeaderText = "实测点H"
        Me.Page_SuiDong_DGV_OutH.Name = "Page_SuiDong_DGV_OutH"
        Me.Page_SuiDong_DGV_OutH.Width = 72
        '
        'Page_SuiDong_DGV_OutChao
        '
        Me.Page_SuiDong_DGV_OutChao.HeaderText = "超挖"
        Me.Page_SuiDong_DGV_OutChao.Name = "Page_SuiDong_DGV_OutChao"
        Me.Page_SuiDong_DGV_OutChao.Width = 54
        '
        'Page_SuiDong_DGV_OutQian
        '
        Me.Page_SuiDong_DGV_OutQian.HeaderText = "欠挖"
        Me.Page_SuiDong_DGV_OutQian.Name = "Page_SuiDong_DGV_OutQian"
        Me.Page_SuiDong_DGV_OutQian.Width = 54
        '
        'Page_SuiDong_DGV_OutZhuangHao
        '
        Me.Page_SuiDong_DGV_OutZhuangHao.HeaderText = "桩号"
        Me.Page_SuiDong_DGV_OutZhuangHao.Name = "Page_SuiDong_DGV_OutZhuangHao"
        Me.Page_SuiDong_DGV_OutZhuangHao.Width = 54
        '
        'Page_SuiDong_DGV_OutPianJu
        '
        Me.Page_SuiDong_DGV_OutPianJu.HeaderText = "距中"
        Me.Page_SuiDong_DGV_OutPianJu.Name = "Page_SuiDong_DGV_OutPianJu"
        Me.Page_SuiDong_DGV_OutPianJu.Width = 54
        '
        'Page_SuiDong_DGV_OutDiBuGao
        '
        Me.Page_SuiDong_DGV_OutDiBuGao.HeaderText = "底板高"
        Me.Page_SuiDong_DGV_OutDiBuGao.Name = "Page_SuiDong_DGV_OutDiBuGao"
        Me.Page_SuiDong_DGV_OutDiBuGao.Width = 66
        '
        'CustomDataGridView_suiDongInput
        '
        Me.CustomDataGridView_suiDongInput.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDataGridView_suiDongInput.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.CustomDataGridView_suiDongInput.ColumnHeadersHeight = 25
        Me.CustomDataGridView_suiDongInput.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Page_SuiDong_DGV_XueHao, Me.Page_SuiDong_DGV_QiX, Me.Page_SuiDong_DGV_QiY, Me.Page_SuiDong_DGV_QiFangWei, Me.Page_SuiDong_DGV_QiR, Me.Page_SuiDong_DGV_ZhongR, Me.Page_SuiDong_DGV_XianChang})
        Me.CustomDataGridView_suiDongInput.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.CustomDataGridView_suiDongInput.ContextMenuStrip = Me.RightClickMenu
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle41.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle41.NullValue = Nothing
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CustomDataGridView_suiDongInput.DefaultCellStyle = DataGridViewCellStyle41
        Me.CustomDataGridView_suiDongInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomDataGridView_suiDongInput.EnableHeadersVisualStyles = False
        Me.CustomDataGridView_suiDongInput.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomDataGridView_suiDongInput.Location = New System.Drawing.Point(0, 23)
        Me.CustomDataGridView_suiDongInput.Name = "CustomDataGridView_suiDongInput"
        Me.CustomDataGridView_suiDongInput.RowHeadersVisible = False
        Me.CustomDataGridView_suiDongInput.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomDataGridView_suiDongInput.RowsDefaultCellStyle = DataGridViewCellStyle30
        Me.CustomDataGridView_suiDongInput.RowTemplate.Height = 23
        Me.CustomDataGridView_suiDongInput.Size = New System.Drawing.Size(520, 110)
        Me.CustomDataGridView_suiDongInput.TabIndex = 3
        '
        'Page_SuiDong_DGV_XueHao
        '
        Me.Page_SuiDong_DGV_XueHao.HeaderText = "序号"
        Me.Page_SuiDong_DGV_XueHao.Name = "Page_SuiDong_DGV_XueHao"
        Me.Page_SuiDong_DGV_XueHao.Width = 54
        '
        'Page_SuiDong_DGV_QiX
        '
        Me.Page_SuiDong_DGV_QiX.HeaderText = "起点X"
        Me.Page_SuiDong_DGV_QiX.Name = "Page_SuiDong_DGV_QiX"
        Me.Page_SuiDong_DGV_QiX.Width = 60
        '
        'Page_SuiDong_DGV_QiY
        '
        Me.Page_SuiDong_DGV_QiY.HeaderText = "起点Y"
        Me.Page_SuiDong_DGV_QiY.Name = "Page_SuiDong_DGV_QiY"
        Me.Page_SuiDong_DGV_QiY.Width = 60
        '
        'Page_SuiDong_DGV_QiFangWei
        '
        Me.Page_SuiDong_DGV_QiFangWei.HeaderText = "起点方位角"
        Me.Page_SuiDong_DGV_QiFangWei.Name = "Page_SuiDong_DGV_QiFangWei"
        Me.Page_SuiDong_DGV_QiFangWei.Width = 90
        '
        'Page_SuiDong_DGV_QiR
        '
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.NullValue = Nothing
        Me.Page_SuiDong_DGV_QiR.DefaultCellStyle = DataGridViewCellStyle42
        Me.Page_SuiDong_DGV_QiR.HeaderText = "起点半径"
        Me.Page_SuiDong_DGV_QiR.Name = "Page_SuiDong_DGV_QiR"
        Me.Page_SuiDong_DGV_QiR.Width = 78
        '
        'Page_SuiDong_DGV_ZhongR
        '
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.NullValue = Nothing
        Me.Page_SuiDong_DGV_ZhongR.DefaultCellStyle = DataGridViewCellStyle43
        Me.Page_SuiDong_DGV_ZhongR.HeaderText = "终点半径"
        Me.Page_SuiDong_DGV_ZhongR.Name = "Page_SuiDong_DGV_ZhongR"
        Me.Page_SuiDong_DGV_ZhongR.Width = 78
        '
        'Page_SuiDong_DGV_XianChang
        '
        Me.Page_SuiDong_DGV_XianChang.HeaderText = "线元长"
        Me.Page_SuiDong_DGV_XianChang.Name = "Page_SuiDong_DGV_XianChang"
        Me.Page_SuiDong_DGV_XianChang.Width = 66
        '
        'ToolStripSuiDong
        '
        Me.ToolStripSuiDong.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ToolStripSuiDong.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSuiDong_InputOrCal, Me.ToolStripSeparator16, Me.ToolStripSuiDong_SsaveDuanMian, Me.ToolStripSeparator18, Me.ToolStripSuiDong_ReadDuanMian, Me.ToolStripSeparator17, Me.ToolStripSuiDong_selectXianLu, Me.ToolStripSeparator19, Me.ToolStripButton_DongToXian, Me.ToolStripTextBox_DongToXian, Me.ToolStripSeparator4, Me.ToolStripSuiDong_ReadSiCeDian, Me.ToolStripSeparator21, Me.ToolStripSuiDong_CalDuanMian})
        Me.ToolStripSuiDong.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStripSuiDong.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripSuiDong.Name = "ToolStripSuiDong"
        Me.ToolStripSuiDong.Size = New System.Drawing.Size(520, 23)
        Me.ToolStripSuiDong.TabIndex = 0
        Me.ToolStripSuiDong.Text = "ToolStrip3"
        '
        'ToolStripSuiDong_InputOrCal
        '
        Me.ToolStripSuiDong_InputOrCal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSuiDong_InputOrCal.Image = CType(resources.GetObject("ToolStripSuiDong_InputOrCal.Image"), System.Drawing.Image)
        Me.ToolStripSuiDong_InputOrCal.ImageTransparentColor = System.Drawing.Color.Magenta
    End Sub

End Class
End Namespace
