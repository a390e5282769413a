<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateAnVoice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdateAnVoice))
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.PortSettingsButton = New System.Windows.Forms.Button()
        Me.WriteVoiceButton = New System.Windows.Forms.Button()
        Me.VoiceSourceLabel = New System.Windows.Forms.Label()
        Me.VoiceComboBox = New System.Windows.Forms.ComboBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.MistyRose
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(12, 42)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(437, 47)
        Me.TitleLabel.TabIndex = 2
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PortSettingsButton
        '
        Me.PortSettingsButton.Location = New System.Drawing.Point(14, 120)
        Me.PortSettingsButton.Name = "PortSettingsButton"
        Me.PortSettingsButton.Size = New System.Drawing.Size(94, 25)
        Me.PortSettingsButton.TabIndex = 3
        Me.PortSettingsButton.Tag = "0"
        Me.PortSettingsButton.Text = "端口设置"
        Me.PortSettingsButton.UseVisualStyleBackColor = True
        '
        'WriteVoiceButton
        '
        Me.WriteVoiceButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WriteVoiceButton.ForeColor = System.Drawing.Color.Red
        Me.WriteVoiceButton.Location = New System.Drawing.Point(153, 119)
        Me.WriteVoiceButton.Name = "WriteVoiceButton"
        Me.WriteVoiceButton.Size = New System.Drawing.Size(179, 31)
        Me.WriteVoiceButton.TabIndex = 4
        Me.WriteVoiceButton.Tag = "1"
        Me.WriteVoiceButton.Text = "写报号音源"
        Me.WriteVoiceButton.UseVisualStyleBackColor = True
        '
        'VoiceSourceLabel
        '
        Me.VoiceSourceLabel.AutoSize = True
        Me.VoiceSourceLabel.BackColor = System.Drawing.Color.MistyRose
        Me.VoiceSourceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoiceSourceLabel.ForeColor = System.Drawing.Color.Blue
        Me.VoiceSourceLabel.Location = New System.Drawing.Point(12, 9)
        Me.VoiceSourceLabel.Name = "VoiceSourceLabel"
        Me.VoiceSourceLabel.Size = New System.Drawing.Size(90, 24)
        Me.VoiceSourceLabel.TabIndex = 0
        Me.VoiceSourceLabel.Text = "报号音源"
        Me.VoiceSourceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VoiceComboBox
        '
        Me.VoiceComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VoiceComboBox.FormattingEnabled = True
        Me.VoiceComboBox.Location = New System.Drawing.Point(115, 13)
        Me.VoiceComboBox.Name = "VoiceComboBox"
        Me.VoiceComboBox.Size = New System.Drawing.Size(334, 21)
        Me.VoiceComboBox.TabIndex = 1
        '
        'StatusLabel
        '
        Me.StatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.StatusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.StatusLabel.Location = New System.Drawing.Point(12, 94)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(437, 18)
        Me.StatusLabel.TabIndex = 5
        Me.StatusLabel.Tag = "2"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmUpdateAnVoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(461, 154)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.VoiceComboBox)
        Me.Controls.Add(Me.VoiceSourceLabel)
        Me.Controls.Add(Me.WriteVoiceButton)
        Me.Controls.Add(Me.PortSettingsButton)
        Me.Controls.Add(Me.TitleLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUpdateAnVoice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "写报号音源   V1.0  2026.09.12"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents PortSettingsButton As System.Windows.Forms.Button
    Friend WithEvents WriteVoiceButton As System.Windows.Forms.Button
    Friend WithEvents VoiceSourceLabel As System.Windows.Forms.Label
    Friend WithEvents VoiceComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
End Class
