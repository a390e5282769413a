Partial Class frmGwConfig
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.cboGwConfig_1004.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1004.Name = "cboGwConfig_1004"
        Me.cboGwConfig_1004.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1004.TabIndex = 105
        Me.cboGwConfig_1004.Tag = "1004"
        '
        'chkGwConfig_1001
        '
        Me.chkGwConfig_1001.Location = New System.Drawing.Point(505, 71)
        Me.chkGwConfig_1001.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_1001.Name = "chkGwConfig_1001"
        Me.chkGwConfig_1001.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_1001.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_1001.TabIndex = 103
        Me.chkGwConfig_1001.Tag = "1001"
        Me.chkGwConfig_1001.Text = "提示音"
        Me.chkGwConfig_1001.UseVisualStyleBackColor = True
        '
        'lblGwConfig_1003
        '
        Me.lblGwConfig_1003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1003.Location = New System.Drawing.Point(17, 115)
        Me.lblGwConfig_1003.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1003.Name = "lblGwConfig_1003"
        Me.lblGwConfig_1003.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1003.TabIndex = 101
        Me.lblGwConfig_1003.Tag = "1003"
        Me.lblGwConfig_1003.Text = "报号选择"
        Me.lblGwConfig_1003.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_1003
        '
        Me.cboGwConfig_1003.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1003.FormattingEnabled = True
        Me.cboGwConfig_1003.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_1003.Location = New System.Drawing.Point(288, 114)
        Me.cboGwConfig_1003.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1003.Name = "cboGwConfig_1003"
        Me.cboGwConfig_1003.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1003.TabIndex = 102
        Me.cboGwConfig_1003.Tag = "1003"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(567, 535)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(211, 31)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "3118等公网显示机器"
        Me.Label1.Visible = False
        '
        'cboGwConfig_1000
        '
        Me.cboGwConfig_1000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1000.FormattingEnabled = True
        Me.cboGwConfig_1000.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_1000.Location = New System.Drawing.Point(288, 24)
        Me.cboGwConfig_1000.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1000.Name = "cboGwConfig_1000"
        Me.cboGwConfig_1000.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1000.TabIndex = 86
        Me.cboGwConfig_1000.Tag = "1000"
        '
        'chkGwConfig_1005
        '
        Me.chkGwConfig_1005.Location = New System.Drawing.Point(505, 249)
        Me.chkGwConfig_1005.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_1005.Name = "chkGwConfig_1005"
        Me.chkGwConfig_1005.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_1005.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_1005.TabIndex = 73
        Me.chkGwConfig_1005.Tag = "1005"
        Me.chkGwConfig_1005.Text = "发射确认音"
        Me.chkGwConfig_1005.UseVisualStyleBackColor = True
        '
        'chkGwConfig_1006
        '
        Me.chkGwConfig_1006.Location = New System.Drawing.Point(505, 294)
        Me.chkGwConfig_1006.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_1006.Name = "chkGwConfig_1006"
        Me.chkGwConfig_1006.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_1006.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_1006.TabIndex = 78
        Me.chkGwConfig_1006.Tag = "1006"
        Me.chkGwConfig_1006.Text = "接收时自动打开背光灯"
        Me.chkGwConfig_1006.UseVisualStyleBackColor = True
        '
        'txtGwConfig_1001
        '
        Me.txtGwConfig_1001.Location = New System.Drawing.Point(288, 539)
        Me.txtGwConfig_1001.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGwConfig_1001.MaxLength = 15
        Me.txtGwConfig_1001.Name = "txtGwConfig_1001"
        Me.txtGwConfig_1001.Size = New System.Drawing.Size(269, 25)
        Me.txtGwConfig_1001.TabIndex = 95
        Me.txtGwConfig_1001.Tag = "1001"
        '
        'lblGwConfig_1053
        '
        Me.lblGwConfig_1053.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1053.Location = New System.Drawing.Point(65, 541)
        Me.lblGwConfig_1053.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1053.Name = "lblGwConfig_1053"
        Me.lblGwConfig_1053.Size = New System.Drawing.Size(213, 20)
        Me.lblGwConfig_1053.TabIndex = 94
        Me.lblGwConfig_1053.Tag = "1053"
        Me.lblGwConfig_1053.Text = "厂家标识 2"
        Me.lblGwConfig_1053.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_1001
        '
        Me.cboGwConfig_1001.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1001.FormattingEnabled = True
        Me.cboGwConfig_1001.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_1001.Location = New System.Drawing.Point(288, 69)
        Me.cboGwConfig_1001.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1001.Name = "cboGwConfig_1001"
        Me.cboGwConfig_1001.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1001.TabIndex = 83
        Me.cboGwConfig_1001.Tag = "1001"
        '
        'txtGwConfig_1000
        '
        Me.txtGwConfig_1000.Location = New System.Drawing.Point(288, 501)
        Me.txtGwConfig_1000.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGwConfig_1000.MaxLength = 15
        Me.txtGwConfig_1000.Name = "txtGwConfig_1000"
        Me.txtGwConfig_1000.Size = New System.Drawing.Size(269, 25)
        Me.txtGwConfig_1000.TabIndex = 93
        Me.txtGwConfig_1000.Tag = "1000"
        '
        'lblGwConfig_1001
        '
        Me.lblGwConfig_1001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1001.Location = New System.Drawing.Point(17, 70)
        Me.lblGwConfig_1001.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1001.Name = "lblGwConfig_1001"
        Me.lblGwConfig_1001.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1001.TabIndex = 82
        Me.lblGwConfig_1001.Tag = "1001"
        Me.lblGwConfig_1001.Text = "单呼退出时间"
        Me.lblGwConfig_1001.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGwConfig_1052
        '
        Me.lblGwConfig_1052.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1052.Location = New System.Drawing.Point(65, 504)
        Me.lblGwConfig_1052.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1052.Name = "lblGwConfig_1052"
        Me.lblGwConfig_1052.Size = New System.Drawing.Size(213, 20)
        Me.lblGwConfig_1052.TabIndex = 92
        Me.lblGwConfig_1052.Tag = "1052"
        Me.lblGwConfig_1052.Text = "厂家标识 1"
        Me.lblGwConfig_1052.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkGwConfig_1003
        '
        Me.chkGwConfig_1003.Location = New System.Drawing.Point(505, 160)
        Me.chkGwConfig_1003.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_1003.Name = "chkGwConfig_1003"
        Me.chkGwConfig_1003.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_1003.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_1003.TabIndex = 84
        Me.chkGwConfig_1003.Tag = "1003"
        Me.chkGwConfig_1003.Text = "电话功能"
        Me.chkGwConfig_1003.UseVisualStyleBackColor = True
        '
        'chkGwConfig_1004
        '
        Me.chkGwConfig_1004.Location = New System.Drawing.Point(496, 454)
        Me.chkGwConfig_1004.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_1004.Name = "chkGwConfig_1004"
        Me.chkGwConfig_1004.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_1004.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_1004.TabIndex = 91
        Me.chkGwConfig_1004.Tag = "1004"
        Me.chkGwConfig_1004.Text = "离线播报"
        Me.chkGwConfig_1004.UseVisualStyleBackColor = True
        Me.chkGwConfig_1004.Visible = False
        '
        'lblGwConfig_1000
        '
        Me.lblGwConfig_1000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1000.Location = New System.Drawing.Point(17, 25)
        Me.lblGwConfig_1000.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1000.Name = "lblGwConfig_1000"
        Me.lblGwConfig_1000.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1000.TabIndex = 85
        Me.lblGwConfig_1000.Tag = "1000"
        Me.lblGwConfig_1000.Text = "振铃音量"
        Me.lblGwConfig_1000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkGwConfig_1002
        '
        Me.chkGwConfig_1002.Location = New System.Drawing.Point(505, 114)
        Me.chkGwConfig_1002.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_1002.Name = "chkGwConfig_1002"
        Me.chkGwConfig_1002.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_1002.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_1002.TabIndex = 90
        Me.chkGwConfig_1002.Tag = "1002"
        Me.chkGwConfig_1002.Text = "GPS功能"
        Me.chkGwConfig_1002.UseVisualStyleBackColor = True
        '
        'chkGwConfig_1011
        '
        Me.chkGwConfig_1011.Location = New System.Drawing.Point(7, 6)
        Me.chkGwConfig_1011.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_1011.Name = "chkGwConfig_1011"
        Me.chkGwConfig_1011.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_1011.Size = New System.Drawing.Size(9, 8)
        Me.chkGwConfig_1011.TabIndex = 129
        Me.chkGwConfig_1011.Tag = "1011"
        Me.chkGwConfig_1011.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(332, 301)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(191, 31)
        Me.Label8.TabIndex = 100
        Me.Label8.Text = "HD3000等不带显示机器"
        Me.Label8.Visible = False
        '
        'grbGwCfg_2
        '
        Me.grbGwCfg_2.Controls.Add(Me.lblGwConfig_2010)
        Me.grbGwCfg_2.Controls.Add(Me.cboGwConfig_2010)
        Me.grbGwCfg_2.Controls.Add(Me.lblGwConfig_2009)
        Me.grbGwCfg_2.Controls.Add(Me.cboGwConfig_2009)
        Me.grbGwCfg_2.Controls.Add(Me.chkGwConfig_2006)
        Me.grbGwCfg_2.Controls.Add(Me.Label8)
        Me.grbGwCfg_2.Controls.Add(Me.GroupBox5)
        Me.grbGwCfg_2.Controls.Add(Me.lblGwConfig_2008)
        Me.grbGwCfg_2.Controls.Add(Me.cboGwConfig_2008)
        Me.grbGwCfg_2.Controls.Add(Me.lblGwConfig_2006)
        Me.grbGwCfg_2.Controls.Add(Me.cboGwConfig_2006)
        Me.grbGwCfg_2.Controls.Add(Me.chkGwConfig_2000)
        Me.grbGwCfg_2.Controls.Add(Me.lblGwConfig_2004)
        Me.grbGwCfg_2.Controls.Add(Me.cboGwConfig_2004)
        Me.grbGwCfg_2.Controls.Add(Me.chkGwConfig_2001)
        Me.grbGwCfg_2.Controls.Add(Me.lblGwConfig_2003)
        Me.grbGwCfg_2.Controls.Add(Me.cboGwConfig_2003)
        Me.grbGwCfg_2.Controls.Add(Me.chkGwConfig_2005)
        Me.grbGwCfg_2.Controls.Add(Me.cboGwConfig_2001)
        Me.grbGwCfg_2.Controls.Add(Me.lblGwConfig_2001)
        Me.grbGwCfg_2.Controls.Add(Me.chkGwConfig_2003)
        Me.grbGwCfg_2.Controls.Add(Me.chkGwConfig_2004)
        Me.grbGwCfg_2.Controls.Add(Me.chkGwConfig_2002)
        Me.grbGwCfg_2.Location = New System.Drawing.Point(15, 10)
        Me.grbGwCfg_2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grbGwCfg_2.Name = "grbGwCfg_2"
        Me.grbGwCfg_2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grbGwCfg_2.Size = New System.Drawing.Size(516, 514)
        Me.grbGwCfg_2.TabIndex = 101
        Me.grbGwCfg_2.TabStop = False
        Me.grbGwCfg_2.Tag = "2"
        '
        'lblGwConfig_2010
        '
        Me.lblGwConfig_2010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_2010.Location = New System.Drawing.Point(15, 252)
        Me.lblGwConfig_2010.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_2010.Name = "lblGwConfig_2010"
        Me.lblGwConfig_2010.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_2010.TabIndex = 129
        Me.lblGwConfig_2010.Tag = "2010"
        Me.lblGwConfig_2010.Text = "报号音量"
        Me.lblGwConfig_2010.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_2010
        '
        Me.cboGwConfig_2010.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_2010.FormattingEnabled = True
        Me.cboGwConfig_2010.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboGwConfig_2010.Location = New System.Drawing.Point(288, 251)
        Me.cboGwConfig_2010.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_2010.Name = "cboGwConfig_2010"
        Me.cboGwConfig_2010.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_2010.TabIndex = 130
        Me.cboGwConfig_2010.Tag = "2010"
        '
        'lblGwConfig_2009
        '
        Me.lblGwConfig_2009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_2009.Location = New System.Drawing.Point(17, 162)
        Me.lblGwConfig_2009.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_2009.Name = "lblGwConfig_2009"
        Me.lblGwConfig_2009.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_2009.TabIndex = 127
        Me.lblGwConfig_2009.Tag = "2009"
        Me.lblGwConfig_2009.Text = "背光灯"
        Me.lblGwConfig_2009.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_2009
        '
        Me.cboGwConfig_2009.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_2009.FormattingEnabled = True
        Me.cboGwConfig_2009.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_2009.Location = New System.Drawing.Point(288, 161)
        Me.cboGwConfig_2009.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_2009.Name = "cboGwConfig_2009"
        Me.cboGwConfig_2009.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_2009.TabIndex = 128
        Me.cboGwConfig_2009.Tag = "2009"
        '
        'chkGwConfig_2006
        '
        Me.chkGwConfig_2006.Location = New System.Drawing.Point(48, 434)
        Me.chkGwConfig_2006.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_2006.Name = "chkGwConfig_2006"
        Me.chkGwConfig_2006.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_2006.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_2006.TabIndex = 126
        Me.chkGwConfig_2006.Tag = "2006"
        Me.chkGwConfig_2006.Text = "报号充电"
        Me.chkGwConfig_2006.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ComboBox1)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.lblGwConfig_2012)
        Me.GroupBox5.Controls.Add(Me.ComboBox2)
        Me.GroupBox5.Controls.Add(Me.cboGwConfig_2012)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.CheckBox2)
        Me.GroupBox5.Controls.Add(Me.ComboBox3)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.ComboBox14)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.TextBox1)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.TextBox2)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Location = New System.Drawing.Point(335, 345)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox5.Size = New System.Drawing.Size(159, 76)
        Me.GroupBox5.TabIndex = 125
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "GroupBox5"
        Me.GroupBox5.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBox1.Location = New System.Drawing.Point(297, 24)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(191, 23)
        Me.ComboBox1.TabIndex = 97
        Me.ComboBox1.Tag = "1002"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(27, 24)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(264, 20)
        Me.Label3.TabIndex = 96
        Me.Label3.Tag = "1002"
        Me.Label3.Text = "信号消失后退出显示时间"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGwConfig_2012
        '
        Me.lblGwConfig_2012.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_2012.Location = New System.Drawing.Point(25, 296)
        Me.lblGwConfig_2012.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_2012.Name = "lblGwConfig_2012"
        Me.lblGwConfig_2012.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_2012.TabIndex = 122
        Me.lblGwConfig_2012.Tag = "1012"
        Me.lblGwConfig_2012.Text = "报号音量"
        Me.lblGwConfig_2012.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.ComboBox2.Location = New System.Drawing.Point(297, 104)
        Me.ComboBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(191, 23)
        Me.ComboBox2.TabIndex = 121
        Me.ComboBox2.Tag = "1011"
        '
        'cboGwConfig_2012
        '
        Me.cboGwConfig_2012.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_2012.FormattingEnabled = True
        Me.cboGwConfig_2012.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboGwConfig_2012.Location = New System.Drawing.Point(297, 295)
        Me.cboGwConfig_2012.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_2012.Name = "cboGwConfig_2012"
        Me.cboGwConfig_2012.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_2012.TabIndex = 123
        Me.cboGwConfig_2012.Tag = "2012"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(25, 106)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(264, 20)
        Me.Label4.TabIndex = 120
        Me.Label4.Tag = "1011"
        Me.Label4.Text = "音频输出增益"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(57, 180)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox2.Size = New System.Drawing.Size(259, 20)
        Me.CheckBox2.TabIndex = 115
        Me.CheckBox2.Tag = "1007"
        Me.CheckBox2.Text = "按键提示音"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.ComboBox3.Location = New System.Drawing.Point(297, 66)
        Me.ComboBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(191, 23)
        Me.ComboBox3.TabIndex = 119
        Me.ComboBox3.Tag = "1010"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(27, 69)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(264, 20)
        Me.Label5.TabIndex = 118
        Me.Label5.Tag = "1010"
        Me.Label5.Text = "音频输入增益"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBox14.Location = New System.Drawing.Point(297, 144)
        Me.ComboBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(191, 23)
        Me.ComboBox14.TabIndex = 86
        Me.ComboBox14.Tag = "1000"
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(27, 145)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(264, 20)
        Me.Label23.TabIndex = 85
        Me.Label23.Tag = "1000"
        Me.Label23.Text = "振铃音量"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(244, 246)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 15
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(269, 25)
        Me.TextBox1.TabIndex = 95
        Me.TextBox1.Tag = "1001"
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(21, 212)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(213, 20)
        Me.Label22.TabIndex = 92
        Me.Label22.Tag = "1052"
        Me.Label22.Text = "厂家标识 1"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(244, 210)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 15
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(269, 25)
        Me.TextBox2.TabIndex = 93
        Me.TextBox2.Tag = "1000"
        '
        'Label20
        '
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(21, 249)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(213, 20)
        Me.Label20.TabIndex = 94
        Me.Label20.Tag = "1053"
        Me.Label20.Text = "厂家标识 2"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGwConfig_2008
        '
        Me.lblGwConfig_2008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_2008.Location = New System.Drawing.Point(17, 208)
        Me.lblGwConfig_2008.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_2008.Name = "lblGwConfig_2008"
        Me.lblGwConfig_2008.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_2008.TabIndex = 113
        Me.lblGwConfig_2008.Tag = "2008"
        Me.lblGwConfig_2008.Text = "开机音种类"
        Me.lblGwConfig_2008.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_2008
        '
        Me.cboGwConfig_2008.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_2008.FormattingEnabled = True
        Me.cboGwConfig_2008.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_2008.Location = New System.Drawing.Point(288, 206)
        Me.cboGwConfig_2008.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_2008.Name = "cboGwConfig_2008"
        Me.cboGwConfig_2008.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_2008.TabIndex = 114
        Me.cboGwConfig_2008.Tag = "2008"
        '
        'lblGwConfig_2006
        '
        Me.lblGwConfig_2006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_2006.Location = New System.Drawing.Point(17, 516)
        Me.lblGwConfig_2006.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_2006.Name = "lblGwConfig_2006"
        Me.lblGwConfig_2006.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_2006.TabIndex = 109
        Me.lblGwConfig_2006.Tag = "2006"
        Me.lblGwConfig_2006.Text = "按键长按时间"
        Me.lblGwConfig_2006.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_2006
        '
        Me.cboGwConfig_2006.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_2006.FormattingEnabled = True
        Me.cboGwConfig_2006.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_2006.Location = New System.Drawing.Point(288, 515)
        Me.cboGwConfig_2006.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_2006.Name = "cboGwConfig_2006"
        Me.cboGwConfig_2006.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_2006.TabIndex = 110
        Me.cboGwConfig_2006.Tag = "2006"
        '
        'chkGwConfig_2000
        '
        Me.chkGwConfig_2000.Location = New System.Drawing.Point(48, 299)
        Me.chkGwConfig_2000.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_2000.Name = "chkGwConfig_2000"
        Me.chkGwConfig_2000.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_2000.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_2000.TabIndex = 106
        Me.chkGwConfig_2000.Tag = "2000"
        Me.chkGwConfig_2000.Text = "低电报号音"
        Me.chkGwConfig_2000.UseVisualStyleBackColor = True
        '
        'lblGwConfig_2004
        '
        Me.lblGwConfig_2004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_2004.Location = New System.Drawing.Point(17, 118)
        Me.lblGwConfig_2004.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_2004.Name = "lblGwConfig_2004"
        Me.lblGwConfig_2004.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_2004.TabIndex = 104
        Me.lblGwConfig_2004.Tag = "2004"
        Me.lblGwConfig_2004.Text = "低电量告警间隔时间"
        Me.lblGwConfig_2004.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_2004
        '
        Me.cboGwConfig_2004.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_2004.FormattingEnabled = True
        Me.cboGwConfig_2004.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_2004.Location = New System.Drawing.Point(288, 116)
        Me.cboGwConfig_2004.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_2004.Name = "cboGwConfig_2004"
        Me.cboGwConfig_2004.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_2004.TabIndex = 105
        Me.cboGwConfig_2004.Tag = "2004"
        '
        'chkGwConfig_2001
        '
        Me.chkGwConfig_2001.Location = New System.Drawing.Point(48, 345)
        Me.chkGwConfig_2001.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_2001.Name = "chkGwConfig_2001"
        Me.chkGwConfig_2001.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_2001.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_2001.TabIndex = 103
        Me.chkGwConfig_2001.Tag = "2001"
        Me.chkGwConfig_2001.Text = "提示音"
        Me.chkGwConfig_2001.UseVisualStyleBackColor = True
        '
        'lblGwConfig_2003
        '
        Me.lblGwConfig_2003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_2003.Location = New System.Drawing.Point(17, 72)
        Me.lblGwConfig_2003.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_2003.Name = "lblGwConfig_2003"
        Me.lblGwConfig_2003.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_2003.TabIndex = 101
        Me.lblGwConfig_2003.Tag = "2003"
        Me.lblGwConfig_2003.Text = "报号选择"
        Me.lblGwConfig_2003.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_2003
        '
        Me.cboGwConfig_2003.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_2003.FormattingEnabled = True
        Me.cboGwConfig_2003.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_2003.Location = New System.Drawing.Point(288, 71)
        Me.cboGwConfig_2003.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_2003.Name = "cboGwConfig_2003"
        Me.cboGwConfig_2003.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_2003.TabIndex = 102
        Me.cboGwConfig_2003.Tag = "2003"
        '
        'chkGwConfig_2005
        '
        Me.chkGwConfig_2005.Location = New System.Drawing.Point(48, 471)
        Me.chkGwConfig_2005.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_2005.Name = "chkGwConfig_2005"
        Me.chkGwConfig_2005.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_2005.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_2005.TabIndex = 73
        Me.chkGwConfig_2005.Tag = "2005"
        Me.chkGwConfig_2005.Text = "发射确认音"
        Me.chkGwConfig_2005.UseVisualStyleBackColor = True
        '
        'cboGwConfig_2001
        '
        Me.cboGwConfig_2001.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_2001.FormattingEnabled = True
        Me.cboGwConfig_2001.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_2001.Location = New System.Drawing.Point(288, 26)
        Me.cboGwConfig_2001.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_2001.Name = "cboGwConfig_2001"
        Me.cboGwConfig_2001.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_2001.TabIndex = 83
        Me.cboGwConfig_2001.Tag = "2001"
        '
        'lblGwConfig_2001
        '
        Me.lblGwConfig_2001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_2001.Location = New System.Drawing.Point(17, 28)
        Me.lblGwConfig_2001.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_2001.Name = "lblGwConfig_2001"
        Me.lblGwConfig_2001.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_2001.TabIndex = 82
        Me.lblGwConfig_2001.Tag = "2001"
        Me.lblGwConfig_2001.Text = "单呼退出时间"
        Me.lblGwConfig_2001.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkGwConfig_2003
        '
        Me.chkGwConfig_2003.Location = New System.Drawing.Point(392, 436)
        Me.chkGwConfig_2003.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_2003.Name = "chkGwConfig_2003"
        Me.chkGwConfig_2003.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_2003.Size = New System.Drawing.Size(101, 20)
        Me.chkGwConfig_2003.TabIndex = 84
        Me.chkGwConfig_2003.Tag = "2003"
        Me.chkGwConfig_2003.Text = "电话功能"
        Me.chkGwConfig_2003.UseVisualStyleBackColor = True
        Me.chkGwConfig_2003.Visible = False
        '
        'chkGwConfig_2004
        '
        Me.chkGwConfig_2004.Location = New System.Drawing.Point(392, 466)
        Me.chkGwConfig_2004.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_2004.Name = "chkGwConfig_2004"
        Me.chkGwConfig_2004.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_2004.Size = New System.Drawing.Size(101, 20)
        Me.chkGwConfig_2004.TabIndex = 91
        Me.chkGwConfig_2004.Tag = "2004"
        Me.chkGwConfig_2004.Text = "离线播报"
        Me.chkGwConfig_2004.UseVisualStyleBackColor = True
        Me.chkGwConfig_2004.Visible = False
        '
        'chkGwConfig_2002
        '
        Me.chkGwConfig_2002.Location = New System.Drawing.Point(48, 391)
        Me.chkGwConfig_2002.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_2002.Name = "chkGwConfig_2002"
        Me.chkGwConfig_2002.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_2002.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_2002.TabIndex = 90
        Me.chkGwConfig_2002.Tag = "2002"
        Me.chkGwConfig_2002.Text = "GPS功能"
        Me.chkGwConfig_2002.UseVisualStyleBackColor = True
        '
        'grbGwCfg_91
        '
        Me.grbGwCfg_91.Controls.Add(Me.GroupBox2)
        Me.grbGwCfg_91.Controls.Add(Me.GroupBox1)
        Me.grbGwCfg_91.Location = New System.Drawing.Point(20, 836)
        Me.grbGwCfg_91.Margin = New System.Windows.Forms.Padding(4)
        Me.grbGwCfg_91.Name = "grbGwCfg_91"
        Me.grbGwCfg_91.Padding = New System.Windows.Forms.Padding(4)
        Me.grbGwCfg_91.Size = New System.Drawing.Size(523, 295)
        Me.grbGwCfg_91.TabIndex = 431
        Me.grbGwCfg_91.TabStop = False
        Me.grbGwCfg_91.Tag = "91"
        Me.grbGwCfg_91.Text = "滤波器"
        Me.grbGwCfg_91.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9037)
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9027)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9034)
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9025)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9035)
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9036)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9032)
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9029)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9033)
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9031)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9030)
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9024)
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9028)
        Me.GroupBox2.Controls.Add(Me.cboGwConfig_9026)
        Me.GroupBox2.ForeColor = System.Drawing.Color.OrangeRed
        Me.GroupBox2.Location = New System.Drawing.Point(265, 21)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Size = New System.Drawing.Size(252, 269)
        Me.GroupBox2.TabIndex = 353
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "发射滤波器"
        '
        'cboGwConfig_9037
        '
        Me.cboGwConfig_9037.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_9037.FormattingEnabled = True
        Me.cboGwConfig_9037.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "4A", "4B", "4C", "4D", "4E", "4F", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "5A", "5B", "5C", "5D", "5E", "5F", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "6A", "6B", "6C", "6D", "6E", "6F", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "7A", "7B", "7C", "7D", "7E", "7F", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "8A", "8B", "8C", "8D", "8E", "8F", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "9A", "9B", "9C", "9D", "9E", "9F", "A0", "A1", "A2", "A3", "A4", "A5", "A6", "A7", "A8", "A9", "AA", "AB", "AC", "AD", "AE", "AF", "B0", "B1", "B2", "B3", "B4", "B5", "B6", "B7", "B8", "B9", "BA", "BB", "BC", "BD", "BE", "BF", "C0", "C1", "C2", "C3", "C4", "C5", "C6", "C7", "C8", "C9", "CA", "CB", "CC", "CD", "CE", "CF", "D0", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "D9", "DA", "DB", "DC", "DD", "DE", "DF", "E0", "E1", "E2", "E3", "E4", "E5", "E6", "E7", "E8", "E9", "EA", "EB", "EC", "ED", "EE", "EF", "F0", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "FA", "FB", "FC", "FD", "FE", "FF"})
        Me.cboGwConfig_9037.Location = New System.Drawing.Point(185, 239)
        Me.cboGwConfig_9037.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_9037.Name = "cboGwConfig_9037"
        Me.cboGwConfig_9037.Size = New System.Drawing.Size(56, 23)
        Me.cboGwConfig_9037.TabIndex = 330
        Me.cboGwConfig_9037.Tag = "9037"
        '
        'cboGwConfig_9027
        '
        Me.cboGwConfig_9027.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_9027.FormattingEnabled = True
    End Sub

End Class
