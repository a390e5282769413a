<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrTone
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。   
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkDmrTone_01 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_02 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_03 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_04 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_05 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_06 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_07 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_00 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_08 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_09 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_10 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_11 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_12 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_13 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_14 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_15 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_16 = New System.Windows.Forms.CheckBox()
        Me.chkDmrTone_17 = New System.Windows.Forms.CheckBox()
        Me.cboDmrTone_0000 = New System.Windows.Forms.ComboBox()
        Me.lblDmrTone_0000 = New System.Windows.Forms.Label()
        Me.cboDmrTone_0001 = New System.Windows.Forms.ComboBox()
        Me.lblDmrTone_0001 = New System.Windows.Forms.Label()
        Me.cboDmrTone_0002 = New System.Windows.Forms.ComboBox()
        Me.lblDmrTone_0002 = New System.Windows.Forms.Label()
        Me.cboDmrTone_0003 = New System.Windows.Forms.ComboBox()
        Me.lblDmrTone_0003 = New System.Windows.Forms.Label()
        Me.lblDmrTone_1000 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'chkDmrTone_01
        '
        Me.chkDmrTone_01.AutoSize = True
        Me.chkDmrTone_01.Location = New System.Drawing.Point(122, 75)
        Me.chkDmrTone_01.Name = "chkDmrTone_01"
        Me.chkDmrTone_01.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_01.Size = New System.Drawing.Size(110, 17)
        Me.chkDmrTone_01.TabIndex = 1
        Me.chkDmrTone_01.Tag = "1"
        Me.chkDmrTone_01.Text = "关闭所有提示音"
        Me.chkDmrTone_01.UseVisualStyleBackColor = True
        '
        'chkDmrTone_02
        '
        Me.chkDmrTone_02.AutoSize = True
        Me.chkDmrTone_02.Location = New System.Drawing.Point(182, 275)
        Me.chkDmrTone_02.Name = "chkDmrTone_02"
        Me.chkDmrTone_02.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_02.Size = New System.Drawing.Size(50, 17)
        Me.chkDmrTone_02.TabIndex = 32
        Me.chkDmrTone_02.Tag = "2"
        Me.chkDmrTone_02.Text = "遥毙"
        Me.chkDmrTone_02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_02.UseVisualStyleBackColor = True
        '
        'chkDmrTone_03
        '
        Me.chkDmrTone_03.AutoSize = True
        Me.chkDmrTone_03.Location = New System.Drawing.Point(182, 303)
        Me.chkDmrTone_03.Name = "chkDmrTone_03"
        Me.chkDmrTone_03.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_03.Size = New System.Drawing.Size(50, 17)
        Me.chkDmrTone_03.TabIndex = 33
        Me.chkDmrTone_03.Tag = "3"
        Me.chkDmrTone_03.Text = "激活"
        Me.chkDmrTone_03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_03.UseVisualStyleBackColor = True
        '
        'chkDmrTone_04
        '
        Me.chkDmrTone_04.AutoSize = True
        Me.chkDmrTone_04.Location = New System.Drawing.Point(134, 331)
        Me.chkDmrTone_04.Name = "chkDmrTone_04"
        Me.chkDmrTone_04.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_04.Size = New System.Drawing.Size(98, 17)
        Me.chkDmrTone_04.TabIndex = 34
        Me.chkDmrTone_04.Tag = "4"
        Me.chkDmrTone_04.Text = "错误操作警告"
        Me.chkDmrTone_04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_04.UseVisualStyleBackColor = True
        '
        'chkDmrTone_05
        '
        Me.chkDmrTone_05.AutoSize = True
        Me.chkDmrTone_05.Location = New System.Drawing.Point(158, 359)
        Me.chkDmrTone_05.Name = "chkDmrTone_05"
        Me.chkDmrTone_05.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_05.Size = New System.Drawing.Size(74, 17)
        Me.chkDmrTone_05.TabIndex = 35
        Me.chkDmrTone_05.Tag = "5"
        Me.chkDmrTone_05.Text = "遇忙禁发"
        Me.chkDmrTone_05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_05.UseVisualStyleBackColor = True
        '
        'chkDmrTone_06
        '
        Me.chkDmrTone_06.AutoSize = True
        Me.chkDmrTone_06.Location = New System.Drawing.Point(158, 387)
        Me.chkDmrTone_06.Name = "chkDmrTone_06"
        Me.chkDmrTone_06.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_06.Size = New System.Drawing.Size(74, 17)
        Me.chkDmrTone_06.TabIndex = 36
        Me.chkDmrTone_06.Tag = "6"
        Me.chkDmrTone_06.Text = "通话超时"
        Me.chkDmrTone_06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_06.UseVisualStyleBackColor = True
        '
        'chkDmrTone_07
        '
        Me.chkDmrTone_07.AutoSize = True
        Me.chkDmrTone_07.Location = New System.Drawing.Point(122, 415)
        Me.chkDmrTone_07.Name = "chkDmrTone_07"
        Me.chkDmrTone_07.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_07.Size = New System.Drawing.Size(110, 17)
        Me.chkDmrTone_07.TabIndex = 37
        Me.chkDmrTone_07.Tag = "7"
        Me.chkDmrTone_07.Text = "通话超时预提醒"
        Me.chkDmrTone_07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_07.UseVisualStyleBackColor = True
        '
        'chkDmrTone_00
        '
        Me.chkDmrTone_00.AutoSize = True
        Me.chkDmrTone_00.Location = New System.Drawing.Point(170, 444)
        Me.chkDmrTone_00.Name = "chkDmrTone_00"
        Me.chkDmrTone_00.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_00.Size = New System.Drawing.Size(62, 17)
        Me.chkDmrTone_00.TabIndex = 30
        Me.chkDmrTone_00.Tag = "0"
        Me.chkDmrTone_00.Text = "空信道"
        Me.chkDmrTone_00.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_00.UseVisualStyleBackColor = True
        '
        'chkDmrTone_08
        '
        Me.chkDmrTone_08.AutoSize = True
        Me.chkDmrTone_08.Location = New System.Drawing.Point(182, 473)
        Me.chkDmrTone_08.Name = "chkDmrTone_08"
        Me.chkDmrTone_08.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_08.Size = New System.Drawing.Size(50, 17)
        Me.chkDmrTone_08.TabIndex = 38
        Me.chkDmrTone_08.Tag = "8"
        Me.chkDmrTone_08.Text = "单呼"
        Me.chkDmrTone_08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_08.UseVisualStyleBackColor = True
        '
        'chkDmrTone_09
        '
        Me.chkDmrTone_09.AutoSize = True
        Me.chkDmrTone_09.Location = New System.Drawing.Point(182, 502)
        Me.chkDmrTone_09.Name = "chkDmrTone_09"
        Me.chkDmrTone_09.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_09.Size = New System.Drawing.Size(50, 17)
        Me.chkDmrTone_09.TabIndex = 39
        Me.chkDmrTone_09.Tag = "9"
        Me.chkDmrTone_09.Text = "组呼"
        Me.chkDmrTone_09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_09.UseVisualStyleBackColor = True
        '
        'chkDmrTone_10
        '
        Me.chkDmrTone_10.AutoSize = True
        Me.chkDmrTone_10.Location = New System.Drawing.Point(182, 531)
        Me.chkDmrTone_10.Name = "chkDmrTone_10"
        Me.chkDmrTone_10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_10.Size = New System.Drawing.Size(50, 17)
        Me.chkDmrTone_10.TabIndex = 40
        Me.chkDmrTone_10.Tag = "10"
        Me.chkDmrTone_10.Text = "全呼"
        Me.chkDmrTone_10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_10.UseVisualStyleBackColor = True
        '
        'chkDmrTone_11
        '
        Me.chkDmrTone_11.AutoSize = True
        Me.chkDmrTone_11.Location = New System.Drawing.Point(158, 560)
        Me.chkDmrTone_11.Name = "chkDmrTone_11"
        Me.chkDmrTone_11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_11.Size = New System.Drawing.Size(74, 17)
        Me.chkDmrTone_11.TabIndex = 41
        Me.chkDmrTone_11.Tag = "11"
        Me.chkDmrTone_11.Text = "低电提醒"
        Me.chkDmrTone_11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_11.UseVisualStyleBackColor = True
        '
        'chkDmrTone_12
        '
        Me.chkDmrTone_12.AutoSize = True
        Me.chkDmrTone_12.Location = New System.Drawing.Point(122, 589)
        Me.chkDmrTone_12.Name = "chkDmrTone_12"
        Me.chkDmrTone_12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_12.Size = New System.Drawing.Size(110, 17)
        Me.chkDmrTone_12.TabIndex = 42
        Me.chkDmrTone_12.Tag = "12"
        Me.chkDmrTone_12.Text = "联系人列表为空"
        Me.chkDmrTone_12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_12.UseVisualStyleBackColor = True
        '
        'chkDmrTone_13
        '
        Me.chkDmrTone_13.AutoSize = True
        Me.chkDmrTone_13.Location = New System.Drawing.Point(122, 618)
        Me.chkDmrTone_13.Name = "chkDmrTone_13"
        Me.chkDmrTone_13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_13.Size = New System.Drawing.Size(110, 17)
        Me.chkDmrTone_13.TabIndex = 43
        Me.chkDmrTone_13.Tag = "13"
        Me.chkDmrTone_13.Text = "发送失败提示音"
        Me.chkDmrTone_13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_13.UseVisualStyleBackColor = True
        '
        'chkDmrTone_14
        '
        Me.chkDmrTone_14.AutoSize = True
        Me.chkDmrTone_14.Location = New System.Drawing.Point(146, 647)
        Me.chkDmrTone_14.Name = "chkDmrTone_14"
        Me.chkDmrTone_14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_14.Size = New System.Drawing.Size(86, 17)
        Me.chkDmrTone_14.TabIndex = 44
        Me.chkDmrTone_14.Tag = "14"
        Me.chkDmrTone_14.Text = "按键提示音"
        Me.chkDmrTone_14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_14.UseVisualStyleBackColor = True
        '
        'chkDmrTone_15
        '
        Me.chkDmrTone_15.AutoSize = True
        Me.chkDmrTone_15.Location = New System.Drawing.Point(146, 676)
        Me.chkDmrTone_15.Name = "chkDmrTone_15"
        Me.chkDmrTone_15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_15.Size = New System.Drawing.Size(86, 17)
        Me.chkDmrTone_15.TabIndex = 45
        Me.chkDmrTone_15.Tag = "15"
        Me.chkDmrTone_15.Text = "短信提示音"
        Me.chkDmrTone_15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_15.UseVisualStyleBackColor = True
        '
        'chkDmrTone_16
        '
        Me.chkDmrTone_16.AutoSize = True
        Me.chkDmrTone_16.Location = New System.Drawing.Point(122, 705)
        Me.chkDmrTone_16.Name = "chkDmrTone_16"
        Me.chkDmrTone_16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_16.Size = New System.Drawing.Size(110, 17)
        Me.chkDmrTone_16.TabIndex = 46
        Me.chkDmrTone_16.Tag = "16"
        Me.chkDmrTone_16.Text = "发射开始提示音"
        Me.chkDmrTone_16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_16.UseVisualStyleBackColor = True
        '
        'chkDmrTone_17
        '
        Me.chkDmrTone_17.AutoSize = True
        Me.chkDmrTone_17.Location = New System.Drawing.Point(122, 734)
        Me.chkDmrTone_17.Name = "chkDmrTone_17"
        Me.chkDmrTone_17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrTone_17.Size = New System.Drawing.Size(110, 17)
        Me.chkDmrTone_17.TabIndex = 47
        Me.chkDmrTone_17.Tag = "17"
        Me.chkDmrTone_17.Text = "发射结束提示音"
        Me.chkDmrTone_17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDmrTone_17.UseVisualStyleBackColor = True
        '
        'cboDmrTone_0000
        '
        Me.cboDmrTone_0000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrTone_0000.FormattingEnabled = True
        Me.cboDmrTone_0000.Location = New System.Drawing.Point(219, 108)
        Me.cboDmrTone_0000.Name = "cboDmrTone_0000"
        Me.cboDmrTone_0000.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDmrTone_0000.Size = New System.Drawing.Size(200, 21)
        Me.cboDmrTone_0000.TabIndex = 11
        Me.cboDmrTone_0000.Tag = "0000"
        '
        'lblDmrTone_0000
        '
        Me.lblDmrTone_0000.AutoSize = True
        Me.lblDmrTone_0000.Location = New System.Drawing.Point(122, 112)
        Me.lblDmrTone_0000.Name = "lblDmrTone_0000"
        Me.lblDmrTone_0000.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDmrTone_0000.Size = New System.Drawing.Size(91, 13)
        Me.lblDmrTone_0000.TabIndex = 10
        Me.lblDmrTone_0000.Tag = "0000"
        Me.lblDmrTone_0000.Text = "通话允许提示音"
        Me.lblDmrTone_0000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrTone_0001
        '
        Me.cboDmrTone_0001.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrTone_0001.FormattingEnabled = True
        Me.cboDmrTone_0001.Location = New System.Drawing.Point(219, 148)
        Me.cboDmrTone_0001.Name = "cboDmrTone_0001"
        Me.cboDmrTone_0001.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDmrTone_0001.Size = New System.Drawing.Size(200, 21)
        Me.cboDmrTone_0001.TabIndex = 13
        Me.cboDmrTone_0001.Tag = "0001"
        '
        'lblDmrTone_0001
        '
        Me.lblDmrTone_0001.AutoSize = True
        Me.lblDmrTone_0001.Location = New System.Drawing.Point(122, 152)
        Me.lblDmrTone_0001.Name = "lblDmrTone_0001"
        Me.lblDmrTone_0001.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDmrTone_0001.Size = New System.Drawing.Size(91, 13)
        Me.lblDmrTone_0001.TabIndex = 12
        Me.lblDmrTone_0001.Tag = "0001"
        Me.lblDmrTone_0001.Text = "模拟发射结束音"
        Me.lblDmrTone_0001.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrTone_0002
        '
        Me.cboDmrTone_0002.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrTone_0002.FormattingEnabled = True
        Me.cboDmrTone_0002.Location = New System.Drawing.Point(219, 190)
        Me.cboDmrTone_0002.Name = "cboDmrTone_0002"
        Me.cboDmrTone_0002.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDmrTone_0002.Size = New System.Drawing.Size(200, 21)
        Me.cboDmrTone_0002.TabIndex = 15
        Me.cboDmrTone_0002.Tag = "0002"
        '
        'lblDmrTone_0002
        '
        Me.lblDmrTone_0002.AutoSize = True
        Me.lblDmrTone_0002.Location = New System.Drawing.Point(146, 194)
        Me.lblDmrTone_0002.Name = "lblDmrTone_0002"
        Me.lblDmrTone_0002.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDmrTone_0002.Size = New System.Drawing.Size(67, 13)
        Me.lblDmrTone_0002.TabIndex = 14
        Me.lblDmrTone_0002.Tag = "0002"
        Me.lblDmrTone_0002.Text = "开机提示音"
        Me.lblDmrTone_0002.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrTone_0003
        '
        Me.cboDmrTone_0003.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrTone_0003.FormattingEnabled = True
        Me.cboDmrTone_0003.Location = New System.Drawing.Point(219, 228)
        Me.cboDmrTone_0003.Name = "cboDmrTone_0003"
        Me.cboDmrTone_0003.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDmrTone_0003.Size = New System.Drawing.Size(200, 21)
        Me.cboDmrTone_0003.TabIndex = 17
        Me.cboDmrTone_0003.Tag = "0003"
        '
        'lblDmrTone_0003
        '
        Me.lblDmrTone_0003.AutoSize = True
        Me.lblDmrTone_0003.Location = New System.Drawing.Point(146, 232)
        Me.lblDmrTone_0003.Name = "lblDmrTone_0003"
        Me.lblDmrTone_0003.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDmrTone_0003.Size = New System.Drawing.Size(67, 13)
        Me.lblDmrTone_0003.TabIndex = 16
        Me.lblDmrTone_0003.Tag = "0003"
        Me.lblDmrTone_0003.Text = "呼叫提示音"
        Me.lblDmrTone_0003.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDmrTone_1000
        '
        Me.lblDmrTone_1000.AutoSize = True
        Me.lblDmrTone_1000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrTone_1000.Location = New System.Drawing.Point(36, 36)
        Me.lblDmrTone_1000.Name = "lblDmrTone_1000"
        Me.lblDmrTone_1000.Size = New System.Drawing.Size(85, 13)
        Me.lblDmrTone_1000.TabIndex = 999
        Me.lblDmrTone_1000.Tag = "1000"
        Me.lblDmrTone_1000.Text = "提示信息_1000"
        Me.lblDmrTone_1000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDmrTone_1000.Visible = False
        '
        'frmDmrTone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1430, 822)
        Me.Controls.Add(Me.chkDmrTone_02)
        Me.Controls.Add(Me.chkDmrTone_03)
        Me.Controls.Add(Me.lblDmrTone_1000)
        Me.Controls.Add(Me.chkDmrTone_04)
        Me.Controls.Add(Me.cboDmrTone_0000)
        Me.Controls.Add(Me.chkDmrTone_05)
        Me.Controls.Add(Me.chkDmrTone_01)
        Me.Controls.Add(Me.chkDmrTone_06)
        Me.Controls.Add(Me.lblDmrTone_0003)
        Me.Controls.Add(Me.chkDmrTone_07)
        Me.Controls.Add(Me.cboDmrTone_0003)
        Me.Controls.Add(Me.chkDmrTone_00)
        Me.Controls.Add(Me.lblDmrTone_0002)
        Me.Controls.Add(Me.chkDmrTone_08)
        Me.Controls.Add(Me.cboDmrTone_0002)
        Me.Controls.Add(Me.chkDmrTone_09)
        Me.Controls.Add(Me.lblDmrTone_0001)
        Me.Controls.Add(Me.chkDmrTone_10)
        Me.Controls.Add(Me.cboDmrTone_0001)
        Me.Controls.Add(Me.chkDmrTone_11)
        Me.Controls.Add(Me.lblDmrTone_0000)
        Me.Controls.Add(Me.chkDmrTone_12)
        Me.Controls.Add(Me.chkDmrTone_17)
        Me.Controls.Add(Me.chkDmrTone_13)
        Me.Controls.Add(Me.chkDmrTone_16)
        Me.Controls.Add(Me.chkDmrTone_14)
        Me.Controls.Add(Me.chkDmrTone_15)
        Me.Name = "frmDmrTone"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "提示音"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDmrTone_1000 As System.Windows.Forms.Label
    Friend WithEvents chkDmrTone_01 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_02 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_03 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_04 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_05 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_06 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_07 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_00 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_08 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_09 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_13 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_14 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_15 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_16 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrTone_17 As System.Windows.Forms.CheckBox
    Friend WithEvents lblDmrTone_0000 As System.Windows.Forms.Label
    Friend WithEvents cboDmrTone_0000 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrTone_0001 As System.Windows.Forms.Label
    Friend WithEvents cboDmrTone_0001 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrTone_0002 As System.Windows.Forms.Label
    Friend WithEvents cboDmrTone_0002 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrTone_0003 As System.Windows.Forms.Label
    Friend WithEvents cboDmrTone_0003 As System.Windows.Forms.ComboBox
End Class
