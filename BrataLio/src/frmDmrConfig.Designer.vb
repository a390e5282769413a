<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrConfig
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
        Me.components = New System.ComponentModel.Container()
        Me.chkDmrConfig_0000 = New System.Windows.Forms.CheckBox()
        Me.cboDmrConfig_0001 = New System.Windows.Forms.ComboBox()
        Me.lblDmrConfig_0000 = New System.Windows.Forms.Label()
        Me.nudDmrConfig_0000 = New System.Windows.Forms.NumericUpDown()
        Me.chkDmrConfig_0001 = New System.Windows.Forms.CheckBox()
        Me.chkDmrConfig_0002 = New System.Windows.Forms.CheckBox()
        Me.chkDmrConfig_0003 = New System.Windows.Forms.CheckBox()
        Me.lblDmrConfig_0001 = New System.Windows.Forms.Label()
        Me.lblDmrConfig_0002 = New System.Windows.Forms.Label()
        Me.cboDmrConfig_0002 = New System.Windows.Forms.ComboBox()
        Me.lblDmrConfig_0003 = New System.Windows.Forms.Label()
        Me.cboDmrConfig_0003 = New System.Windows.Forms.ComboBox()
        Me.nudDmrConfig_0004 = New System.Windows.Forms.NumericUpDown()
        Me.lblDmrConfig_0004 = New System.Windows.Forms.Label()
        Me.lblDmrConfig_0005 = New System.Windows.Forms.Label()
        Me.cboDmrConfig_0005 = New System.Windows.Forms.ComboBox()
        Me.tpDmrConfig_0 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkDmrConfig_0004 = New System.Windows.Forms.CheckBox()
        Me.lblDmrConfig_1000 = New System.Windows.Forms.Label()
        CType(Me.nudDmrConfig_0000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDmrConfig_0004, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkDmrConfig_0000
        '
        Me.chkDmrConfig_0000.Location = New System.Drawing.Point(954, 13)
        Me.chkDmrConfig_0000.Name = "chkDmrConfig_0000"
        Me.chkDmrConfig_0000.Size = New System.Drawing.Size(312, 17)
        Me.chkDmrConfig_0000.TabIndex = 218
        Me.chkDmrConfig_0000.Tag = "0"
        Me.chkDmrConfig_0000.Text = "CheckBox_0000"
        Me.chkDmrConfig_0000.UseVisualStyleBackColor = True
        Me.chkDmrConfig_0000.Visible = False
        '
        'cboDmrConfig_0001
        '
        Me.cboDmrConfig_0001.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrConfig_0001.FormattingEnabled = True
        Me.cboDmrConfig_0001.Location = New System.Drawing.Point(253, 107)
        Me.cboDmrConfig_0001.Name = "cboDmrConfig_0001"
        Me.cboDmrConfig_0001.Size = New System.Drawing.Size(144, 21)
        Me.cboDmrConfig_0001.TabIndex = 217
        Me.cboDmrConfig_0001.Tag = "1"
        '
        'lblDmrConfig_0000
        '
        Me.lblDmrConfig_0000.AutoSize = True
        Me.lblDmrConfig_0000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrConfig_0000.Location = New System.Drawing.Point(166, 71)
        Me.lblDmrConfig_0000.Name = "lblDmrConfig_0000"
        Me.lblDmrConfig_0000.Size = New System.Drawing.Size(84, 13)
        Me.lblDmrConfig_0000.TabIndex = 216
        Me.lblDmrConfig_0000.Tag = "0"
        Me.lblDmrConfig_0000.Text = "本机ID号_0000"
        Me.lblDmrConfig_0000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudDmrConfig_0000
        '
        Me.nudDmrConfig_0000.Location = New System.Drawing.Point(253, 67)
        Me.nudDmrConfig_0000.Maximum = New Decimal(New Integer() {16776415, 0, 0, 0})
        Me.nudDmrConfig_0000.Name = "nudDmrConfig_0000"
        Me.nudDmrConfig_0000.Size = New System.Drawing.Size(144, 20)
        Me.nudDmrConfig_0000.TabIndex = 219
        Me.nudDmrConfig_0000.Tag = "0"
        Me.nudDmrConfig_0000.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkDmrConfig_0001
        '
        Me.chkDmrConfig_0001.Location = New System.Drawing.Point(954, 52)
        Me.chkDmrConfig_0001.Name = "chkDmrConfig_0001"
        Me.chkDmrConfig_0001.Size = New System.Drawing.Size(312, 17)
        Me.chkDmrConfig_0001.TabIndex = 219
        Me.chkDmrConfig_0001.Tag = "1"
        Me.chkDmrConfig_0001.Text = "CheckBox_0001"
        Me.chkDmrConfig_0001.UseVisualStyleBackColor = True
        Me.chkDmrConfig_0001.Visible = False
        '
        'chkDmrConfig_0002
        '
        Me.chkDmrConfig_0002.Location = New System.Drawing.Point(954, 87)
        Me.chkDmrConfig_0002.Name = "chkDmrConfig_0002"
        Me.chkDmrConfig_0002.Size = New System.Drawing.Size(312, 17)
        Me.chkDmrConfig_0002.TabIndex = 220
        Me.chkDmrConfig_0002.Tag = "2"
        Me.chkDmrConfig_0002.Text = "CheckBox_0002"
        Me.chkDmrConfig_0002.UseVisualStyleBackColor = True
        Me.chkDmrConfig_0002.Visible = False
        '
        'chkDmrConfig_0003
        '
        Me.chkDmrConfig_0003.Location = New System.Drawing.Point(954, 129)
        Me.chkDmrConfig_0003.Name = "chkDmrConfig_0003"
        Me.chkDmrConfig_0003.Size = New System.Drawing.Size(312, 17)
        Me.chkDmrConfig_0003.TabIndex = 221
        Me.chkDmrConfig_0003.Tag = "3"
        Me.chkDmrConfig_0003.Text = "CheckBox_0003"
        Me.chkDmrConfig_0003.UseVisualStyleBackColor = True
        Me.chkDmrConfig_0003.Visible = False
        '
        'lblDmrConfig_0001
        '
        Me.lblDmrConfig_0001.AutoSize = True
        Me.lblDmrConfig_0001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrConfig_0001.Location = New System.Drawing.Point(141, 109)
        Me.lblDmrConfig_0001.Name = "lblDmrConfig_0001"
        Me.lblDmrConfig_0001.Size = New System.Drawing.Size(109, 13)
        Me.lblDmrConfig_0001.TabIndex = 221
        Me.lblDmrConfig_0001.Tag = "1"
        Me.lblDmrConfig_0001.Text = "组呼保持时间_0001"
        Me.lblDmrConfig_0001.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDmrConfig_0002
        '
        Me.lblDmrConfig_0002.AutoSize = True
        Me.lblDmrConfig_0002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrConfig_0002.Location = New System.Drawing.Point(141, 149)
        Me.lblDmrConfig_0002.Name = "lblDmrConfig_0002"
        Me.lblDmrConfig_0002.Size = New System.Drawing.Size(109, 13)
        Me.lblDmrConfig_0002.TabIndex = 223
        Me.lblDmrConfig_0002.Tag = "2"
        Me.lblDmrConfig_0002.Text = "个呼保持时间_0002"
        Me.lblDmrConfig_0002.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrConfig_0002
        '
        Me.cboDmrConfig_0002.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrConfig_0002.FormattingEnabled = True
        Me.cboDmrConfig_0002.Location = New System.Drawing.Point(253, 147)
        Me.cboDmrConfig_0002.Name = "cboDmrConfig_0002"
        Me.cboDmrConfig_0002.Size = New System.Drawing.Size(144, 21)
        Me.cboDmrConfig_0002.TabIndex = 222
        Me.cboDmrConfig_0002.Tag = "2"
        '
        'lblDmrConfig_0003
        '
        Me.lblDmrConfig_0003.AutoSize = True
        Me.lblDmrConfig_0003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrConfig_0003.Location = New System.Drawing.Point(117, 197)
        Me.lblDmrConfig_0003.Name = "lblDmrConfig_0003"
        Me.lblDmrConfig_0003.Size = New System.Drawing.Size(133, 13)
        Me.lblDmrConfig_0003.TabIndex = 225
        Me.lblDmrConfig_0003.Tag = "3"
        Me.lblDmrConfig_0003.Text = "远程监听持续时间_0003"
        Me.lblDmrConfig_0003.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrConfig_0003
        '
        Me.cboDmrConfig_0003.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrConfig_0003.FormattingEnabled = True
        Me.cboDmrConfig_0003.Location = New System.Drawing.Point(253, 195)
        Me.cboDmrConfig_0003.Name = "cboDmrConfig_0003"
        Me.cboDmrConfig_0003.Size = New System.Drawing.Size(144, 21)
        Me.cboDmrConfig_0003.TabIndex = 224
        Me.cboDmrConfig_0003.Tag = "3"
        '
        'nudDmrConfig_0004
        '
        Me.nudDmrConfig_0004.Location = New System.Drawing.Point(253, 240)
        Me.nudDmrConfig_0004.Maximum = New Decimal(New Integer() {16776415, 0, 0, 0})
        Me.nudDmrConfig_0004.Name = "nudDmrConfig_0004"
        Me.nudDmrConfig_0004.Size = New System.Drawing.Size(144, 20)
        Me.nudDmrConfig_0004.TabIndex = 229
        Me.nudDmrConfig_0004.Tag = "4"
        Me.nudDmrConfig_0004.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDmrConfig_0004
        '
        Me.lblDmrConfig_0004.AutoSize = True
        Me.lblDmrConfig_0004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrConfig_0004.Location = New System.Drawing.Point(142, 244)
        Me.lblDmrConfig_0004.Name = "lblDmrConfig_0004"
        Me.lblDmrConfig_0004.Size = New System.Drawing.Size(108, 13)
        Me.lblDmrConfig_0004.TabIndex = 228
        Me.lblDmrConfig_0004.Tag = "4"
        Me.lblDmrConfig_0004.Text = "遥毙解码源ID_0004"
        Me.lblDmrConfig_0004.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDmrConfig_0005
        '
        Me.lblDmrConfig_0005.AutoSize = True
        Me.lblDmrConfig_0005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrConfig_0005.Location = New System.Drawing.Point(189, 289)
        Me.lblDmrConfig_0005.Name = "lblDmrConfig_0005"
        Me.lblDmrConfig_0005.Size = New System.Drawing.Size(61, 13)
        Me.lblDmrConfig_0005.TabIndex = 231
        Me.lblDmrConfig_0005.Tag = "5"
        Me.lblDmrConfig_0005.Text = "头帧_0005"
        Me.lblDmrConfig_0005.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrConfig_0005
        '
        Me.cboDmrConfig_0005.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrConfig_0005.FormattingEnabled = True
        Me.cboDmrConfig_0005.Items.AddRange(New Object() {"1"})
        Me.cboDmrConfig_0005.Location = New System.Drawing.Point(253, 287)
        Me.cboDmrConfig_0005.Name = "cboDmrConfig_0005"
        Me.cboDmrConfig_0005.Size = New System.Drawing.Size(144, 21)
        Me.cboDmrConfig_0005.TabIndex = 230
        Me.cboDmrConfig_0005.Tag = "5"
        '
        'tpDmrConfig_0
        '
        Me.tpDmrConfig_0.Tag = "0"
        '
        'chkDmrConfig_0004
        '
        Me.chkDmrConfig_0004.Location = New System.Drawing.Point(954, 171)
        Me.chkDmrConfig_0004.Name = "chkDmrConfig_0004"
        Me.chkDmrConfig_0004.Size = New System.Drawing.Size(312, 17)
        Me.chkDmrConfig_0004.TabIndex = 232
        Me.chkDmrConfig_0004.Tag = "4"
        Me.chkDmrConfig_0004.Text = "CheckBox_0004"
        Me.chkDmrConfig_0004.UseVisualStyleBackColor = True
        Me.chkDmrConfig_0004.Visible = False
        '
        'lblDmrConfig_1000
        '
        Me.lblDmrConfig_1000.AutoSize = True
        Me.lblDmrConfig_1000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrConfig_1000.Location = New System.Drawing.Point(250, 25)
        Me.lblDmrConfig_1000.Name = "lblDmrConfig_1000"
        Me.lblDmrConfig_1000.Size = New System.Drawing.Size(0, 13)
        Me.lblDmrConfig_1000.TabIndex = 233
        Me.lblDmrConfig_1000.Tag = "1000"
        Me.lblDmrConfig_1000.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmDmrConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1409, 744)
        Me.Controls.Add(Me.lblDmrConfig_1000)
        Me.Controls.Add(Me.chkDmrConfig_0004)
        Me.Controls.Add(Me.chkDmrConfig_0003)
        Me.Controls.Add(Me.lblDmrConfig_0005)
        Me.Controls.Add(Me.chkDmrConfig_0002)
        Me.Controls.Add(Me.chkDmrConfig_0001)
        Me.Controls.Add(Me.cboDmrConfig_0005)
        Me.Controls.Add(Me.chkDmrConfig_0000)
        Me.Controls.Add(Me.nudDmrConfig_0004)
        Me.Controls.Add(Me.lblDmrConfig_0004)
        Me.Controls.Add(Me.lblDmrConfig_0003)
        Me.Controls.Add(Me.cboDmrConfig_0003)
        Me.Controls.Add(Me.lblDmrConfig_0002)
        Me.Controls.Add(Me.cboDmrConfig_0002)
        Me.Controls.Add(Me.lblDmrConfig_0001)
        Me.Controls.Add(Me.nudDmrConfig_0000)
        Me.Controls.Add(Me.cboDmrConfig_0001)
        Me.Controls.Add(Me.lblDmrConfig_0000)
        Me.Name = "frmDmrConfig"
        Me.ShowInTaskbar = False
        Me.Text = "DMR基本参数"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.nudDmrConfig_0000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDmrConfig_0004, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkDmrConfig_0000 As System.Windows.Forms.CheckBox
    Friend WithEvents cboDmrConfig_0001 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrConfig_0000 As System.Windows.Forms.Label
    Friend WithEvents nudDmrConfig_0000 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkDmrConfig_0003 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrConfig_0002 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrConfig_0001 As System.Windows.Forms.CheckBox
    Friend WithEvents lblDmrConfig_0001 As System.Windows.Forms.Label
    Friend WithEvents lblDmrConfig_0002 As System.Windows.Forms.Label
    Friend WithEvents cboDmrConfig_0002 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrConfig_0003 As System.Windows.Forms.Label
    Friend WithEvents cboDmrConfig_0003 As System.Windows.Forms.ComboBox
    Friend WithEvents nudDmrConfig_0004 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDmrConfig_0004 As System.Windows.Forms.Label
    Friend WithEvents lblDmrConfig_0005 As System.Windows.Forms.Label
    Friend WithEvents cboDmrConfig_0005 As System.Windows.Forms.ComboBox
    Friend WithEvents tpDmrConfig_0 As System.Windows.Forms.ToolTip
    Friend WithEvents chkDmrConfig_0004 As System.Windows.Forms.CheckBox
    Friend WithEvents lblDmrConfig_1000 As System.Windows.Forms.Label
End Class
