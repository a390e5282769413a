Partial Class frmGwConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkGwConfig_3 = New System.Windows.Forms.CheckBox
        Me.chkGwConfig_6 = New System.Windows.Forms.CheckBox
        Me.chkGwConfig_1 = New System.Windows.Forms.CheckBox
        Me.lblGwConfig_0 = New System.Windows.Forms.Label
        Me.cboGwConfig_0 = New System.Windows.Forms.ComboBox
        Me.chkGwConfig_2 = New System.Windows.Forms.CheckBox
        Me.lblGwConfig_1 = New System.Windows.Forms.Label
        Me.cboGwConfig_1 = New System.Windows.Forms.ComboBox
        Me.chkGwConfig_5 = New System.Windows.Forms.CheckBox
        Me.chkGwConfig_0 = New System.Windows.Forms.CheckBox
        Me.chkGwConfig_4 = New System.Windows.Forms.CheckBox
        Me.txtGwConfig_1 = New System.Windows.Forms.TextBox
        Me.lblGwConfig_3 = New System.Windows.Forms.Label
        Me.txtGwConfig_0 = New System.Windows.Forms.TextBox
        Me.lblGwConfig_2 = New System.Windows.Forms.Label
        Me.lblGwConfig_4 = New System.Windows.Forms.Label
        Me.cboGwConfig_7 = New System.Windows.Forms.ComboBox
        Me.grbGwCfg_0 = New System.Windows.Forms.GroupBox
        Me.cboGwConfig_8 = New System.Windows.Forms.ComboBox
        Me.lblGwConfig_7 = New System.Windows.Forms.Label
        Me.lblGwConfig_6 = New System.Windows.Forms.Label
        Me.cboGwConfig_6 = New System.Windows.Forms.ComboBox
        Me.lblGwConfig_5 = New System.Windows.Forms.Label
        Me.cboGwConfig_5 = New System.Windows.Forms.ComboBox
        Me.chkGwConfig_7 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.grbGwCfg_1 = New System.Windows.Forms.GroupBox
        Me.lblGwConfig_1013 = New System.Windows.Forms.Label
        Me.cboGwConfig_1013 = New System.Windows.Forms.ComboBox
        Me.chkGwConfig_1010 = New System.Windows.Forms.CheckBox
        Me.chkGwConfig_1009 = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cboGwConfig_1002 = New System.Windows.Forms.ComboBox
        Me.lblGwConfig_1002 = New System.Windows.Forms.Label
        Me.cboGwConfig_1011 = New System.Windows.Forms.ComboBox
        Me.lblGwConfig_1011 = New System.Windows.Forms.Label
        Me.cboGwConfig_1010 = New System.Windows.Forms.ComboBox
        Me.lblGwConfig_1010 = New System.Windows.Forms.Label
        Me.chkGwConfig_1008 = New System.Windows.Forms.CheckBox
        Me.lblGwConfig_1012 = New System.Windows.Forms.Label
        Me.cboGwConfig_1012 = New System.Windows.Forms.ComboBox
        Me.lblGwConfig_1009 = New System.Windows.Forms.Label
        Me.cboGwConfig_1009 = New System.Windows.Forms.ComboBox
        Me.chkGwConfig_1007 = New System.Windows.Forms.CheckBox
        Me.lblGwConfig_1008 = New System.Windows.Forms.Label
        Me.cboGwConfig_1008 = New System.Windows.Forms.ComboBox
        Me.lblGwConfig_1007 = New System.Windows.Forms.Label
        Me.cboGwConfig_1007 = New System.Windows.Forms.ComboBox
        Me.lblGwConfig_1006 = New System.Windows.Forms.Label
        Me.cboGwConfig_1006 = New System.Windows.Forms.ComboBox
        Me.lblGwConfig_1005 = New System.Windows.Forms.Label
        Me.cboGwConfig_1005 = New System.Windows.Forms.ComboBox
        Me.chkGwConfig_1000 = New System.Windows.Forms.CheckBox
        Me.lblGwConfig_1004 = New System.Windows.Forms.Label
        Me.cboGwConfig_1004 = New System.Windows.Forms.ComboBox
        Me.chkGwConfig_1001 = New System.Windows.Forms.CheckBox
        Me.lblGwConfig_1003 = New System.Windows.Forms.Label
        Me.cboGwConfig_1003 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboGwConfig_1000 = New System.Windows.Forms.ComboBox
        Me.chkGwConfig_1005 = New System.Windows.Forms.CheckBox
        Me.chkGwConfig_1006 = New System.Windows.Forms.CheckBox
        Me.txtGwConfig_1001 = New System.Windows.Forms.TextBox
        Me.lblGwConfig_1053 = New System.Windows.Forms.Label
        Me.cboGwConfig_1001 = New System.Windows.Forms.ComboBox
        Me.txtGwConfig_1000 = New System.Windows.Forms.TextBox
        Me.lblGwConfig_1001 = New System.Windows.Forms.Label
        Me.lblGwConfig_1052 = New System.Windows.Forms.Label
        Me.chkGwConfig_1003 = New System.Windows.Forms.CheckBox
        Me.chkGwConfig_1004 = New System.Windows.Forms.CheckBox
        Me.lblGwConfig_1000 = New System.Windows.Forms.Label
        Me.chkGwConfig_1002 = New System.Windows.Forms.CheckBox
        Me.chkGwConfig_1011 = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.grbGwCfg_2 = New System.Windows.Forms.GroupBox
        Me.lblGwConfig_2010 = New System.Windows.Forms.Label
        Me.cboGwConfig_2010 = New System.Windows.Forms.ComboBox
        Me.lblGwConfig_2009 = New System.Windows.Forms.Label
        Me.cboGwConfig_2009 = New System.Windows.Forms.ComboBox
        Me.chkGwConfig_2006 = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblGwConfig_2012 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_2012 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBox14 = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblGwConfig_2008 = New System.Windows.Forms.Label
        Me.cboGwConfig_2008 = New System.Windows.Forms.ComboBox
        Me.lblGwConfig_2006 = New System.Windows.Forms.Label
        Me.cboGwConfig_2006 = New System.Windows.Forms.ComboBox
        Me.chkGwConfig_2000 = New System.Windows.Forms.CheckBox
        Me.lblGwConfig_2004 = New System.Windows.Forms.Label
        Me.cboGwConfig_2004 = New System.Windows.Forms.ComboBox
        Me.chkGwConfig_2001 = New System.Windows.Forms.CheckBox
        Me.lblGwConfig_2003 = New System.Windows.Forms.Label
        Me.cboGwConfig_2003 = New System.Windows.Forms.ComboBox
        Me.chkGwConfig_2005 = New System.Windows.Forms.CheckBox
        Me.cboGwConfig_2001 = New System.Windows.Forms.ComboBox
        Me.lblGwConfig_2001 = New System.Windows.Forms.Label
        Me.chkGwConfig_2003 = New System.Windows.Forms.CheckBox
        Me.chkGwConfig_2004 = New System.Windows.Forms.CheckBox
        Me.chkGwConfig_2002 = New System.Windows.Forms.CheckBox
        Me.grbGwCfg_91 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboGwConfig_9037 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9027 = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboGwConfig_9034 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9025 = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboGwConfig_9035 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9036 = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboGwConfig_9032 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9029 = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.cboGwConfig_9033 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9031 = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.cboGwConfig_9030 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9024 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9028 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9026 = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboGwConfig_9001 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9005 = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboGwConfig_9012 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9003 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboGwConfig_9013 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboGwConfig_9010 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9007 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboGwConfig_9011 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9009 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboGwConfig_9000 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9008 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9002 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9006 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9004 = New System.Windows.Forms.ComboBox
        Me.grbGwCfg_90 = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboGwConfig_9020 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9018 = New System.Windows.Forms.ComboBox
        Me.cboGwConfig_9016 = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.cboGwConfig_9021 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cboGwConfig_9019 = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.cboGwConfig_9017 = New System.Windows.Forms.ComboBox
        Me.chkGwConfig_9000 = New System.Windows.Forms.CheckBox
        Me.grbGwCfg_0.SuspendLayout()
        Me.grbGwCfg_1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grbGwCfg_2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.grbGwCfg_91.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grbGwCfg_90.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkGwConfig_3
        '
        Me.chkGwConfig_3.Location = New System.Drawing.Point(52, 371)
        Me.chkGwConfig_3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_3.Name = "chkGwConfig_3"
        Me.chkGwConfig_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_3.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_3.TabIndex = 73
        Me.chkGwConfig_3.Tag = "3"
        Me.chkGwConfig_3.Text = "发射确认音"
        Me.chkGwConfig_3.UseVisualStyleBackColor = True
        '
        'chkGwConfig_6
        '
        Me.chkGwConfig_6.Location = New System.Drawing.Point(52, 461)
        Me.chkGwConfig_6.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_6.Name = "chkGwConfig_6"
        Me.chkGwConfig_6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_6.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_6.TabIndex = 78
        Me.chkGwConfig_6.Tag = "6"
        Me.chkGwConfig_6.Text = "接收时自动打开背光灯"
        Me.chkGwConfig_6.UseVisualStyleBackColor = True
        '
        'chkGwConfig_1
        '
        Me.chkGwConfig_1.Location = New System.Drawing.Point(52, 236)
        Me.chkGwConfig_1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_1.Name = "chkGwConfig_1"
        Me.chkGwConfig_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_1.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_1.TabIndex = 79
        Me.chkGwConfig_1.Tag = "1"
        Me.chkGwConfig_1.Text = "耳机发射"
        Me.chkGwConfig_1.UseVisualStyleBackColor = True
        '
        'lblGwConfig_0
        '
        Me.lblGwConfig_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_0.Location = New System.Drawing.Point(68, 65)
        Me.lblGwConfig_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_0.Name = "lblGwConfig_0"
        Me.lblGwConfig_0.Size = New System.Drawing.Size(213, 20)
        Me.lblGwConfig_0.TabIndex = 82
        Me.lblGwConfig_0.Tag = "0"
        Me.lblGwConfig_0.Text = "单呼退出时间"
        Me.lblGwConfig_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_0
        '
        Me.cboGwConfig_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_0.FormattingEnabled = True
        Me.cboGwConfig_0.Items.AddRange(New Object() {"ZZD", "SL China", "BLD", "SL"})
        Me.cboGwConfig_0.Location = New System.Drawing.Point(288, 64)
        Me.cboGwConfig_0.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_0.Name = "cboGwConfig_0"
        Me.cboGwConfig_0.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_0.TabIndex = 83
        Me.cboGwConfig_0.Tag = "0"
        '
        'chkGwConfig_2
        '
        Me.chkGwConfig_2.Location = New System.Drawing.Point(52, 281)
        Me.chkGwConfig_2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_2.Name = "chkGwConfig_2"
        Me.chkGwConfig_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_2.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_2.TabIndex = 84
        Me.chkGwConfig_2.Tag = "2"
        Me.chkGwConfig_2.Text = "电话功能"
        Me.chkGwConfig_2.UseVisualStyleBackColor = True
        '
        'lblGwConfig_1
        '
        Me.lblGwConfig_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1.Location = New System.Drawing.Point(68, 25)
        Me.lblGwConfig_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1.Name = "lblGwConfig_1"
        Me.lblGwConfig_1.Size = New System.Drawing.Size(213, 20)
        Me.lblGwConfig_1.TabIndex = 85
        Me.lblGwConfig_1.Tag = "1"
        Me.lblGwConfig_1.Text = "振铃音量"
        Me.lblGwConfig_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_1
        '
        Me.cboGwConfig_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1.FormattingEnabled = True
        Me.cboGwConfig_1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_1.Location = New System.Drawing.Point(288, 24)
        Me.cboGwConfig_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1.Name = "cboGwConfig_1"
        Me.cboGwConfig_1.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1.TabIndex = 86
        Me.cboGwConfig_1.Tag = "1"
        '
        'chkGwConfig_5
        '
        Me.chkGwConfig_5.Location = New System.Drawing.Point(52, 416)
        Me.chkGwConfig_5.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_5.Name = "chkGwConfig_5"
        Me.chkGwConfig_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_5.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_5.TabIndex = 89
        Me.chkGwConfig_5.Tag = "5"
        Me.chkGwConfig_5.Text = "正在中转时功放静音"
        Me.chkGwConfig_5.UseVisualStyleBackColor = True
        '
        'chkGwConfig_0
        '
        Me.chkGwConfig_0.Location = New System.Drawing.Point(52, 191)
        Me.chkGwConfig_0.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_0.Name = "chkGwConfig_0"
        Me.chkGwConfig_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_0.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_0.TabIndex = 90
        Me.chkGwConfig_0.Tag = "0"
        Me.chkGwConfig_0.Text = "GPS功能"
        Me.chkGwConfig_0.UseVisualStyleBackColor = True
        '
        'chkGwConfig_4
        '
        Me.chkGwConfig_4.Location = New System.Drawing.Point(139, 503)
        Me.chkGwConfig_4.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_4.Name = "chkGwConfig_4"
        Me.chkGwConfig_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_4.Size = New System.Drawing.Size(172, 20)
        Me.chkGwConfig_4.TabIndex = 91
        Me.chkGwConfig_4.Tag = "4"
        Me.chkGwConfig_4.Text = "离线播报"
        Me.chkGwConfig_4.UseVisualStyleBackColor = True
        '
        'txtGwConfig_1
        '
        Me.txtGwConfig_1.Location = New System.Drawing.Point(288, 583)
        Me.txtGwConfig_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGwConfig_1.MaxLength = 20
        Me.txtGwConfig_1.Name = "txtGwConfig_1"
        Me.txtGwConfig_1.Size = New System.Drawing.Size(269, 25)
        Me.txtGwConfig_1.TabIndex = 95
        Me.txtGwConfig_1.Tag = "1"
        '
        'lblGwConfig_3
        '
        Me.lblGwConfig_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_3.Location = New System.Drawing.Point(65, 586)
        Me.lblGwConfig_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_3.Name = "lblGwConfig_3"
        Me.lblGwConfig_3.Size = New System.Drawing.Size(213, 20)
        Me.lblGwConfig_3.TabIndex = 94
        Me.lblGwConfig_3.Tag = "3"
        Me.lblGwConfig_3.Text = "厂家标识 2"
        Me.lblGwConfig_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGwConfig_0
        '
        Me.txtGwConfig_0.Location = New System.Drawing.Point(288, 547)
        Me.txtGwConfig_0.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGwConfig_0.MaxLength = 20
        Me.txtGwConfig_0.Name = "txtGwConfig_0"
        Me.txtGwConfig_0.Size = New System.Drawing.Size(269, 25)
        Me.txtGwConfig_0.TabIndex = 93
        Me.txtGwConfig_0.Tag = "0"
        '
        'lblGwConfig_2
        '
        Me.lblGwConfig_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_2.Location = New System.Drawing.Point(65, 549)
        Me.lblGwConfig_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_2.Name = "lblGwConfig_2"
        Me.lblGwConfig_2.Size = New System.Drawing.Size(213, 20)
        Me.lblGwConfig_2.TabIndex = 92
        Me.lblGwConfig_2.Tag = "2"
        Me.lblGwConfig_2.Text = "厂家标识 1"
        Me.lblGwConfig_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGwConfig_4
        '
        Me.lblGwConfig_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_4.Location = New System.Drawing.Point(381, 438)
        Me.lblGwConfig_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_4.Name = "lblGwConfig_4"
        Me.lblGwConfig_4.Size = New System.Drawing.Size(117, 20)
        Me.lblGwConfig_4.TabIndex = 96
        Me.lblGwConfig_4.Tag = "4"
        Me.lblGwConfig_4.Text = "信号消失后退出显示时间"
        Me.lblGwConfig_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblGwConfig_4.Visible = False
        '
        'cboGwConfig_7
        '
        Me.cboGwConfig_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_7.FormattingEnabled = True
        Me.cboGwConfig_7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_7.Location = New System.Drawing.Point(512, 435)
        Me.cboGwConfig_7.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_7.Name = "cboGwConfig_7"
        Me.cboGwConfig_7.Size = New System.Drawing.Size(44, 23)
        Me.cboGwConfig_7.TabIndex = 97
        Me.cboGwConfig_7.Tag = "7"
        Me.cboGwConfig_7.Visible = False
        '
        'grbGwCfg_0
        '
        Me.grbGwCfg_0.Controls.Add(Me.cboGwConfig_8)
        Me.grbGwCfg_0.Controls.Add(Me.lblGwConfig_7)
        Me.grbGwCfg_0.Controls.Add(Me.lblGwConfig_6)
        Me.grbGwCfg_0.Controls.Add(Me.cboGwConfig_6)
        Me.grbGwCfg_0.Controls.Add(Me.lblGwConfig_5)
        Me.grbGwCfg_0.Controls.Add(Me.cboGwConfig_5)
        Me.grbGwCfg_0.Controls.Add(Me.chkGwConfig_7)
        Me.grbGwCfg_0.Controls.Add(Me.Label2)
        Me.grbGwCfg_0.Controls.Add(Me.cboGwConfig_1)
        Me.grbGwCfg_0.Controls.Add(Me.lblGwConfig_4)
        Me.grbGwCfg_0.Controls.Add(Me.chkGwConfig_3)
        Me.grbGwCfg_0.Controls.Add(Me.cboGwConfig_7)
        Me.grbGwCfg_0.Controls.Add(Me.chkGwConfig_6)
        Me.grbGwCfg_0.Controls.Add(Me.txtGwConfig_1)
        Me.grbGwCfg_0.Controls.Add(Me.chkGwConfig_1)
        Me.grbGwCfg_0.Controls.Add(Me.lblGwConfig_3)
        Me.grbGwCfg_0.Controls.Add(Me.cboGwConfig_0)
        Me.grbGwCfg_0.Controls.Add(Me.txtGwConfig_0)
        Me.grbGwCfg_0.Controls.Add(Me.lblGwConfig_0)
        Me.grbGwCfg_0.Controls.Add(Me.lblGwConfig_2)
        Me.grbGwCfg_0.Controls.Add(Me.chkGwConfig_2)
        Me.grbGwCfg_0.Controls.Add(Me.chkGwConfig_4)
        Me.grbGwCfg_0.Controls.Add(Me.lblGwConfig_1)
        Me.grbGwCfg_0.Controls.Add(Me.chkGwConfig_0)
        Me.grbGwCfg_0.Controls.Add(Me.chkGwConfig_5)
        Me.grbGwCfg_0.Location = New System.Drawing.Point(1029, 10)
        Me.grbGwCfg_0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grbGwCfg_0.Name = "grbGwCfg_0"
        Me.grbGwCfg_0.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grbGwCfg_0.Size = New System.Drawing.Size(575, 622)
        Me.grbGwCfg_0.TabIndex = 98
        Me.grbGwCfg_0.TabStop = False
        Me.grbGwCfg_0.Tag = "0"
        Me.grbGwCfg_0.Visible = False
        '
        'cboGwConfig_8
        '
        Me.cboGwConfig_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_8.FormattingEnabled = True
        Me.cboGwConfig_8.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_8.Location = New System.Drawing.Point(288, 104)
        Me.cboGwConfig_8.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_8.Name = "cboGwConfig_8"
        Me.cboGwConfig_8.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_8.TabIndex = 131
        Me.cboGwConfig_8.Tag = "8"
        '
        'lblGwConfig_7
        '
        Me.lblGwConfig_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_7.Location = New System.Drawing.Point(68, 105)
        Me.lblGwConfig_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_7.Name = "lblGwConfig_7"
        Me.lblGwConfig_7.Size = New System.Drawing.Size(213, 20)
        Me.lblGwConfig_7.TabIndex = 130
        Me.lblGwConfig_7.Tag = "7"
        Me.lblGwConfig_7.Text = "公网平台"
        Me.lblGwConfig_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGwConfig_6
        '
        Me.lblGwConfig_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_6.Location = New System.Drawing.Point(343, 302)
        Me.lblGwConfig_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_6.Name = "lblGwConfig_6"
        Me.lblGwConfig_6.Size = New System.Drawing.Size(136, 20)
        Me.lblGwConfig_6.TabIndex = 128
        Me.lblGwConfig_6.Tag = "6"
        Me.lblGwConfig_6.Text = "接收音量"
        Me.lblGwConfig_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblGwConfig_6.Visible = False
        '
        'cboGwConfig_6
        '
        Me.cboGwConfig_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_6.FormattingEnabled = True
        Me.cboGwConfig_6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cboGwConfig_6.Location = New System.Drawing.Point(494, 301)
        Me.cboGwConfig_6.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_6.Name = "cboGwConfig_6"
        Me.cboGwConfig_6.Size = New System.Drawing.Size(63, 23)
        Me.cboGwConfig_6.TabIndex = 129
        Me.cboGwConfig_6.Tag = "6"
        Me.cboGwConfig_6.Visible = False
        '
        'lblGwConfig_5
        '
        Me.lblGwConfig_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_5.Location = New System.Drawing.Point(15, 145)
        Me.lblGwConfig_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_5.Name = "lblGwConfig_5"
        Me.lblGwConfig_5.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_5.TabIndex = 124
        Me.lblGwConfig_5.Tag = "5"
        Me.lblGwConfig_5.Text = "报号音量"
        Me.lblGwConfig_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_5
        '
        Me.cboGwConfig_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_5.FormattingEnabled = True
        Me.cboGwConfig_5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboGwConfig_5.Location = New System.Drawing.Point(288, 144)
        Me.cboGwConfig_5.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_5.Name = "cboGwConfig_5"
        Me.cboGwConfig_5.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_5.TabIndex = 125
        Me.cboGwConfig_5.Tag = "5"
        '
        'chkGwConfig_7
        '
        Me.chkGwConfig_7.Location = New System.Drawing.Point(52, 330)
        Me.chkGwConfig_7.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_7.Name = "chkGwConfig_7"
        Me.chkGwConfig_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_7.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_7.TabIndex = 101
        Me.chkGwConfig_7.Tag = "7"
        Me.chkGwConfig_7.Text = "显示数字信号"
        Me.chkGwConfig_7.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(380, 226)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 31)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "6500等双模机器"
        Me.Label2.Visible = False
        '
        'grbGwCfg_1
        '
        Me.grbGwCfg_1.Controls.Add(Me.lblGwConfig_1013)
        Me.grbGwCfg_1.Controls.Add(Me.cboGwConfig_1013)
        Me.grbGwCfg_1.Controls.Add(Me.chkGwConfig_1010)
        Me.grbGwCfg_1.Controls.Add(Me.chkGwConfig_1009)
        Me.grbGwCfg_1.Controls.Add(Me.GroupBox3)
        Me.grbGwCfg_1.Controls.Add(Me.chkGwConfig_1008)
        Me.grbGwCfg_1.Controls.Add(Me.lblGwConfig_1012)
        Me.grbGwCfg_1.Controls.Add(Me.cboGwConfig_1012)
        Me.grbGwCfg_1.Controls.Add(Me.lblGwConfig_1009)
        Me.grbGwCfg_1.Controls.Add(Me.cboGwConfig_1009)
        Me.grbGwCfg_1.Controls.Add(Me.chkGwConfig_1007)
        Me.grbGwCfg_1.Controls.Add(Me.lblGwConfig_1008)
        Me.grbGwCfg_1.Controls.Add(Me.cboGwConfig_1008)
        Me.grbGwCfg_1.Controls.Add(Me.lblGwConfig_1007)
        Me.grbGwCfg_1.Controls.Add(Me.cboGwConfig_1007)
        Me.grbGwCfg_1.Controls.Add(Me.lblGwConfig_1006)
        Me.grbGwCfg_1.Controls.Add(Me.cboGwConfig_1006)
        Me.grbGwCfg_1.Controls.Add(Me.lblGwConfig_1005)
        Me.grbGwCfg_1.Controls.Add(Me.cboGwConfig_1005)
        Me.grbGwCfg_1.Controls.Add(Me.chkGwConfig_1000)
        Me.grbGwCfg_1.Controls.Add(Me.lblGwConfig_1004)
        Me.grbGwCfg_1.Controls.Add(Me.cboGwConfig_1004)
        Me.grbGwCfg_1.Controls.Add(Me.chkGwConfig_1001)
        Me.grbGwCfg_1.Controls.Add(Me.lblGwConfig_1003)
        Me.grbGwCfg_1.Controls.Add(Me.cboGwConfig_1003)
        Me.grbGwCfg_1.Controls.Add(Me.Label1)
        Me.grbGwCfg_1.Controls.Add(Me.cboGwConfig_1000)
        Me.grbGwCfg_1.Controls.Add(Me.chkGwConfig_1005)
        Me.grbGwCfg_1.Controls.Add(Me.chkGwConfig_1006)
        Me.grbGwCfg_1.Controls.Add(Me.txtGwConfig_1001)
        Me.grbGwCfg_1.Controls.Add(Me.lblGwConfig_1053)
        Me.grbGwCfg_1.Controls.Add(Me.cboGwConfig_1001)
        Me.grbGwCfg_1.Controls.Add(Me.txtGwConfig_1000)
        Me.grbGwCfg_1.Controls.Add(Me.lblGwConfig_1001)
        Me.grbGwCfg_1.Controls.Add(Me.lblGwConfig_1052)
        Me.grbGwCfg_1.Controls.Add(Me.chkGwConfig_1003)
        Me.grbGwCfg_1.Controls.Add(Me.chkGwConfig_1004)
        Me.grbGwCfg_1.Controls.Add(Me.lblGwConfig_1000)
        Me.grbGwCfg_1.Controls.Add(Me.chkGwConfig_1002)
        Me.grbGwCfg_1.Location = New System.Drawing.Point(993, 636)
        Me.grbGwCfg_1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grbGwCfg_1.Name = "grbGwCfg_1"
        Me.grbGwCfg_1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grbGwCfg_1.Size = New System.Drawing.Size(785, 574)
        Me.grbGwCfg_1.TabIndex = 99
        Me.grbGwCfg_1.TabStop = False
        Me.grbGwCfg_1.Tag = "1"
        Me.grbGwCfg_1.Visible = False
        '
        'lblGwConfig_1013
        '
        Me.lblGwConfig_1013.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1013.Location = New System.Drawing.Point(17, 426)
        Me.lblGwConfig_1013.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1013.Name = "lblGwConfig_1013"
        Me.lblGwConfig_1013.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1013.TabIndex = 130
        Me.lblGwConfig_1013.Tag = "1013"
        Me.lblGwConfig_1013.Text = "对比度"
        Me.lblGwConfig_1013.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_1013
        '
        Me.cboGwConfig_1013.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1013.FormattingEnabled = True
        Me.cboGwConfig_1013.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cboGwConfig_1013.Location = New System.Drawing.Point(288, 425)
        Me.cboGwConfig_1013.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1013.Name = "cboGwConfig_1013"
        Me.cboGwConfig_1013.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1013.TabIndex = 131
        Me.cboGwConfig_1013.Tag = "1013"
        '
        'chkGwConfig_1010
        '
        Me.chkGwConfig_1010.Location = New System.Drawing.Point(505, 205)
        Me.chkGwConfig_1010.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_1010.Name = "chkGwConfig_1010"
        Me.chkGwConfig_1010.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_1010.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_1010.TabIndex = 128
        Me.chkGwConfig_1010.Tag = "1010"
        Me.chkGwConfig_1010.Text = "菜单退出功能"
        Me.chkGwConfig_1010.UseVisualStyleBackColor = True
        '
        'chkGwConfig_1009
        '
        Me.chkGwConfig_1009.Location = New System.Drawing.Point(505, 389)
        Me.chkGwConfig_1009.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_1009.Name = "chkGwConfig_1009"
        Me.chkGwConfig_1009.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_1009.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_1009.TabIndex = 127
        Me.chkGwConfig_1009.Tag = "1009"
        Me.chkGwConfig_1009.Text = "显示数字信号"
        Me.chkGwConfig_1009.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboGwConfig_1002)
        Me.GroupBox3.Controls.Add(Me.lblGwConfig_1002)
        Me.GroupBox3.Controls.Add(Me.cboGwConfig_1011)
        Me.GroupBox3.Controls.Add(Me.lblGwConfig_1011)
        Me.GroupBox3.Controls.Add(Me.cboGwConfig_1010)
        Me.GroupBox3.Controls.Add(Me.lblGwConfig_1010)
        Me.GroupBox3.Location = New System.Drawing.Point(565, 479)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox3.Size = New System.Drawing.Size(212, 46)
        Me.GroupBox3.TabIndex = 125
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        Me.GroupBox3.Visible = False
        '
        'cboGwConfig_1002
        '
        Me.cboGwConfig_1002.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1002.FormattingEnabled = True
        Me.cboGwConfig_1002.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_1002.Location = New System.Drawing.Point(297, 24)
        Me.cboGwConfig_1002.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1002.Name = "cboGwConfig_1002"
        Me.cboGwConfig_1002.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1002.TabIndex = 97
        Me.cboGwConfig_1002.Tag = "1002"
        '
        'lblGwConfig_1002
        '
        Me.lblGwConfig_1002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1002.Location = New System.Drawing.Point(27, 24)
        Me.lblGwConfig_1002.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1002.Name = "lblGwConfig_1002"
        Me.lblGwConfig_1002.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1002.TabIndex = 96
        Me.lblGwConfig_1002.Tag = "1002"
        Me.lblGwConfig_1002.Text = "信号消失后退出显示时间"
        Me.lblGwConfig_1002.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_1011
        '
        Me.cboGwConfig_1011.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1011.FormattingEnabled = True
        Me.cboGwConfig_1011.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboGwConfig_1011.Location = New System.Drawing.Point(297, 104)
        Me.cboGwConfig_1011.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1011.Name = "cboGwConfig_1011"
        Me.cboGwConfig_1011.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1011.TabIndex = 121
        Me.cboGwConfig_1011.Tag = "1011"
        '
        'lblGwConfig_1011
        '
        Me.lblGwConfig_1011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1011.Location = New System.Drawing.Point(25, 106)
        Me.lblGwConfig_1011.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1011.Name = "lblGwConfig_1011"
        Me.lblGwConfig_1011.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1011.TabIndex = 120
        Me.lblGwConfig_1011.Tag = "1011"
        Me.lblGwConfig_1011.Text = "音频输出增益"
        Me.lblGwConfig_1011.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_1010
        '
        Me.cboGwConfig_1010.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1010.FormattingEnabled = True
        Me.cboGwConfig_1010.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cboGwConfig_1010.Location = New System.Drawing.Point(297, 66)
        Me.cboGwConfig_1010.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1010.Name = "cboGwConfig_1010"
        Me.cboGwConfig_1010.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1010.TabIndex = 119
        Me.cboGwConfig_1010.Tag = "1010"
        '
        'lblGwConfig_1010
        '
        Me.lblGwConfig_1010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1010.Location = New System.Drawing.Point(27, 69)
        Me.lblGwConfig_1010.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1010.Name = "lblGwConfig_1010"
        Me.lblGwConfig_1010.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1010.TabIndex = 118
        Me.lblGwConfig_1010.Tag = "1010"
        Me.lblGwConfig_1010.Text = "音频输入增益"
        Me.lblGwConfig_1010.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkGwConfig_1008
        '
        Me.chkGwConfig_1008.Location = New System.Drawing.Point(505, 341)
        Me.chkGwConfig_1008.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_1008.Name = "chkGwConfig_1008"
        Me.chkGwConfig_1008.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_1008.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_1008.TabIndex = 124
        Me.chkGwConfig_1008.Tag = "1008"
        Me.chkGwConfig_1008.Text = "按键锁定"
        Me.chkGwConfig_1008.UseVisualStyleBackColor = True
        '
        'lblGwConfig_1012
        '
        Me.lblGwConfig_1012.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1012.Location = New System.Drawing.Point(15, 385)
        Me.lblGwConfig_1012.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1012.Name = "lblGwConfig_1012"
        Me.lblGwConfig_1012.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1012.TabIndex = 122
        Me.lblGwConfig_1012.Tag = "1012"
        Me.lblGwConfig_1012.Text = "报号音量"
        Me.lblGwConfig_1012.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_1012
        '
        Me.cboGwConfig_1012.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1012.FormattingEnabled = True
        Me.cboGwConfig_1012.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboGwConfig_1012.Location = New System.Drawing.Point(288, 384)
        Me.cboGwConfig_1012.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1012.Name = "cboGwConfig_1012"
        Me.cboGwConfig_1012.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1012.TabIndex = 123
        Me.cboGwConfig_1012.Tag = "1012"
        '
        'lblGwConfig_1009
        '
        Me.lblGwConfig_1009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1009.Location = New System.Drawing.Point(17, 340)
        Me.lblGwConfig_1009.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1009.Name = "lblGwConfig_1009"
        Me.lblGwConfig_1009.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1009.TabIndex = 116
        Me.lblGwConfig_1009.Tag = "1009"
        Me.lblGwConfig_1009.Text = "锁键方式"
        Me.lblGwConfig_1009.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_1009
        '
        Me.cboGwConfig_1009.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1009.FormattingEnabled = True
        Me.cboGwConfig_1009.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_1009.Location = New System.Drawing.Point(288, 339)
        Me.cboGwConfig_1009.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1009.Name = "cboGwConfig_1009"
        Me.cboGwConfig_1009.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1009.TabIndex = 117
        Me.cboGwConfig_1009.Tag = "1009"
        '
        'chkGwConfig_1007
        '
        Me.chkGwConfig_1007.Location = New System.Drawing.Point(496, 426)
        Me.chkGwConfig_1007.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_1007.Name = "chkGwConfig_1007"
        Me.chkGwConfig_1007.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_1007.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_1007.TabIndex = 115
        Me.chkGwConfig_1007.Tag = "1007"
        Me.chkGwConfig_1007.Text = "按键提示音"
        Me.chkGwConfig_1007.UseVisualStyleBackColor = True
        Me.chkGwConfig_1007.Visible = False
        '
        'lblGwConfig_1008
        '
        Me.lblGwConfig_1008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1008.Location = New System.Drawing.Point(17, 295)
        Me.lblGwConfig_1008.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1008.Name = "lblGwConfig_1008"
        Me.lblGwConfig_1008.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1008.TabIndex = 113
        Me.lblGwConfig_1008.Tag = "1008"
        Me.lblGwConfig_1008.Text = "开机音种类"
        Me.lblGwConfig_1008.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_1008
        '
        Me.cboGwConfig_1008.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1008.FormattingEnabled = True
        Me.cboGwConfig_1008.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_1008.Location = New System.Drawing.Point(288, 294)
        Me.cboGwConfig_1008.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1008.Name = "cboGwConfig_1008"
        Me.cboGwConfig_1008.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1008.TabIndex = 114
        Me.cboGwConfig_1008.Tag = "1008"
        '
        'lblGwConfig_1007
        '
        Me.lblGwConfig_1007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1007.Location = New System.Drawing.Point(17, 250)
        Me.lblGwConfig_1007.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1007.Name = "lblGwConfig_1007"
        Me.lblGwConfig_1007.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1007.TabIndex = 111
        Me.lblGwConfig_1007.Tag = "1007"
        Me.lblGwConfig_1007.Text = "语言"
        Me.lblGwConfig_1007.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_1007
        '
        Me.cboGwConfig_1007.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1007.FormattingEnabled = True
        Me.cboGwConfig_1007.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_1007.Location = New System.Drawing.Point(288, 249)
        Me.cboGwConfig_1007.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1007.Name = "cboGwConfig_1007"
        Me.cboGwConfig_1007.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1007.TabIndex = 112
        Me.cboGwConfig_1007.Tag = "1007"
        '
        'lblGwConfig_1006
        '
        Me.lblGwConfig_1006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1006.Location = New System.Drawing.Point(17, 459)
        Me.lblGwConfig_1006.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1006.Name = "lblGwConfig_1006"
        Me.lblGwConfig_1006.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1006.TabIndex = 109
        Me.lblGwConfig_1006.Tag = "1006"
        Me.lblGwConfig_1006.Text = "按键长按时间"
        Me.lblGwConfig_1006.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblGwConfig_1006.Visible = False
        '
        'cboGwConfig_1006
        '
        Me.cboGwConfig_1006.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1006.FormattingEnabled = True
        Me.cboGwConfig_1006.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_1006.Location = New System.Drawing.Point(288, 456)
        Me.cboGwConfig_1006.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1006.Name = "cboGwConfig_1006"
        Me.cboGwConfig_1006.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1006.TabIndex = 110
        Me.cboGwConfig_1006.Tag = "1006"
        Me.cboGwConfig_1006.Visible = False
        '
        'lblGwConfig_1005
        '
        Me.lblGwConfig_1005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1005.Location = New System.Drawing.Point(17, 205)
        Me.lblGwConfig_1005.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1005.Name = "lblGwConfig_1005"
        Me.lblGwConfig_1005.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1005.TabIndex = 107
        Me.lblGwConfig_1005.Tag = "1005"
        Me.lblGwConfig_1005.Text = "背光设置"
        Me.lblGwConfig_1005.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_1005
        '
        Me.cboGwConfig_1005.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1005.FormattingEnabled = True
        Me.cboGwConfig_1005.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_1005.Location = New System.Drawing.Point(288, 204)
        Me.cboGwConfig_1005.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGwConfig_1005.Name = "cboGwConfig_1005"
        Me.cboGwConfig_1005.Size = New System.Drawing.Size(191, 23)
        Me.cboGwConfig_1005.TabIndex = 108
        Me.cboGwConfig_1005.Tag = "1005"
        '
        'chkGwConfig_1000
        '
        Me.chkGwConfig_1000.Location = New System.Drawing.Point(505, 26)
        Me.chkGwConfig_1000.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGwConfig_1000.Name = "chkGwConfig_1000"
        Me.chkGwConfig_1000.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGwConfig_1000.Size = New System.Drawing.Size(259, 20)
        Me.chkGwConfig_1000.TabIndex = 106
        Me.chkGwConfig_1000.Tag = "1000"
        Me.chkGwConfig_1000.Text = "低电报号音"
        Me.chkGwConfig_1000.UseVisualStyleBackColor = True
        '
        'lblGwConfig_1004
        '
        Me.lblGwConfig_1004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGwConfig_1004.Location = New System.Drawing.Point(17, 160)
        Me.lblGwConfig_1004.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGwConfig_1004.Name = "lblGwConfig_1004"
        Me.lblGwConfig_1004.Size = New System.Drawing.Size(264, 20)
        Me.lblGwConfig_1004.TabIndex = 104
        Me.lblGwConfig_1004.Tag = "1004"
        Me.lblGwConfig_1004.Text = "低电量告警间隔时间"
        Me.lblGwConfig_1004.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGwConfig_1004
        '
        Me.cboGwConfig_1004.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGwConfig_1004.FormattingEnabled = True
        Me.cboGwConfig_1004.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboGwConfig_1004.Location = New System.Drawing.Point(288, 159)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
End Class
