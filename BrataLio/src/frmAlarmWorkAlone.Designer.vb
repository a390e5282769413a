<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarmWorkAlone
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

    '注意: 下面的过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlarmWorkAlone))
        Me.grbAlarmWorkAlone_0 = New System.Windows.Forms.GroupBox()
        Me.cboAlarmWorkAlone_1 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmWorkAlone_1 = New System.Windows.Forms.Label()
        Me.cboAlarmWorkAlone_0 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmWorkAlone_0 = New System.Windows.Forms.Label()
        Me.chkAlarmWorkAlone_0 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'grbAlarmWorkAlone_0
        '
        Me.grbAlarmWorkAlone_0.Location = New System.Drawing.Point(327, 42)
        Me.grbAlarmWorkAlone_0.Name = "grbAlarmWorkAlone_0"
        Me.grbAlarmWorkAlone_0.Size = New System.Drawing.Size(34, 28)
        Me.grbAlarmWorkAlone_0.TabIndex = 0
        Me.grbAlarmWorkAlone_0.TabStop = False
        Me.grbAlarmWorkAlone_0.Tag = "0"
        Me.grbAlarmWorkAlone_0.Visible = False
        '
        'cboAlarmWorkAlone_1
        '
        Me.cboAlarmWorkAlone_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmWorkAlone_1.Enabled = False
        Me.cboAlarmWorkAlone_1.FormattingEnabled = True
        Me.cboAlarmWorkAlone_1.Items.AddRange(New Object() {"0.1", "0.2", "0.3", "0.4", "0.5", "0.6", "0.7", "0.8", "0.9", "1.0"})
        Me.cboAlarmWorkAlone_1.Location = New System.Drawing.Point(217, 135)
        Me.cboAlarmWorkAlone_1.Name = "cboAlarmWorkAlone_1"
        Me.cboAlarmWorkAlone_1.Size = New System.Drawing.Size(144, 20)
        Me.cboAlarmWorkAlone_1.TabIndex = 83
        Me.cboAlarmWorkAlone_1.Tag = "1"
        '
        'lblAlarmWorkAlone_1
        '
        Me.lblAlarmWorkAlone_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAlarmWorkAlone_1.Location = New System.Drawing.Point(9, 136)
        Me.lblAlarmWorkAlone_1.Name = "lblAlarmWorkAlone_1"
        Me.lblAlarmWorkAlone_1.Size = New System.Drawing.Size(203, 16)
        Me.lblAlarmWorkAlone_1.TabIndex = 82
        Me.lblAlarmWorkAlone_1.Tag = "1"
        Me.lblAlarmWorkAlone_1.Text = "单独工作提醒时间[秒]"
        Me.lblAlarmWorkAlone_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAlarmWorkAlone_0
        '
        Me.cboAlarmWorkAlone_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmWorkAlone_0.Enabled = False
        Me.cboAlarmWorkAlone_0.FormattingEnabled = True
        Me.cboAlarmWorkAlone_0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboAlarmWorkAlone_0.Location = New System.Drawing.Point(217, 92)
        Me.cboAlarmWorkAlone_0.Name = "cboAlarmWorkAlone_0"
        Me.cboAlarmWorkAlone_0.Size = New System.Drawing.Size(144, 20)
        Me.cboAlarmWorkAlone_0.TabIndex = 81
        Me.cboAlarmWorkAlone_0.Tag = "0"
        '
        'lblAlarmWorkAlone_0
        '
        Me.lblAlarmWorkAlone_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAlarmWorkAlone_0.Location = New System.Drawing.Point(9, 93)
        Me.lblAlarmWorkAlone_0.Name = "lblAlarmWorkAlone_0"
        Me.lblAlarmWorkAlone_0.Size = New System.Drawing.Size(203, 16)
        Me.lblAlarmWorkAlone_0.TabIndex = 80
        Me.lblAlarmWorkAlone_0.Tag = "0"
        Me.lblAlarmWorkAlone_0.Text = "单独工作响应时间[分]"
        Me.lblAlarmWorkAlone_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAlarmWorkAlone_0
        '
        Me.chkAlarmWorkAlone_0.Location = New System.Drawing.Point(3, 54)
        Me.chkAlarmWorkAlone_0.Name = "chkAlarmWorkAlone_0"
        Me.chkAlarmWorkAlone_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAlarmWorkAlone_0.Size = New System.Drawing.Size(229, 16)
        Me.chkAlarmWorkAlone_0.TabIndex = 74
        Me.chkAlarmWorkAlone_0.Tag = "0"
        Me.chkAlarmWorkAlone_0.Text = "单独工作"
        Me.chkAlarmWorkAlone_0.UseVisualStyleBackColor = True
        '
        'frmAlarmWorkAlone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(399, 636)
        Me.Controls.Add(Me.cboAlarmWorkAlone_1)
        Me.Controls.Add(Me.lblAlarmWorkAlone_1)
        Me.Controls.Add(Me.grbAlarmWorkAlone_0)
        Me.Controls.Add(Me.cboAlarmWorkAlone_0)
        Me.Controls.Add(Me.chkAlarmWorkAlone_0)
        Me.Controls.Add(Me.lblAlarmWorkAlone_0)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAlarmWorkAlone"
        Me.ShowInTaskbar = False
        Me.Text = "单独工作"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbAlarmWorkAlone_0 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAlarmWorkAlone_0 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAlarmWorkAlone_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmWorkAlone_1 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmWorkAlone_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmWorkAlone_0 As System.Windows.Forms.Label
End Class
