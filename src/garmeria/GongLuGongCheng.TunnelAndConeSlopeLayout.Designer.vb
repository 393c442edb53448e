Namespace garmeria
Partial Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTunnelAndConeSlopeLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GongLuGongCheng))
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStripSuiDong_InputOrCal.Name = "ToolStripSuiDong_InputOrCal"
        Me.ToolStripSuiDong_InputOrCal.Size = New System.Drawing.Size(57, 16)
        Me.ToolStripSuiDong_InputOrCal.Text = "输入状态"
        Me.ToolStripSuiDong_InputOrCal.ToolTipText = "现在是在计算断面的界面，要输入请点击转换到输入界面"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripSuiDong_SsaveDuanMian
        '
        Me.ToolStripSuiDong_SsaveDuanMian.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSuiDong_SsaveDuanMian.Image = CType(resources.GetObject("ToolStripSuiDong_SsaveDuanMian.Image"), System.Drawing.Image)
        Me.ToolStripSuiDong_SsaveDuanMian.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSuiDong_SsaveDuanMian.Name = "ToolStripSuiDong_SsaveDuanMian"
        Me.ToolStripSuiDong_SsaveDuanMian.Size = New System.Drawing.Size(33, 16)
        Me.ToolStripSuiDong_SsaveDuanMian.Text = "存入"
        Me.ToolStripSuiDong_SsaveDuanMian.ToolTipText = "将当前输入的断面数据写入文件"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripSuiDong_ReadDuanMian
        '
        Me.ToolStripSuiDong_ReadDuanMian.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSuiDong_ReadDuanMian.Image = CType(resources.GetObject("ToolStripSuiDong_ReadDuanMian.Image"), System.Drawing.Image)
        Me.ToolStripSuiDong_ReadDuanMian.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSuiDong_ReadDuanMian.Name = "ToolStripSuiDong_ReadDuanMian"
        Me.ToolStripSuiDong_ReadDuanMian.Size = New System.Drawing.Size(33, 16)
        Me.ToolStripSuiDong_ReadDuanMian.Text = "读入"
        Me.ToolStripSuiDong_ReadDuanMian.ToolTipText = "从文件中读入断面数据"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripSuiDong_selectXianLu
        '
        Me.ToolStripSuiDong_selectXianLu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripSuiDong_selectXianLu.Items.AddRange(New Object() {"单独断面", "加入线路"})
        Me.ToolStripSuiDong_selectXianLu.Name = "ToolStripSuiDong_selectXianLu"
        Me.ToolStripSuiDong_selectXianLu.Size = New System.Drawing.Size(80, 20)
        Me.ToolStripSuiDong_selectXianLu.Tag = ""
        Me.ToolStripSuiDong_selectXianLu.Text = "单独断面"
        Me.ToolStripSuiDong_selectXianLu.ToolTipText = "选择是计算单个断面还是将当前断面加入到现有现路中"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripButton_DongToXian
        '
        Me.ToolStripButton_DongToXian.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_DongToXian.Image = CType(resources.GetObject("ToolStripButton_DongToXian.Image"), System.Drawing.Image)
        Me.ToolStripButton_DongToXian.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_DongToXian.Name = "ToolStripButton_DongToXian"
        Me.ToolStripButton_DongToXian.Size = New System.Drawing.Size(45, 16)
        Me.ToolStripButton_DongToXian.Text = "洞距线"
        '
        'ToolStripTextBox_DongToXian
        '
        Me.ToolStripTextBox_DongToXian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTextBox_DongToXian.Name = "ToolStripTextBox_DongToXian"
        Me.ToolStripTextBox_DongToXian.TextBox.MinimumSize = New System.Drawing.Size(50, 0)
        Me.ToolStripTextBox_DongToXian.Size = New System.Drawing.Size(50, 21)
        Me.ToolStripTextBox_DongToXian.ToolTipText = "指定隧道断面中心到线路中心距离，左-右+"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripSuiDong_ReadSiCeDian
        '
        Me.ToolStripSuiDong_ReadSiCeDian.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSuiDong_ReadSiCeDian.Image = CType(resources.GetObject("ToolStripSuiDong_ReadSiCeDian.Image"), System.Drawing.Image)
        Me.ToolStripSuiDong_ReadSiCeDian.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSuiDong_ReadSiCeDian.Name = "ToolStripSuiDong_ReadSiCeDian"
        Me.ToolStripSuiDong_ReadSiCeDian.Size = New System.Drawing.Size(69, 16)
        Me.ToolStripSuiDong_ReadSiCeDian.Text = "读入实测点"
        Me.ToolStripSuiDong_ReadSiCeDian.ToolTipText = "读入存于文件中的实测断面点"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripSuiDong_CalDuanMian
        '
        Me.ToolStripSuiDong_CalDuanMian.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSuiDong_CalDuanMian.Image = CType(resources.GetObject("ToolStripSuiDong_CalDuanMian.Image"), System.Drawing.Image)
        Me.ToolStripSuiDong_CalDuanMian.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSuiDong_CalDuanMian.Name = "ToolStripSuiDong_CalDuanMian"
        Me.ToolStripSuiDong_CalDuanMian.Size = New System.Drawing.Size(57, 16)
        Me.ToolStripSuiDong_CalDuanMian.Text = "开始计算"
        Me.ToolStripSuiDong_CalDuanMian.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripSuiDong_CalDuanMian.ToolTipText = "计算实测点的超欠挖情况"
        '
        'Page_ZuiPo
        '
        Me.Page_ZuiPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Page_ZuiPo.Controls.Add(Me.CustomDataGridView_ZhuiPo)
        Me.Page_ZuiPo.Controls.Add(Me.ToolStrip3)
        Me.Page_ZuiPo.Location = New System.Drawing.Point(4, 21)
        Me.Page_ZuiPo.Name = "Page_ZuiPo"
        Me.Page_ZuiPo.Size = New System.Drawing.Size(520, 133)
        Me.Page_ZuiPo.TabIndex = 8
        Me.Page_ZuiPo.Text = "锥坡计算"
        '
        'CustomDataGridView_ZhuiPo
        '
        Me.CustomDataGridView_ZhuiPo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle58.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle58.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle58.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle58.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDataGridView_ZhuiPo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle58
        Me.CustomDataGridView_ZhuiPo.ColumnHeadersHeight = 25
        Me.CustomDataGridView_ZhuiPo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn20, Me.Column3})
        Me.CustomDataGridView_ZhuiPo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.CustomDataGridView_ZhuiPo.ContextMenuStrip = Me.RightClickMenu
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle59.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle59.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle59.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle59.Format = "N4"
        DataGridViewCellStyle59.NullValue = Nothing
        DataGridViewCellStyle59.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle59.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle59.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CustomDataGridView_ZhuiPo.DefaultCellStyle = DataGridViewCellStyle59
        Me.CustomDataGridView_ZhuiPo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomDataGridView_ZhuiPo.EnableHeadersVisualStyles = False
        Me.CustomDataGridView_ZhuiPo.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomDataGridView_ZhuiPo.Location = New System.Drawing.Point(0, 25)
        Me.CustomDataGridView_ZhuiPo.Name = "CustomDataGridView_ZhuiPo"
        Me.CustomDataGridView_ZhuiPo.RowHeadersVisible = False
        Me.CustomDataGridView_ZhuiPo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        DataGridViewCellStyle60.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomDataGridView_ZhuiPo.RowsDefaultCellStyle = DataGridViewCellStyle60
        Me.CustomDataGridView_ZhuiPo.RowTemplate.Height = 23
        Me.CustomDataGridView_ZhuiPo.Size = New System.Drawing.Size(520, 108)
        Me.CustomDataGridView_ZhuiPo.TabIndex = 5
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "序号"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 54
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "实测点X"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 72
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "实测点Y"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 72
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "实测点H"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Width = 72
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "高"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ToolTipText = "实测点处于设计坡面的上面"
        Me.DataGridViewTextBoxColumn15.Width = 42
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "低"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ToolTipText = "实测点处于设计坡面的下面"
        Me.DataGridViewTextBoxColumn20.Width = 42
        '
        'Column3
        '
        Me.Column3.HeaderText = "移动方向"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 78
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel25, Me.ToolStripTBX_ZhuiPo_YuanXingX, Me.ToolStripLabel26, Me.ToolStripTBX_ZhuiPo_YuanXingY, Me.ToolStripLabel27, Me.ToolStripTBX_ZhuiPo_YuanXingH, Me.ToolStripLabel28, Me.ToolStripTBX_ZhuiPo_ab, Me.ToolStripLabel29, Me.ToolStripTBX_ZhuiPo_am, Me.ToolStripLabel30, Me.ToolStripTBX_ZhuiPo_aDu, Me.ToolStripLabel31, Me.ToolStripTBX_ZhuiPo_aFen, Me.ToolStripLabel32, Me.ToolStripTBX_ZhuiPo_aMiao, Me.ToolStripLabel33, Me.ToolStripSeparator7, Me.ToolStripTBX_ZhuiPo_Cal})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(520, 25)
        Me.ToolStrip3.TabIndex = 0
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripLabel25
        '
        Me.ToolStripLabel25.Name = "ToolStripLabel25"
        Me.ToolStripLabel25.Size = New System.Drawing.Size(17, 22)
        Me.ToolStripLabel25.Text = "X0"
        '
        'ToolStripTBX_ZhuiPo_YuanXingX
        '
        Me.ToolStripTBX_ZhuiPo_YuanXingX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTBX_ZhuiPo_YuanXingX.Name = "ToolStripTBX_ZhuiPo_YuanXingX"
        Me.ToolStripTBX_ZhuiPo_YuanXingX.TextBox.MinimumSize = New System.Drawing.Size(85, 0)
        Me.ToolStripTBX_ZhuiPo_YuanXingX.Size = New System.Drawing.Size(85, 25)
        Me.ToolStripTBX_ZhuiPo_YuanXingX.ToolTipText = "椭圆心的X坐标"
        '
        'ToolStripLabel26
        '
        Me.ToolStripLabel26.Name = "ToolStripLabel26"
        Me.ToolStripLabel26.Size = New System.Drawing.Size(17, 22)
        Me.ToolStripLabel26.Text = "Y0"
        '
        'ToolStripTBX_ZhuiPo_YuanXingY
        '
        Me.ToolStripTBX_ZhuiPo_YuanXingY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTBX_ZhuiPo_YuanXingY.Name = "ToolStripTBX_ZhuiPo_YuanXingY"
        Me.ToolStripTBX_ZhuiPo_YuanXingY.TextBox.MinimumSize = New System.Drawing.Size(85, 0)
        Me.ToolStripTBX_ZhuiPo_YuanXingY.Size = New System.Drawing.Size(85, 25)
        Me.ToolStripTBX_ZhuiPo_YuanXingY.ToolTipText = "椭圆心的Y坐标"
        '
        'ToolStripLabel27
        '
        Me.ToolStripLabel27.Name = "ToolStripLabel27"
        Me.ToolStripLabel27.Size = New System.Drawing.Size(17, 22)
        Me.ToolStripLabel27.Text = "H0"
        '
        'ToolStripTBX_ZhuiPo_YuanXingH
        '
        Me.ToolStripTBX_ZhuiPo_YuanXingH.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTBX_ZhuiPo_YuanXingH.Name = "ToolStripTBX_ZhuiPo_YuanXingH"
        Me.ToolStripTBX_ZhuiPo_YuanXingH.TextBox.MinimumSize = New System.Drawing.Size(60, 0)
        Me.ToolStripTBX_ZhuiPo_YuanXingH.Size = New System.Drawing.Size(60, 25)
        Me.ToolStripTBX_ZhuiPo_YuanXingH.ToolTipText = "椭圆心的H高程"
        '
        'ToolStripLabel28
        '
        Me.ToolStripLabel28.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ToolStripLabel28.Name = "ToolStripLabel28"
        Me.ToolStripLabel28.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripLabel28.Text = "a/b"
        '
        'ToolStripTBX_ZhuiPo_ab
        '
        Me.ToolStripTBX_ZhuiPo_ab.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTBX_ZhuiPo_ab.Name = "ToolStripTBX_ZhuiPo_ab"
        Me.ToolStripTBX_ZhuiPo_ab.TextBox.MinimumSize = New System.Drawing.Size(50, 0)
        Me.ToolStripTBX_ZhuiPo_ab.Size = New System.Drawing.Size(50, 25)
        Me.ToolStripTBX_ZhuiPo_ab.ToolTipText = "椭圆的a,b轴的比值"
        '
        'ToolStripLabel29
        '
        Me.ToolStripLabel29.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ToolStripLabel29.Name = "ToolStripLabel29"
        Me.ToolStripLabel29.Size = New System.Drawing.Size(24, 22)
        Me.ToolStripLabel29.Text = "am"
        '
        'ToolStripTBX_ZhuiPo_am
        '
        Me.ToolStripTBX_ZhuiPo_am.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTBX_ZhuiPo_am.Name = "ToolStripTBX_ZhuiPo_am"
        Me.ToolStripTBX_ZhuiPo_am.TextBox.MinimumSize = New System.Drawing.Size(40, 0)
        Me.ToolStripTBX_ZhuiPo_am.Size = New System.Drawing.Size(40, 25)
        Me.ToolStripTBX_ZhuiPo_am.ToolTipText = "椭圆a方向的设计坡比，即图中的1：m中的m值"
        '
        'ToolStripLabel30
        '
        Me.ToolStripLabel30.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ToolStripLabel30.Name = "ToolStripLabel30"
        Me.ToolStripLabel30.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripLabel30.Text = "aθ"
        '
        'ToolStripTBX_ZhuiPo_aDu
        '
        Me.ToolStripTBX_ZhuiPo_aDu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTBX_ZhuiPo_aDu.Name = "ToolStripTBX_ZhuiPo_aDu"
        Me.ToolStripTBX_ZhuiPo_aDu.TextBox.MinimumSize = New System.Drawing.Size(30, 0)
        Me.ToolStripTBX_ZhuiPo_aDu.Size = New System.Drawing.Size(30, 25)
        Me.ToolStripTBX_ZhuiPo_aDu.ToolTipText = "a轴方位的度值，0-359"
        '
        'ToolStripLabel31
        '
        Me.ToolStripLabel31.Name = "ToolStripLabel31"
        Me.ToolStripLabel31.Size = New System.Drawing.Size(11, 12)
        Me.ToolStripLabel31.Text = "º"
        '
        'ToolStripTBX_ZhuiPo_aFen
        '
        Me.ToolStripTBX_ZhuiPo_aFen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTBX_ZhuiPo_aFen.Name = "ToolStripTBX_ZhuiPo_aFen"
        Me.ToolStripTBX_ZhuiPo_aFen.TextBox.MinimumSize = New System.Drawing.Size(25, 0)
        Me.ToolStripTBX_ZhuiPo_aFen.Size = New System.Drawing.Size(25, 21)
        Me.ToolStripTBX_ZhuiPo_aFen.ToolTipText = "a轴方位的分值，0-59"
        '
        'ToolStripLabel32
        '
        Me.ToolStripLabel32.Name = "ToolStripLabel32"
        Me.ToolStripLabel32.Size = New System.Drawing.Size(11, 12)
        Me.ToolStripLabel32.Text = "'"
        '
        'ToolStripTBX_ZhuiPo_aMiao
        '
        Me.ToolStripTBX_ZhuiPo_aMiao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripTBX_ZhuiPo_aMiao.Name = "ToolStripTBX_ZhuiPo_aMiao"
        Me.ToolStripTBX_ZhuiPo_aMiao.TextBox.MinimumSize = New System.Drawing.Size(35, 0)
        Me.ToolStripTBX_ZhuiPo_aMiao.Size = New System.Drawing.Size(35, 21)
        Me.ToolStripTBX_ZhuiPo_aMiao.ToolTipText = "a轴方位的秒值，0-60"
        '
        'ToolStripLabel33
        '
        Me.ToolStripLabel33.Name = "ToolStripLabel33"
        Me.ToolStripLabel33.Size = New System.Drawing.Size(17, 12)
        Me.ToolStripLabel33.Text = "''"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripTBX_ZhuiPo_Cal
        '
        Me.ToolStripTBX_ZhuiPo_Cal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripTBX_ZhuiPo_Cal.Image = CType(resources.GetObject("ToolStripTBX_ZhuiPo_Cal.Image"), System.Drawing.Image)
        Me.ToolStripTBX_ZhuiPo_Cal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripTBX_ZhuiPo_Cal.Name = "ToolStripTBX_ZhuiPo_Cal"
        Me.ToolStripTBX_ZhuiPo_Cal.Size = New System.Drawing.Size(33, 16)
        Me.ToolStripTBX_ZhuiPo_Cal.Text = "计算"
        '
        'Page_DanXianYuan
        '
        Me.Page_DanXianYuan.Controls.Add(Me.DataGridVieW_Page_DanXianYuan)
        Me.Page_DanXianYuan.Controls.Add(Me.ToolStrip_Page_DanDianYuan)
        Me.Page_DanXianYuan.Location = New System.Drawing.Point(4, 21)
        Me.Page_DanXianYuan.Name = "Page_DanXianYuan"
        Me.Page_DanXianYuan.Size = New System.Drawing.Size(520, 133)
        Me.Page_DanXianYuan.TabIndex = 9
        Me.Page_DanXianYuan.Text = "单线元计算"
        Me.Page_DanXianYuan.UseVisualStyleBackColor = True
        '
        'DataGridVieW_Page_DanXianYuan
        '
        Me.DataGridVieW_Page_DanXianYuan.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle61.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle61.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle61.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle61.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle61.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle61.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridVieW_Page_DanXianYuan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle61
        Me.DataGridVieW_Page_DanXianYuan.ColumnHeadersHeight = 25
        Me.DataGridVieW_Page_DanXianYuan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.Column1, Me.Column2, Me.Colum3})
        Me.DataGridVieW_Page_DanXianYuan.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DataGridVieW_Page_DanXianYuan.ContextMenuStrip = Me.RightClickMenu
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle62.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle62.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle62.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle62.Format = "N4"
        DataGridViewCellStyle62.NullValue = Nothing
        DataGridViewCellStyle62.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle62.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle62.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridVieW_Page_DanXianYuan.DefaultCellStyle = DataGridViewCellStyle62
        Me.DataGridVieW_Page_DanXianYuan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridVieW_Page_DanXianYuan.EnableHeadersVisualStyles = False
        Me.DataGridVieW_Page_DanXianYuan.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGridVieW_Page_DanXianYuan.Location = New System.Drawing.Point(0, 25)
        Me.DataGridVieW_Page_DanXianYuan.Name = "DataGridVieW_Page_DanXianYuan"
        Me.DataGridVieW_Page_DanXianYuan.RowHeadersVisible = False
        Me.DataGridVieW_Page_DanXianYuan.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        DataGridViewCellStyle63.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGridVieW_Page_DanXianYuan.RowsDefaultCellStyle = DataGridViewCellStyle63
        Me.DataGridVieW_Page_DanXianYuan.RowTemplate.Height = 23
        Me.DataGridVieW_Page_DanXianYuan.Size = New System.Drawing.Size(520, 108)
        Me.DataGridVieW_Page_DanXianYuan.TabIndex = 9
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle48
        Me.DataGridViewTextBoxColumn11.HeaderText = "序号"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 54
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle49.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle49.NullValue = Nothing
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewTextBoxColumn16.HeaderText = "距起点"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ToolTipText = "计算点距起点的长度"
        Me.DataGridViewTextBoxColumn16.Width = 66
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewCellStyle50.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle50
        Me.DataGridViewTextBoxColumn17.HeaderText = "距中"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ToolTipText = "计算点偏离中线的距离，左-右+中心为0"
        Me.DataGridViewTextBoxColumn17.Width = 54
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle51.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle51.NullValue = "90.000000"
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle51
        Me.DataGridViewTextBoxColumn18.HeaderText = "斜交角度"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ToolTipText = "计算点和中心切线的角度，输入格式为123度45分56秒输成123.4556"
        Me.DataGridViewTextBoxColumn18.Width = 78
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle52.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle52
        Me.DataGridViewTextBoxColumn19.HeaderText = "X坐标"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ToolTipText = "转换后的点的Y坐标"
        Me.DataGridViewTextBoxColumn19.Width = 60
        '
        'Column1
        '
        Me.Column1.HeaderText = "Y坐标"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 60
        '
        'Column2
        '
        Me.Column2.HeaderText = "切线方向"
        Me.Column2.Name = "Column2"
        Me.Column2.ToolTipText = "该点的切线方向"
        Me.Column2.Width = 78
        '
        'Colum3
        '
        Me.Colum3.HeaderText = "备注"
        Me.Colum3.Name = "Colum3"
        Me.Colum3.Width = 54
        '
        'ToolStrip_Page_DanDianYuan
        '
        Me.ToolStrip_Page_DanDianYuan.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ToolStrip_Page_DanDianYuan.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_Page_DanDianYuan.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStrip_Page_DanDianYuan_QieHuan, Me.ToolStripSeparator30, Me.ToolStripLabel16, Me.ToolStrip_Page_DanDianYuan_QidianX, Me.ToolStripLabel17, Me.ToolStrip_Page_DanDianYuan_QidianY, Me.ToolStripLabel18, Me.ToolStrip_Page_DanDianYuan_QidianR, Me.ToolStripLabel19, Me.ToolStrip_Page_DanDianYuan_ZhongDianR, Me.ToolStripLabel23, Me.ToolStrip_Page_DanDianYuan_QidianDu, Me.ToolStripLabel22, Me.ToolStrip_Page_DanDianYuan_QidianFen, Me.ToolStripLabel21, Me.ToolStrip_Page_DanDianYuan_QidianMiao, Me.ToolStripLabel20, Me.ToolStripSeparator29, Me.ToolStripLabel24, Me.ToolStrip_Page_DanDianYuan_QidianChang, Me.ToolStripSeparator27, Me.ToolStrip_Page_DanDianYuan_ReadData, Me.ToolStripSeparator28, Me.ToolStrip_Page_DanDianYuan_Cal})
        Me.ToolStrip_Page_DanDianYuan.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_Page_DanDianYuan.Name = "ToolStrip_Page_DanDianYuan"
        Me.ToolStrip_Page_DanDianYuan.Size = New System.Drawing.Size(520, 25)
        Me.ToolStrip_Page_DanDianYuan.TabIndex = 0
        Me.ToolStrip_Page_DanDianYuan.Text = "ToolStrip3"
        '
        'ToolStrip_Page_DanDianYuan_QieHuan
        '
        Me.ToolStrip_Page_DanDianYuan_QieHuan.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStrip_Page_DanDianYuan_QieHuan.Image = CType(resources.GetObject("ToolStrip_Page_DanDianYuan_QieHuan.Image"), System.Drawing.Image)
        Me.ToolStrip_Page_DanDianYuan_QieHuan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStrip_Page_DanDianYuan_QieHuan.Name = "ToolStrip_Page_DanDianYuan_QieHuan"
        Me.ToolStrip_Page_DanDianYuan_QieHuan.Size = New System.Drawing.Size(33, 22)
        Me.ToolStrip_Page_DanDianYuan_QieHuan.Text = "正算"
        Me.ToolStrip_Page_DanDianYuan_QieHuan.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolStrip_Page_DanDianYuan_QieHuan.ToolTipText = "现在是正算：用距起点长和距中心位置来计算该点坐标，要反算请点击"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel16
        '
        Me.ToolStripLabel16.Name = "ToolStripLabel16"
        Me.ToolStripLabel16.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripLabel16.Text = "起点X："
        '
        'ToolStrip_Page_DanDianYuan_QidianX
        '
        Me.ToolStrip_Page_DanDianYuan_QidianX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStrip_Page_DanDianYuan_QidianX.Name = "ToolStrip_Page_DanDianYuan_QidianX"
        Me.ToolStrip_Page_DanDianYuan_QidianX.TextBox.MinimumSize = New System.Drawing.Size(80, 0)
        Me.ToolStrip_Page_DanDianYuan_QidianX.Size = New System.Drawing.Size(80, 25)
        '
        'ToolStripLabel17
        '
        Me.ToolStripLabel17.Name = "ToolStripLabel17"
        Me.ToolStripLabel17.Size = New System.Drawing.Size(41, 22)
        Me.ToolStripLabel17.Text = "起点Y:"
        '
        'ToolStrip_Page_DanDianYuan_QidianY
        '
        Me.ToolStrip_Page_DanDianYuan_QidianY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStrip_Page_DanDianYuan_QidianY.Name = "ToolStrip_Page_DanDianYuan_QidianY"
        Me.ToolStrip_Page_DanDianYuan_QidianY.TextBox.MinimumSize = New System.Drawing.Size(80, 0)
        Me.ToolStrip_Page_DanDianYuan_QidianY.Size = New System.Drawing.Size(80, 25)
        '
        'ToolStripLabel18
        '
        Me.ToolStripLabel18.Name = "ToolStripLabel18"
        Me.ToolStripLabel18.Size = New System.Drawing.Size(41, 22)
        Me.ToolStripLabel18.Text = "起点R:"
        '
        'ToolStrip_Page_DanDianYuan_QidianR
        '
        Me.ToolStrip_Page_DanDianYuan_QidianR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStrip_Page_DanDianYuan_QidianR.Name = "ToolStrip_Page_DanDianYuan_QidianR"
        Me.ToolStrip_Page_DanDianYuan_QidianR.TextBox.MinimumSize = New System.Drawing.Size(50, 0)
        Me.ToolStrip_Page_DanDianYuan_QidianR.Size = New System.Drawing.Size(50, 25)
        '
        'ToolStripLabel19
        '
        Me.ToolStripLabel19.Name = "ToolStripLabel19"
        Me.ToolStripLabel19.Size = New System.Drawing.Size(41, 22)
        Me.ToolStripLabel19.Text = "终点R:"
        '
        'ToolStrip_Page_DanDianYuan_ZhongDianR
        '
        Me.ToolStrip_Page_DanDianYuan_ZhongDianR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStrip_Page_DanDianYuan_ZhongDianR.Name = "ToolStrip_Page_DanDianYuan_ZhongDianR"
        Me.ToolStrip_Page_DanDianYuan_ZhongDianR.TextBox.MinimumSize = New System.Drawing.Size(50, 0)
        Me.ToolStrip_Page_DanDianYuan_ZhongDianR.Size = New System.Drawing.Size(50, 25)
        '
        'ToolStripLabel23
        '
        Me.ToolStripLabel23.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel23.Name = "ToolStripLabel23"
        Me.ToolStripLabel23.Size = New System.Drawing.Size(59, 12)
        Me.ToolStripLabel23.Text = "起点方位:"
        '
        'ToolStrip_Page_DanDianYuan_QidianDu
        '
        Me.ToolStrip_Page_DanDianYuan_QidianDu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStrip_Page_DanDianYuan_QidianDu.Name = "ToolStrip_Page_DanDianYuan_QidianDu"
        Me.ToolStrip_Page_DanDianYuan_QidianDu.TextBox.MinimumSize = New System.Drawing.Size(30, 0)
        Me.ToolStrip_Page_DanDianYuan_QidianDu.Size = New System.Drawing.Size(30, 21)
        Me.ToolStrip_Page_DanDianYuan_QidianDu.ToolTipText = "方位角的度值，范围0-359"
        '
        'ToolStripLabel22
        '
        Me.ToolStripLabel22.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel22.Name = "ToolStripLabel22"
        Me.ToolStripLabel22.Size = New System.Drawing.Size(11, 12)
        Me.ToolStripLabel22.Text = "º"
        '
        'ToolStrip_Page_DanDianYuan_QidianFen
        '
        Me.ToolStrip_Page_DanDianYuan_QidianFen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStrip_Page_DanDianYuan_QidianFen.Name = "ToolStrip_Page_DanDianYuan_QidianFen"
        Me.ToolStrip_Page_DanDianYuan_QidianFen.TextBox.MinimumSize = New System.Drawing.Size(30, 0)
        Me.ToolStrip_Page_DanDianYuan_QidianFen.Size = New System.Drawing.Size(30, 21)
        Me.ToolStrip_Page_DanDianYuan_QidianFen.ToolTipText = "方位角分值，范围在0-59，不能是负值"
        '
        'ToolStripLabel21
        '
        Me.ToolStripLabel21.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel21.Name = "ToolStripLabel21"
        Me.ToolStripLabel21.Size = New System.Drawing.Size(11, 12)
        Me.ToolStripLabel21.Text = "'"
        '
        'ToolStrip_Page_DanDianYuan_QidianMiao
        '
        Me.ToolStrip_Page_DanDianYuan_QidianMiao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStrip_Page_DanDianYuan_QidianMiao.Name = "ToolStrip_Page_DanDianYuan_QidianMiao"
        Me.ToolStrip_Page_DanDianYuan_QidianMiao.TextBox.MinimumSize = New System.Drawing.Size(40, 0)
        Me.ToolStrip_Page_DanDianYuan_QidianMiao.Size = New System.Drawing.Size(40, 21)
        Me.ToolStrip_Page_DanDianYuan_QidianMiao.ToolTipText = "方位角秒值，范围0-59.99，不能为负值"
        '
        'ToolStripLabel20
        '
        Me.ToolStripLabel20.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel20.Name = "ToolStripLabel20"
        Me.ToolStripLabel20.Size = New System.Drawing.Size(17, 12)
        Me.ToolStripLabel20.Text = "''"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel24
        '
        Me.ToolStripLabel24.Name = "ToolStripLabel24"
        Me.ToolStripLabel24.Size = New System.Drawing.Size(47, 12)
        Me.ToolStripLabel24.Text = "线元长:"
        '
        'ToolStrip_Page_DanDianYuan_QidianChang
        '
        Me.ToolStrip_Page_DanDianYuan_QidianChang.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStrip_Page_DanDianYuan_QidianChang.Name = "ToolStrip_Page_DanDianYuan_QidianChang"
        Me.ToolStrip_Page_DanDianYuan_QidianChang.TextBox.MinimumSize = New System.Drawing.Size(50, 0)
        Me.ToolStrip_Page_DanDianYuan_QidianChang.Size = New System.Drawing.Size(50, 21)
        Me.ToolStrip_Page_DanDianYuan_QidianChang.ToolTipText = "单线元长度"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip_Page_DanDianYuan_ReadData
        '
        Me.ToolStrip_Page_DanDianYuan_ReadData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStrip_Page_DanDianYuan_ReadData.Image = CType(resources.GetObject("ToolStrip_Page_DanDianYuan_ReadData.Image"), System.Drawing.Image)
        Me.ToolStrip_Page_DanDianYuan_ReadData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStrip_Page_DanDianYuan_ReadData.Name = "ToolStrip_Page_DanDianYuan_ReadData"
        Me.ToolStrip_Page_DanDianYuan_ReadData.Size = New System.Drawing.Size(57, 16)
        Me.ToolStrip_Page_DanDianYuan_ReadData.Text = "读入数据"
        Me.ToolStrip_Page_DanDianYuan_ReadData.ToolTipText = "读入文件中需计算的数据"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip_Page_DanDianYuan_Cal
        '
        Me.ToolStrip_Page_DanDianYuan_Cal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStrip_Page_DanDianYuan_Cal.Image = CType(resources.GetObject("ToolStrip_Page_DanDianYuan_Cal.Image"), System.Drawing.Image)
        Me.ToolStrip_Page_DanDianYuan_Cal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStrip_Page_DanDianYuan_Cal.Name = "ToolStrip_Page_DanDianYuan_Cal"
        Me.ToolStrip_Page_DanDianYuan_Cal.Size = New System.Drawing.Size(57, 16)
        Me.ToolStrip_Page_DanDianYuan_Cal.Text = "开始计算"
        '
        'Page_PolAndRec
        '
        Me.Page_PolAndRec.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Page_PolAndRec.Controls.Add(Me.GroupBox8)
        Me.Page_PolAndRec.Location = New System.Drawing.Point(4, 21)
        Me.Page_PolAndRec.Name = "Page_PolAndRec"
        Me.Page_PolAndRec.Size = New System.Drawing.Size(520, 133)
        Me.Page_PolAndRec.TabIndex = 6
        Me.Page_PolAndRec.Text = "直角<->极坐标"
        Me.Page_PolAndRec.ToolTipText = "极坐标和直角坐标换算"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox8.Controls.Add(Me.GroupBox9)
        Me.GroupBox8.Controls.Add(Me.GroupBox7)
        Me.GroupBox8.Controls.Add(Me.GroupBox6)
        Me.GroupBox8.Controls.Add(Me.GroupBox5)
        Me.GroupBox8.Location = New System.Drawing.Point(294, 20)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(303, 254)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.BtnClear)
        Me.GroupBox9.Controls.Add(Me.BtnZuoBianPol)
        Me.GroupBox9.Controls.Add(Me.BtnZuoBianRec)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 191)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(290, 54)
        Me.GroupBox9.TabIndex = 6
        Me.GroupBox9.TabStop = False
        '
        'BtnClear
        '
        Me.BtnClear.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnClear.Location = New System.Drawing.Point(197, 17)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(80, 30)
        Me.BtnClear.TabIndex = 2
        Me.BtnClear.Text = "清  除"
        Me.BtnClear.UseVisualStyleBackColor = True
        '
        'BtnZuoBianPol
        '
        Me.BtnZuoBianPol.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnZuoBianPol.Location = New System.Drawing.Point(103, 17)
        Me.BtnZuoBianPol.Name = "BtnZuoBianPol"
        Me.BtnZuoBianPol.Size = New System.Drawing.Size(80, 30)
        Me.BtnZuoBianPol.TabIndex = 1
        Me.BtnZuoBianPol.Text = "坐标反算"
        Me.BtnZuoBianPol.UseVisualStyleBackColor = True
        '
        'BtnZuoBianRec
        '
        Me.BtnZuoBianRec.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.BtnZuoBianRec.Location = New System.Drawing.Point(7, 17)
        Me.BtnZuoBianRec.Name = "BtnZuoBianRec"
        Me.BtnZuoBianRec.Size = New System.Drawing.Size(80, 30)
        Me.BtnZuoBianRec.TabIndex = 0
        Me.BtnZuoBianRec.Text = "坐标正算"
        Me.BtnZuoBianRec.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TxtQianDianY)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.txtQianDianX)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.GroupBox7.Location = New System.Drawing.Point(155, 17)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(141, 81)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "前点坐标"
        '
        'TxtQianDianY
        '
        Me.TxtQianDianY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtQianDianY.Location = New System.Drawing.Point(28, 54)
        Me.TxtQianDianY.Name = "TxtQianDianY"
        Me.TxtQianDianY.Size = New System.Drawing.Size(94, 21)
        Me.TxtQianDianY.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label5.Location = New System.Drawing.Point(10, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Y"
        '
        'txtQianDianX
        '
        Me.txtQianDianX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.txtQianDianX.Location = New System.Drawing.Point(27, 20)
        Me.txtQianDianX.Name = "txtQianDianX"
        Me.txtQianDianX.Size = New System.Drawing.Size(95, 21)
        Me.txtQianDianX.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label6.Location = New System.Drawing.Point(11, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "X"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.TxtFanngMiao)
        Me.GroupBox6.Controls.Add(Me.TxtFanngfen)
        Me.GroupBox6.Controls.Add(Me.txtPingJu)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.TxtFanngDu)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 104)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(290, 81)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label9.Location = New System.Drawing.Point(262, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "''"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label8.Location = New System.Drawing.Point(180, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "'"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label7.Location = New System.Drawing.Point(111, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "º"
        '
        'TxtFanngMiao
        '
        Me.TxtFanngMiao.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtFanngMiao.Location = New System.Drawing.Point(197, 19)
        Me.TxtFanngMiao.Name = "TxtFanngMiao"
        Me.TxtFanngMiao.Size = New System.Drawing.Size(59, 21)
        Me.TxtFanngMiao.TabIndex = 7
        '
        'TxtFanngfen
        '
        Me.TxtFanngfen.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtFanngfen.Location = New System.Drawing.Point(128, 20)
        Me.TxtFanngfen.Name = "TxtFanngfen"
        Me.TxtFanngfen.Size = New System.Drawing.Size(49, 21)
        Me.TxtFanngfen.TabIndex = 6
        '
        'txtPingJu
        '
        Me.txtPingJu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.txtPingJu.Location = New System.Drawing.Point(64, 54)
        Me.txtPingJu.Name = "txtPingJu"
        Me.txtPingJu.Size = New System.Drawing.Size(94, 21)
        Me.txtPingJu.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label3.Location = New System.Drawing.Point(10, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "距离"
        '
        'TxtFanngDu
        '
        Me.TxtFanngDu.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtFanngDu.Location = New System.Drawing.Point(64, 20)
        Me.TxtFanngDu.Name = "TxtFanngDu"
        Me.TxtFanngDu.Size = New System.Drawing.Size(41, 21)
        Me.TxtFanngDu.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label4.Location = New System.Drawing.Point(11, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "方位角"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TxtAY)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.TxtAX)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.GroupBox5.Location = New System.Drawing.Point(6, 17)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(143, 81)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "起点坐标"
        '
        'TxtAY
        '
        Me.TxtAY.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtAY.Location = New System.Drawing.Point(28, 54)
        Me.TxtAY.Name = "TxtAY"
        Me.TxtAY.Size = New System.Drawing.Size(94, 21)
        Me.TxtAY.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label2.Location = New System.Drawing.Point(10, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Y"
        '
        'TxtAX
        '
        Me.TxtAX.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TxtAX.Location = New System.Drawing.Point(28, 20)
        Me.TxtAX.Name = "TxtAX"
        Me.TxtAX.Size = New System.Drawing.Size(95, 21)
        Me.TxtAX.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label1.Location = New System.Drawing.Point(11, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "X"
        '
        'Page_DaDitoSiGong
        '
        Me.Page_DaDitoSiGong.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Page_DaDitoSiGong.Controls.Add(Me.CustomDataGridView_DaDiToSiGong)
        Me.Page_DaDitoSiGong.Controls.Add(Me.ToolStrip_DaDiTOSiGong)
        Me.Page_DaDitoSiGong.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Page_DaDitoSiGong.Location = New System.Drawing.Point(4, 21)
        Me.Page_DaDitoSiGong.Name = "Page_DaDitoSiGong"
        Me.Page_DaDitoSiGong.Size = New System.Drawing.Size(520, 133)
        Me.Page_DaDitoSiGong.TabIndex = 7
        Me.Page_DaDitoSiGong.Text = "大地<->施工"
        '
        'CustomDataGridView_DaDiToSiGong
        '
        Me.CustomDataGridView_DaDiToSiGong.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle53.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle53.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle53.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle53.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDataGridView_DaDiToSiGong.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle53
        Me.CustomDataGridView_DaDiToSiGong.ColumnHeadersHeight = 25
        Me.CustomDataGridView_DaDiToSiGong.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.CustomDataGridView_DaDiToSiGong_zuanX, Me.CustomDataGridView_DaDiToSiGong_zuanY, Me.CustomDataGridView_DaDiToSiGong_JieGuoX, Me.CustomDataGridView_DaDiToSiGong_JieGuoY})
        Me.CustomDataGridView_DaDiToSiGong.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.CustomDataGridView_DaDiToSiGong.ContextMenuStrip = Me.RightClickMenu
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle54.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle54.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle54.Format = "N4"
        DataGridViewCellStyle54.NullValue = Nothing
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CustomDataGridView_DaDiToSiGong.DefaultCellStyle = DataGridViewCellStyle54
        Me.CustomDataGridView_DaDiToSiGong.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomDataGridView_DaDiToSiGong.EnableHeadersVisualStyles = False
        Me.CustomDataGridView_DaDiToSiGong.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomDataGridView_DaDiToSiGong.Location = New System.Drawing.Point(0, 25)
        Me.CustomDataGridView_DaDiToSiGong.Name = "CustomDataGridView_DaDiToSiGong"
        Me.CustomDataGridView_DaDiToSiGong.RowHeadersVisible = False
        Me.CustomDataGridView_DaDiToSiGong.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        DataGridViewCellStyle55.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomDataGridView_DaDiToSiGong.RowsDefaultCellStyle = DataGridViewCellStyle55
        Me.CustomDataGridView_DaDiToSiGong.RowTemplate.Height = 23
        Me.CustomDataGridView_DaDiToSiGong.Size = New System.Drawing.Size(520, 108)
        Me.CustomDataGridView_DaDiToSiGong.TabIndex = 3
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle56.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle56
        Me.DataGridViewTextBoxColumn8.HeaderText = "序号"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 54
        '
        'CustomDataGridView_DaDiToSiGong_zuanX
        '
        DataGridViewCellStyle57.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle57.NullValue = Nothing
        Me.CustomDataGridView_DaDiToSiGong_zuanX.DefaultCellStyle = DataGridViewCellStyle57
        Me.CustomDataGridView_DaDiToSiGong_zuanX.HeaderText = "转换点X"
        Me.CustomDataGridView_DaDiToSiGong_zuanX.Name = "CustomDataGridView_DaDiToSiGong_zuanX"
        Me.CustomDataGridView_DaDiToSiGong_zuanX.ToolTipText = "需转换的点的X坐标"
        Me.CustomDataGridView_DaDiToSiGong_zuanX.Width = 72
        '
        'CustomDataGridView_DaDiToSiGong_zuanY
        '
        DataGridViewCellStyle64.ForeColor = System.Drawing.Color.Black
        Me.CustomDataGridView_DaDiToSiGong_zuanY.DefaultCellStyle = DataGridViewCellStyle64
        Me.CustomDataGridView_DaDiToSiGong_zuanY.HeaderText = "转换点Y"
    End Sub


End Class
End Namespace
