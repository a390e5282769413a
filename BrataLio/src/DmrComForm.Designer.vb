<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DmrComForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DmrComForm))
        Me.LedPicture = New System.Windows.Forms.PictureBox()
        Me.StopCommCheck = New System.Windows.Forms.CheckBox()
        Me.ForceFlashCheck = New System.Windows.Forms.CheckBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CommProgress = New System.Windows.Forms.ProgressBar()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.PortLabel = New System.Windows.Forms.Label()
        Me.PortComboBox = New System.Windows.Forms.ComboBox()
        Me.EndNotifyCheck = New System.Windows.Forms.CheckBox()
        Me.CloseAfterEndCheck = New System.Windows.Forms.CheckBox()
        Me.LocalIdLabel = New System.Windows.Forms.Label()
        Me.LocalIdUpDown = New System.Windows.Forms.NumericUpDown()
        Me.AutoIncrementCheck = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.HighSpeedCheck = New System.Windows.Forms.CheckBox()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.ElapsedLabel = New System.Windows.Forms.Label()
        CType(Me.LedPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LocalIdUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LedPicture
        '
        Me.LedPicture.Image = CType(resources.GetObject("picDmrCom_0000.Image"), System.Drawing.Image)
        Me.LedPicture.Location = New System.Drawing.Point(481, 5)
        Me.LedPicture.Name = "LedPicture"
        Me.LedPicture.Size = New System.Drawing.Size(34, 36)
        Me.LedPicture.TabIndex = 70
        Me.LedPicture.TabStop = False
        Me.LedPicture.Tag = "0"
        Me.LedPicture.Visible = False
        '
        'StopCommCheck
        '
        Me.StopCommCheck.AutoSize = True
        Me.StopCommCheck.Enabled = False
        Me.StopCommCheck.Location = New System.Drawing.Point(324, 44)
        Me.StopCommCheck.Name = "StopCommCheck"
        Me.StopCommCheck.Size = New System.Drawing.Size(74, 17)
        Me.StopCommCheck.TabIndex = 69
        Me.StopCommCheck.Tag = "3"
        Me.StopCommCheck.Text = "退出通信"
        Me.StopCommCheck.UseVisualStyleBackColor = True
        '
        'ForceFlashCheck
        '
        Me.ForceFlashCheck.AutoSize = True
        Me.ForceFlashCheck.Location = New System.Drawing.Point(299, 317)
        Me.ForceFlashCheck.Name = "ForceFlashCheck"
        Me.ForceFlashCheck.Size = New System.Drawing.Size(128, 17)
        Me.ForceFlashCheck.TabIndex = 70
        Me.ForceFlashCheck.Text = "强刷(忽略定制版本)"
        Me.ForceFlashCheck.UseVisualStyleBackColor = True
        Me.ForceFlashCheck.Visible = False
        '
        'OkButton
        '
        Me.OkButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(205, 174)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(111, 39)
        Me.OkButton.TabIndex = 68
        Me.OkButton.Tag = "0"
        Me.OkButton.Text = "确定"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CommProgress
        '
        Me.CommProgress.Location = New System.Drawing.Point(12, 64)
        Me.CommProgress.MarqueeAnimationSpeed = 90
        Me.CommProgress.Name = "CommProgress"
        Me.CommProgress.Size = New System.Drawing.Size(503, 31)
        Me.CommProgress.Step = 1
        Me.CommProgress.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.CommProgress.TabIndex = 67
        Me.CommProgress.Tag = "0"
        '
        'MessageLabel
        '
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.Color.Fuchsia
        Me.MessageLabel.Location = New System.Drawing.Point(15, 11)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(460, 31)
        Me.MessageLabel.TabIndex = 66
        Me.MessageLabel.Tag = "0"
        Me.MessageLabel.Text = "请单击[确定]继续......"
        '
        'PortLabel
        '
        Me.PortLabel.AutoSize = True
        Me.PortLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PortLabel.Location = New System.Drawing.Point(175, 43)
        Me.PortLabel.Name = "PortLabel"
        Me.PortLabel.Size = New System.Drawing.Size(31, 13)
        Me.PortLabel.TabIndex = 71
        Me.PortLabel.Tag = "2"
        Me.PortLabel.Text = "端口"
        Me.PortLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PortLabel.Visible = False
        '
        'PortComboBox
        '
        Me.PortComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PortComboBox.FormattingEnabled = True
        Me.PortComboBox.Location = New System.Drawing.Point(212, 40)
        Me.PortComboBox.Name = "PortComboBox"
        Me.PortComboBox.Size = New System.Drawing.Size(76, 21)
        Me.PortComboBox.TabIndex = 225
        Me.PortComboBox.Tag = "0"
        '
        'EndNotifyCheck
        '
        Me.EndNotifyCheck.AutoSize = True
        Me.EndNotifyCheck.Location = New System.Drawing.Point(11, 18)
        Me.EndNotifyCheck.Name = "EndNotifyCheck"
        Me.EndNotifyCheck.Size = New System.Drawing.Size(74, 17)
        Me.EndNotifyCheck.TabIndex = 226
        Me.EndNotifyCheck.Tag = "0"
        Me.EndNotifyCheck.Text = "结束提示"
        Me.EndNotifyCheck.UseVisualStyleBackColor = True
        '
        'CloseAfterEndCheck
        '
        Me.CloseAfterEndCheck.AutoSize = True
        Me.CloseAfterEndCheck.Location = New System.Drawing.Point(11, 44)
        Me.CloseAfterEndCheck.Name = "CloseAfterEndCheck"
        Me.CloseAfterEndCheck.Size = New System.Drawing.Size(86, 17)
        Me.CloseAfterEndCheck.TabIndex = 227
        Me.CloseAfterEndCheck.Tag = "1"
        Me.CloseAfterEndCheck.Text = "结束后关闭"
        Me.CloseAfterEndCheck.UseVisualStyleBackColor = True
        '
        'LocalIdLabel
        '
        Me.LocalIdLabel.AutoSize = True
        Me.LocalIdLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LocalIdLabel.Location = New System.Drawing.Point(164, 16)
        Me.LocalIdLabel.Name = "LocalIdLabel"
        Me.LocalIdLabel.Size = New System.Drawing.Size(42, 13)
        Me.LocalIdLabel.TabIndex = 228
        Me.LocalIdLabel.Tag = "1"
        Me.LocalIdLabel.Text = "本机ID"
        Me.LocalIdLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LocalIdLabel.Visible = False
        '
        'LocalIdUpDown
        '
        Me.LocalIdUpDown.Location = New System.Drawing.Point(212, 14)
        Me.LocalIdUpDown.Maximum = New Decimal(New Integer() {16776415, 0, 0, 0})
        Me.LocalIdUpDown.Name = "LocalIdUpDown"
        Me.LocalIdUpDown.Size = New System.Drawing.Size(76, 20)
        Me.LocalIdUpDown.TabIndex = 230
        Me.LocalIdUpDown.Tag = "0"
        Me.LocalIdUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AutoIncrementCheck
        '
        Me.AutoIncrementCheck.AutoSize = True
        Me.AutoIncrementCheck.Location = New System.Drawing.Point(324, 16)
        Me.AutoIncrementCheck.Name = "AutoIncrementCheck"
        Me.AutoIncrementCheck.Size = New System.Drawing.Size(91, 17)
        Me.AutoIncrementCheck.TabIndex = 231
        Me.AutoIncrementCheck.Tag = "2"
        Me.AutoIncrementCheck.Text = "ID自动增加1"
        Me.AutoIncrementCheck.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PortComboBox)
        Me.GroupBox1.Controls.Add(Me.AutoIncrementCheck)
        Me.GroupBox1.Controls.Add(Me.StopCommCheck)
        Me.GroupBox1.Controls.Add(Me.LocalIdUpDown)
        Me.GroupBox1.Controls.Add(Me.PortLabel)
        Me.GroupBox1.Controls.Add(Me.LocalIdLabel)
        Me.GroupBox1.Controls.Add(Me.EndNotifyCheck)
        Me.GroupBox1.Controls.Add(Me.CloseAfterEndCheck)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 99)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(503, 68)
        Me.GroupBox1.TabIndex = 232
        Me.GroupBox1.TabStop = False
        '
        'HighSpeedCheck
        '
        Me.HighSpeedCheck.AutoSize = True
        Me.HighSpeedCheck.Location = New System.Drawing.Point(12, 317)
        Me.HighSpeedCheck.Name = "HighSpeedCheck"
        Me.HighSpeedCheck.Size = New System.Drawing.Size(74, 17)
        Me.HighSpeedCheck.TabIndex = 232
        Me.HighSpeedCheck.Tag = "5"
        Me.HighSpeedCheck.Text = "高速通信"
        Me.HighSpeedCheck.UseVisualStyleBackColor = True
        Me.HighSpeedCheck.Visible = False
        '
        'HintLabel
        '
        Me.HintLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HintLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HintLabel.Location = New System.Drawing.Point(103, 45)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(409, 15)
        Me.HintLabel.TabIndex = 233
        Me.HintLabel.Tag = "3"
        Me.HintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ElapsedLabel
        '
        Me.ElapsedLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElapsedLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ElapsedLabel.Location = New System.Drawing.Point(14, 45)
        Me.ElapsedLabel.Name = "ElapsedLabel"
        Me.ElapsedLabel.Size = New System.Drawing.Size(83, 15)
        Me.ElapsedLabel.TabIndex = 234
        Me.ElapsedLabel.Tag = "4"
        Me.ElapsedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DmrComForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(527, 221)
        Me.Controls.Add(Me.HighSpeedCheck)
        Me.Controls.Add(Me.ElapsedLabel)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.ForceFlashCheck)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LedPicture)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CommProgress)
        Me.Controls.Add(Me.MessageLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "DmrComForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DmrComForm"
        CType(Me.LedPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LocalIdUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LedPicture As System.Windows.Forms.PictureBox
    Friend WithEvents StopCommCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ForceFlashCheck As System.Windows.Forms.CheckBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CommProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents PortLabel As System.Windows.Forms.Label
    Friend WithEvents PortComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents EndNotifyCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CloseAfterEndCheck As System.Windows.Forms.CheckBox
    Friend WithEvents LocalIdLabel As System.Windows.Forms.Label
    Friend WithEvents LocalIdUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents AutoIncrementCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents HighSpeedCheck As System.Windows.Forms.CheckBox
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents ElapsedLabel As System.Windows.Forms.Label
End Class
