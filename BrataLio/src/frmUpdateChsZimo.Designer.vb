<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateChsZimo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdateChsZimo))
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.PortSettingsButton = New System.Windows.Forms.Button()
        Me.UpgradeButton = New System.Windows.Forms.Button()
        Me.FontTypeLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.MistyRose
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(12, 39)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(437, 47)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PortSettingsButton
        '
        Me.PortSettingsButton.Location = New System.Drawing.Point(14, 99)
        Me.PortSettingsButton.Name = "PortSettingsButton"
        Me.PortSettingsButton.Size = New System.Drawing.Size(94, 25)
        Me.PortSettingsButton.TabIndex = 1
        Me.PortSettingsButton.Tag = "0"
        Me.PortSettingsButton.Text = "端口设置"
        Me.PortSettingsButton.UseVisualStyleBackColor = True
        '
        'UpgradeButton
        '
        Me.UpgradeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpgradeButton.ForeColor = System.Drawing.Color.Red
        Me.UpgradeButton.Location = New System.Drawing.Point(153, 97)
        Me.UpgradeButton.Name = "UpgradeButton"
        Me.UpgradeButton.Size = New System.Drawing.Size(179, 31)
        Me.UpgradeButton.TabIndex = 2
        Me.UpgradeButton.Tag = "1"
        Me.UpgradeButton.Text = "升级汉字字模"
        Me.UpgradeButton.UseVisualStyleBackColor = True
        '
        'FontTypeLabel
        '
        Me.FontTypeLabel.AutoSize = True
        Me.FontTypeLabel.BackColor = System.Drawing.Color.MistyRose
        Me.FontTypeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontTypeLabel.ForeColor = System.Drawing.Color.Blue
        Me.FontTypeLabel.Location = New System.Drawing.Point(176, 9)
        Me.FontTypeLabel.Name = "FontTypeLabel"
        Me.FontTypeLabel.Size = New System.Drawing.Size(90, 24)
        Me.FontTypeLabel.TabIndex = 3
        Me.FontTypeLabel.Tag = "1"
        Me.FontTypeLabel.Text = "字体类型"
        Me.FontTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmUpdateChsZimo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(461, 137)
        Me.Controls.Add(Me.FontTypeLabel)
        Me.Controls.Add(Me.UpgradeButton)
        Me.Controls.Add(Me.PortSettingsButton)
        Me.Controls.Add(Me.TitleLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUpdateChsZimo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "升级汉字字模   V1.0  2026.09.02"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents PortSettingsButton As System.Windows.Forms.Button
    Friend WithEvents UpgradeButton As System.Windows.Forms.Button
    Friend WithEvents FontTypeLabel As System.Windows.Forms.Label
End Class
