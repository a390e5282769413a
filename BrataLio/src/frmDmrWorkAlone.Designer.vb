<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrWorkAlone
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SoloWorkCheck = New System.Windows.Forms.CheckBox
        Me.ResponseTimeoutLabel = New System.Windows.Forms.Label
        Me.ResponseTimeoutCombo = New System.Windows.Forms.ComboBox
        Me.ReminderTimeLabel = New System.Windows.Forms.Label
        Me.ReminderTimeCombo = New System.Windows.Forms.ComboBox
        Me.ReminderTypeLabel = New System.Windows.Forms.Label
        Me.ReminderTypeCombo = New System.Windows.Forms.ComboBox
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'SoloWorkCheck
        '
        Me.SoloWorkCheck.AutoSize = True
        Me.SoloWorkCheck.Location = New System.Drawing.Point(177, 64)
        Me.SoloWorkCheck.Name = "SoloWorkCheck"
        Me.SoloWorkCheck.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SoloWorkCheck.Size = New System.Drawing.Size(74, 17)
        Me.SoloWorkCheck.TabIndex = 223
        Me.SoloWorkCheck.Tag = "0"
        Me.SoloWorkCheck.Text = "单独工作"
        Me.SoloWorkCheck.UseVisualStyleBackColor = True
        '
        'ResponseTimeoutLabel
        '
        Me.ResponseTimeoutLabel.AutoSize = True
        Me.ResponseTimeoutLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResponseTimeoutLabel.Location = New System.Drawing.Point(142, 103)
        Me.ResponseTimeoutLabel.Name = "ResponseTimeoutLabel"
        Me.ResponseTimeoutLabel.Size = New System.Drawing.Size(91, 13)
        Me.ResponseTimeoutLabel.TabIndex = 224
        Me.ResponseTimeoutLabel.Tag = "0"
        Me.ResponseTimeoutLabel.Text = "无活动响应时间"
        Me.ResponseTimeoutLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ResponseTimeoutCombo
        '
        Me.ResponseTimeoutCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ResponseTimeoutCombo.FormattingEnabled = True
        Me.ResponseTimeoutCombo.Location = New System.Drawing.Point(238, 100)
        Me.ResponseTimeoutCombo.Name = "ResponseTimeoutCombo"
        Me.ResponseTimeoutCombo.Size = New System.Drawing.Size(177, 21)
        Me.ResponseTimeoutCombo.TabIndex = 222
        Me.ResponseTimeoutCombo.Tag = "0"
        '
        'ReminderTimeLabel
        '
        Me.ReminderTimeLabel.AutoSize = True
        Me.ReminderTimeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReminderTimeLabel.Location = New System.Drawing.Point(154, 141)
        Me.ReminderTimeLabel.Name = "ReminderTimeLabel"
        Me.ReminderTimeLabel.Size = New System.Drawing.Size(79, 13)
        Me.ReminderTimeLabel.TabIndex = 226
        Me.ReminderTimeLabel.Tag = "1"
        Me.ReminderTimeLabel.Text = "提醒响应时间"
        Me.ReminderTimeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ReminderTimeCombo
        '
        Me.ReminderTimeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ReminderTimeCombo.FormattingEnabled = True
        Me.ReminderTimeCombo.Location = New System.Drawing.Point(238, 138)
        Me.ReminderTimeCombo.Name = "ReminderTimeCombo"
        Me.ReminderTimeCombo.Size = New System.Drawing.Size(177, 21)
        Me.ReminderTimeCombo.TabIndex = 225
        Me.ReminderTimeCombo.Tag = "1"
        '
        'ReminderTypeLabel
        '
        Me.ReminderTypeLabel.AutoSize = True
        Me.ReminderTypeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReminderTypeLabel.Location = New System.Drawing.Point(178, 181)
        Me.ReminderTypeLabel.Name = "ReminderTypeLabel"
        Me.ReminderTypeLabel.Size = New System.Drawing.Size(55, 13)
        Me.ReminderTypeLabel.TabIndex = 228
        Me.ReminderTypeLabel.Tag = "2"
        Me.ReminderTypeLabel.Text = "提醒类型"
        Me.ReminderTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ReminderTypeCombo
        '
        Me.ReminderTypeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ReminderTypeCombo.FormattingEnabled = True
        Me.ReminderTypeCombo.Location = New System.Drawing.Point(238, 178)
        Me.ReminderTypeCombo.Name = "ReminderTypeCombo"
        Me.ReminderTypeCombo.Size = New System.Drawing.Size(177, 21)
        Me.ReminderTypeCombo.TabIndex = 227
        Me.ReminderTypeCombo.Tag = "2"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StatusLabel.Location = New System.Drawing.Point(241, 25)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(0, 13)
        Me.StatusLabel.TabIndex = 229
        Me.StatusLabel.Tag = "1000"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmDmrWorkAlone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(981, 640)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.ReminderTypeLabel)
        Me.Controls.Add(Me.ReminderTypeCombo)
        Me.Controls.Add(Me.ReminderTimeLabel)
        Me.Controls.Add(Me.ReminderTimeCombo)
        Me.Controls.Add(Me.SoloWorkCheck)
        Me.Controls.Add(Me.ResponseTimeoutLabel)
        Me.Controls.Add(Me.ResponseTimeoutCombo)
        Me.Name = "frmDmrWorkAlone"
        Me.Text = "frmDmrWorkAlone"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SoloWorkCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ResponseTimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents ResponseTimeoutCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ReminderTimeLabel As System.Windows.Forms.Label
    Friend WithEvents ReminderTimeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ReminderTypeLabel As System.Windows.Forms.Label
    Friend WithEvents ReminderTypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
End Class
