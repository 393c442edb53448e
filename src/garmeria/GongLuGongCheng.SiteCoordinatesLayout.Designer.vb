Namespace garmeria
Partial Class GongLuGongCheng
    Inherits System.Windows.Forms.Form

	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。
	'不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeSiteCoordinatesLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GongLuGongCheng))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CustomDataGridView_DaDiToSiGong_zuanY.Name = "CustomDataGridView_DaDiToSiGong_zuanY"
        Me.CustomDataGridView_DaDiToSiGong_zuanY.ToolTipText = "需转换的点的Y坐标"
        Me.CustomDataGridView_DaDiToSiGong_zuanY.Width = 72
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.CustomDataGridView_DaDiToSiGong_JieGuoX.DefaultCellStyle = DataGridViewCellStyle4
        Me.CustomDataGridView_DaDiToSiGong_JieGuoX.HeaderText = "转换后X"
        Me.CustomDataGridView_DaDiToSiGong_JieGuoX.Name = "CustomDataGridView_DaDiToSiGong_JieGuoX"
        Me.CustomDataGridView_DaDiToSiGong_JieGuoX.ToolTipText = "转换后的点的X坐标"
        Me.CustomDataGridView_DaDiToSiGong_JieGuoX.Width = 72
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        Me.CustomDataGridView_DaDiToSiGong_JieGuoY.DefaultCellStyle = DataGridViewCellStyle5
        Me.CustomDataGridView_DaDiToSiGong_JieGuoY.HeaderText = "转换后Y"
        Me.CustomDataGridView_DaDiToSiGong_JieGuoY.Name = "CustomDataGridView_DaDiToSiGong_JieGuoY"
        Me.CustomDataGridView_DaDiToSiGong_JieGuoY.ToolTipText = "转换后的点的Y坐标"
        Me.CustomDataGridView_DaDiToSiGong_JieGuoY.Width = 72
        '
        'ToolStrip_DaDiTOSiGong
        '
        Me.ToolStrip_DaDiTOSiGong.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ToolStrip_DaDiTOSiGong.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_DaDiTOSiGong.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_dadiOrSiGong, Me.ToolStripSeparator25, Me.ToolStripCBXdaditosigong_dianOrAngle, Me.ToolStripSeparator22, Me.ToolStripLabel8, Me.ToolStripdaditosigong_QiDianX, Me.ToolStripLabel9, Me.ToolStripdaditosigong_QiDianY, Me.ToolStripSeparator24, Me.ToolStripLabel10, Me.ToolStripdaditosigong_QianDianX, Me.ToolStripLabel11, Me.ToolStripdaditosigong_QianDianY, Me.ToolStripLabel12, Me.ToolStripdaditosigong_FangWuiDu, Me.ToolStripLabel13, Me.ToolStripdaditosigong_FangWuiFen, Me.ToolStripLabel14, Me.ToolStripdaditosigong_FangWuiMiao, Me.ToolStripLabel15, Me.ToolStripSeparator23, Me.ToolStripCBXdaditosigong_ReadData, Me.ToolStripSeparator26, Me.ToolStripCBXdaditosigong_Cal})
        Me.ToolStrip_DaDiTOSiGong.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_DaDiTOSiGong.Name = "ToolStrip_DaDiTOSiGong"
        Me.ToolStrip_DaDiTOSiGong.Size = New System.Drawing.Size(520, 25)
        Me.ToolStrip_DaDiTOSiGong.Stretch = True
        Me.ToolStrip_DaDiTOSiGong.TabIndex = 0
        Me.ToolStrip_DaDiTOSiGong.Text = "ToolStrip3"
        '
        'ToolStripButton_dadiOrSiGong
        '
        Me.ToolStripButton_dadiOrSiGong.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripButton_dadiOrSiGong.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_dadiOrSiGong.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton_dadiOrSiGong.Image = CType(resources.GetObject("ToolStripButton_dadiOrSiGong.Image"), System.Drawing.Image)
        Me.ToolStripButton_dadiOrSiGong.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_dadiOrSiGong.Name = "ToolStripButton_dadiOrSiGong"
        Me.ToolStripButton_dadiOrSiGong.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripButton_dadiOrSiGong.Text = "大地->施工"
        Me.ToolStripButton_dadiOrSiGong.ToolTipText = "现在是大地转换成施工坐标状态，要切换请单击"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripCBXdaditosigong_dianOrAngle
        '
        Me.ToolStripCBXdaditosigong_dianOrAngle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripCBXdaditosigong_dianOrAngle.Items.AddRange(New Object() {"起点和前点为X轴", "起点和方位为X轴"})
        Me.ToolStripCBXdaditosigong_dianOrAngle.Name = "ToolStripCBXdaditosigong_dianOrAngle"
        Me.ToolStripCBXdaditosigong_dianOrAngle.Size = New System.Drawing.Size(115, 25)
        Me.ToolStripCBXdaditosigong_dianOrAngle.ToolTipText = "选择是使用起点加方位还是用两点计算"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel8
        '
        Me.ToolStripLabel8.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel8.Name = "ToolStripLabel8"
        Me.ToolStripLabel8.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripLabel8.Text = "起点X："
        '
        'ToolStripdaditosigong_QiDianX
        '
        Me.ToolStripdaditosigong_QiDianX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripdaditosigong_QiDianX.Name = "ToolStripdaditosigong_QiDianX"
        Me.ToolStripdaditosigong_QiDianX.TextBox.MinimumSize = New System.Drawing.Size(80, 0)
        Me.ToolStripdaditosigong_QiDianX.Size = New System.Drawing.Size(80, 25)
        Me.ToolStripdaditosigong_QiDianX.ToolTipText = "起点作为原点时的X坐标"
        '
        'ToolStripLabel9
        '
        Me.ToolStripLabel9.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        Me.ToolStripLabel9.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripLabel9.Text = "起点Y："
        '
        'ToolStripdaditosigong_QiDianY
        '
        Me.ToolStripdaditosigong_QiDianY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripdaditosigong_QiDianY.Name = "ToolStripdaditosigong_QiDianY"
        Me.ToolStripdaditosigong_QiDianY.TextBox.MinimumSize = New System.Drawing.Size(80, 0)
        Me.ToolStripdaditosigong_QiDianY.Size = New System.Drawing.Size(80, 25)
        Me.ToolStripdaditosigong_QiDianY.ToolTipText = "起点作为原点时的Y坐标"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel10
        '
        Me.ToolStripLabel10.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel10.Name = "ToolStripLabel10"
        Me.ToolStripLabel10.Size = New System.Drawing.Size(47, 12)
        Me.ToolStripLabel10.Text = "前点X："
        '
        'ToolStripdaditosigong_QianDianX
        '
        Me.ToolStripdaditosigong_QianDianX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripdaditosigong_QianDianX.Name = "ToolStripdaditosigong_QianDianX"
        Me.ToolStripdaditosigong_QianDianX.TextBox.MinimumSize = New System.Drawing.Size(80, 0)
        Me.ToolStripdaditosigong_QianDianX.Size = New System.Drawing.Size(80, 21)
        Me.ToolStripdaditosigong_QianDianX.ToolTipText = "使用两点计算X轴时的前点X坐标"
        '
        'ToolStripLabel11
        '
        Me.ToolStripLabel11.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel11.Name = "ToolStripLabel11"
        Me.ToolStripLabel11.Size = New System.Drawing.Size(47, 12)
        Me.ToolStripLabel11.Text = "前点Y："
        '
        'ToolStripdaditosigong_QianDianY
        '
        Me.ToolStripdaditosigong_QianDianY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripdaditosigong_QianDianY.Name = "ToolStripdaditosigong_QianDianY"
        Me.ToolStripdaditosigong_QianDianY.TextBox.MinimumSize = New System.Drawing.Size(80, 0)
        Me.ToolStripdaditosigong_QianDianY.Size = New System.Drawing.Size(80, 21)
        Me.ToolStripdaditosigong_QianDianY.ToolTipText = "使用两点计算X轴时的前点Y坐标"
        '
        'ToolStripLabel12
        '
        Me.ToolStripLabel12.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel12.Name = "ToolStripLabel12"
        Me.ToolStripLabel12.Size = New System.Drawing.Size(59, 12)
        Me.ToolStripLabel12.Text = "X轴方位："
        '
        'ToolStripdaditosigong_FangWuiDu
        '
        Me.ToolStripdaditosigong_FangWuiDu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripdaditosigong_FangWuiDu.Name = "ToolStripdaditosigong_FangWuiDu"
        Me.ToolStripdaditosigong_FangWuiDu.TextBox.MinimumSize = New System.Drawing.Size(25, 0)
        Me.ToolStripdaditosigong_FangWuiDu.Size = New System.Drawing.Size(25, 21)
        Me.ToolStripdaditosigong_FangWuiDu.ToolTipText = "方位角的度值，范围0-359"
        '
        'ToolStripLabel13
        '
        Me.ToolStripLabel13.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel13.Name = "ToolStripLabel13"
        Me.ToolStripLabel13.Size = New System.Drawing.Size(11, 12)
        Me.ToolStripLabel13.Text = "º"
        '
        'ToolStripdaditosigong_FangWuiFen
        '
        Me.ToolStripdaditosigong_FangWuiFen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripdaditosigong_FangWuiFen.Name = "ToolStripdaditosigong_FangWuiFen"
        Me.ToolStripdaditosigong_FangWuiFen.TextBox.MinimumSize = New System.Drawing.Size(25, 0)
        Me.ToolStripdaditosigong_FangWuiFen.Size = New System.Drawing.Size(25, 21)
        Me.ToolStripdaditosigong_FangWuiFen.ToolTipText = "方位角分值，范围在0-59，不能是负值"
        '
        'ToolStripLabel14
        '
        Me.ToolStripLabel14.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel14.Name = "ToolStripLabel14"
        Me.ToolStripLabel14.Size = New System.Drawing.Size(11, 12)
        Me.ToolStripLabel14.Text = "'"
        '
        'ToolStripdaditosigong_FangWuiMiao
        '
        Me.ToolStripdaditosigong_FangWuiMiao.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolStripdaditosigong_FangWuiMiao.Name = "ToolStripdaditosigong_FangWuiMiao"
        Me.ToolStripdaditosigong_FangWuiMiao.TextBox.MinimumSize = New System.Drawing.Size(35, 0)
        Me.ToolStripdaditosigong_FangWuiMiao.Size = New System.Drawing.Size(35, 21)
        Me.ToolStripdaditosigong_FangWuiMiao.ToolTipText = "方位角秒值，范围0-59.99，不能为负值"
        '
        'ToolStripLabel15
        '
        Me.ToolStripLabel15.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel15.Name = "ToolStripLabel15"
        Me.ToolStripLabel15.Size = New System.Drawing.Size(17, 12)
        Me.ToolStripLabel15.Text = "''"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripCBXdaditosigong_ReadData
        '
        Me.ToolStripCBXdaditosigong_ReadData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripCBXdaditosigong_ReadData.ForeColor = System.Drawing.Color.Black
        Me.ToolStripCBXdaditosigong_ReadData.Image = CType(resources.GetObject("ToolStripCBXdaditosigong_ReadData.Image"), System.Drawing.Image)
        Me.ToolStripCBXdaditosigong_ReadData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripCBXdaditosigong_ReadData.Name = "ToolStripCBXdaditosigong_ReadData"
        Me.ToolStripCBXdaditosigong_ReadData.Size = New System.Drawing.Size(57, 16)
        Me.ToolStripCBXdaditosigong_ReadData.Text = "读入数据"
        Me.ToolStripCBXdaditosigong_ReadData.ToolTipText = "读入存于文件中的需要计算的数据"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripCBXdaditosigong_Cal
        '
        Me.ToolStripCBXdaditosigong_Cal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripCBXdaditosigong_Cal.ForeColor = System.Drawing.Color.Black
        Me.ToolStripCBXdaditosigong_Cal.Image = CType(resources.GetObject("ToolStripCBXdaditosigong_Cal.Image"), System.Drawing.Image)
        Me.ToolStripCBXdaditosigong_Cal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripCBXdaditosigong_Cal.Name = "ToolStripCBXdaditosigong_Cal"
        Me.ToolStripCBXdaditosigong_Cal.Size = New System.Drawing.Size(57, 16)
        Me.ToolStripCBXdaditosigong_Cal.Text = "开始计算"
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewGreactWay, Me.OpenOldWay, Me.SaveCurrentWayToolStrip, Me.toolStripSeparator8, Me.HelpToolStripButton1})
        Me.ToolStrip4.Location = New System.Drawing.Point(3, 24)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(110, 25)
        Me.ToolStrip4.TabIndex = 4
        '
        'NewGreactWay
        '
        Me.NewGreactWay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewGreactWay.Image = CType(resources.GetObject("NewGreactWay.Image"), System.Drawing.Image)
        Me.NewGreactWay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewGreactWay.Name = "NewGreactWay"
        Me.NewGreactWay.Size = New System.Drawing.Size(23, 22)
        Me.NewGreactWay.Text = "新建(&N)"
        Me.NewGreactWay.ToolTipText = "新建一条线路"
        '
        'OpenOldWay
        '
        Me.OpenOldWay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenOldWay.Image = CType(resources.GetObject("OpenOldWay.Image"), System.Drawing.Image)
        Me.OpenOldWay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenOldWay.Name = "OpenOldWay"
        Me.OpenOldWay.Size = New System.Drawing.Size(23, 22)
        Me.OpenOldWay.Text = "打开(&O)"
        Me.OpenOldWay.ToolTipText = "打开原有线路"
        '
        'SaveCurrentWayToolStrip
        '
        Me.SaveCurrentWayToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveCurrentWayToolStrip.Image = CType(resources.GetObject("SaveCurrentWayToolStrip.Image"), System.Drawing.Image)
        Me.SaveCurrentWayToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveCurrentWayToolStrip.Name = "SaveCurrentWayToolStrip"
        Me.SaveCurrentWayToolStrip.Size = New System.Drawing.Size(23, 22)
        Me.SaveCurrentWayToolStrip.Text = "保存(&S)"
        Me.SaveCurrentWayToolStrip.ToolTipText = "保存当前线路"
        '
        'toolStripSeparator8
        '
        Me.toolStripSeparator8.Name = "toolStripSeparator8"
        Me.toolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton1
        '
        Me.HelpToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton1.Image = CType(resources.GetObject("HelpToolStripButton1.Image"), System.Drawing.Image)
        Me.HelpToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton1.Name = "HelpToolStripButton1"
        Me.HelpToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton1.Text = "帮助(&L)"
        Me.HelpToolStripButton1.ToolTipText = "打开帮助文件"
        '
        'GongLuGongCheng
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(814, 650)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "GongLuGongCheng"
        Me.Text = "garmeria"
        Me.RightClickMenu.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStripContainer1.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.PalJiShuanFangFa.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.PnlBianPo.ResumeLayout(False)
        Me.PnlJiaKuan.ResumeLayout(False)
        Me.PnlCaoGao.ResumeLayout(False)
        Me.PnlLuMianCanSu.ResumeLayout(False)
        Me.PnlLuMianCanSu.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.TabCnlXianLuCanSu.ResumeLayout(False)
        Me.pagePingJiaoDian.ResumeLayout(False)
        CType(Me.DGV_PingJiaoDian, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageXianYuan.ResumeLayout(False)
        CType(Me.DGV_XianYuan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageSuJiaoDian.ResumeLayout(False)
        CType(Me.DGV_SuQuXian, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageChaoGao.ResumeLayout(False)
        Me.SplitContainer6.Panel1.ResumeLayout(False)
        Me.SplitContainer6.Panel2.ResumeLayout(False)
        Me.SplitContainer6.ResumeLayout(False)
        CType(Me.DGV_ZuoChaoGao, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_YouChaoGao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageBianPo.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.CustomDGV_ZuoBianPo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomDGV_YouBianPo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDuanLian.ResumeLayout(False)
        CType(Me.DGV_DuanLian, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.PictureBox_ZuoBiaoToZhuangHao, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_ZhuiPo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_DanXianYuan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_PiLiangJiSuan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_DaDiToSiGong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SuiDongDuanMian, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_ZhuangHaoToZuoBiao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.Page_ZuoBiao.ResumeLayout(False)
        Me.Page_ZuoBiao.PerformLayout()
        CType(Me.TABZuoBiao_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Page_PiLiangJiSuan.ResumeLayout(False)
        Me.Page_PiLiangJiSuan.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Page_SuiDao.ResumeLayout(False)
        Me.Page_SuiDao.PerformLayout()
        CType(Me.CustomDataGridView_suiDongOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomDataGridView_suiDongInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripSuiDong.ResumeLayout(False)
        Me.ToolStripSuiDong.PerformLayout()
        Me.Page_ZuiPo.ResumeLayout(False)
        Me.Page_ZuiPo.PerformLayout()
        CType(Me.CustomDataGridView_ZhuiPo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.Page_DanXianYuan.ResumeLayout(False)
        Me.Page_DanXianYuan.PerformLayout()
        CType(Me.DataGridVieW_Page_DanXianYuan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip_Page_DanDianYuan.ResumeLayout(False)
        Me.ToolStrip_Page_DanDianYuan.PerformLayout()
        Me.Page_PolAndRec.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Page_DaDitoSiGong.ResumeLayout(False)
        Me.Page_DaDitoSiGong.PerformLayout()
        CType(Me.CustomDataGridView_DaDiToSiGong, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip_DaDiTOSiGong.ResumeLayout(False)
        Me.ToolStrip_DaDiTOSiGong.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
