<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetting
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
        Me.panelSetting_1 = New System.Windows.Forms.Panel()
        Me.btnSetting_0 = New System.Windows.Forms.Button()
        Me.grpSetting_1 = New System.Windows.Forms.GroupBox()
        Me.radSetting_2 = New System.Windows.Forms.RadioButton()
        Me.radSetting_0 = New System.Windows.Forms.RadioButton()
        Me.radSetting_1 = New System.Windows.Forms.RadioButton()
        Me.grpSetting_0 = New System.Windows.Forms.GroupBox()
        Me.chkSetting_0 = New System.Windows.Forms.CheckBox()
        Me.cboSetting_1 = New System.Windows.Forms.ComboBox()
        Me.lblSetting_1 = New System.Windows.Forms.Label()
        Me.cboSetting_0 = New System.Windows.Forms.ComboBox()
        Me.lblSetting_0 = New System.Windows.Forms.Label()
        Me.panelSetting_1.SuspendLayout()
        Me.grpSetting_1.SuspendLayout()
        Me.grpSetting_0.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelSetting_1
        '
        Me.panelSetting_1.Controls.Add(Me.btnSetting_0)
        Me.panelSetting_1.Controls.Add(Me.grpSetting_1)
        Me.panelSetting_1.Controls.Add(Me.grpSetting_0)
        Me.panelSetting_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSetting_1.Location = New System.Drawing.Point(0, 0)
        Me.panelSetting_1.Margin = New System.Windows.Forms.Padding(4)
        Me.panelSetting_1.Name = "panelSetting_1"
        Me.panelSetting_1.Size = New System.Drawing.Size(361, 330)
        Me.panelSetting_1.TabIndex = 0
        '
        'btnSetting_0
        '
        Me.btnSetting_0.Location = New System.Drawing.Point(121, 277)
        Me.btnSetting_0.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetting_0.Name = "btnSetting_0"
        Me.btnSetting_0.Size = New System.Drawing.Size(137, 44)
        Me.btnSetting_0.TabIndex = 3
        Me.btnSetting_0.Tag = "0"
        Me.btnSetting_0.Text = "确定"
        Me.btnSetting_0.UseVisualStyleBackColor = True
        '
        'grpSetting_1
        '
        Me.grpSetting_1.Controls.Add(Me.radSetting_2)
        Me.grpSetting_1.Controls.Add(Me.radSetting_0)
        Me.grpSetting_1.Controls.Add(Me.radSetting_1)
        Me.grpSetting_1.Location = New System.Drawing.Point(9, 141)
        Me.grpSetting_1.Margin = New System.Windows.Forms.Padding(4)
        Me.grpSetting_1.Name = "grpSetting_1"
        Me.grpSetting_1.Padding = New System.Windows.Forms.Padding(4)
        Me.grpSetting_1.Size = New System.Drawing.Size(344, 125)
        Me.grpSetting_1.TabIndex = 5
        Me.grpSetting_1.TabStop = False
        Me.grpSetting_1.Text = "语言"
        '
        'radSetting_2
        '
        Me.radSetting_2.Location = New System.Drawing.Point(112, 61)
        Me.radSetting_2.Margin = New System.Windows.Forms.Padding(4)
        Me.radSetting_2.Name = "radSetting_2"
        Me.radSetting_2.Size = New System.Drawing.Size(220, 20)
        Me.radSetting_2.TabIndex = 2
        Me.radSetting_2.TabStop = True
        Me.radSetting_2.Tag = "2"
        Me.radSetting_2.Text = "English_2"
        Me.radSetting_2.UseVisualStyleBackColor = True
        '
        'radSetting_0
        '
        Me.radSetting_0.Location = New System.Drawing.Point(112, 24)
        Me.radSetting_0.Margin = New System.Windows.Forms.Padding(4)
        Me.radSetting_0.Name = "radSetting_0"
        Me.radSetting_0.Size = New System.Drawing.Size(220, 20)
        Me.radSetting_0.TabIndex = 0
        Me.radSetting_0.TabStop = True
        Me.radSetting_0.Tag = "0"
        Me.radSetting_0.Text = "中文简体_0"
        Me.radSetting_0.UseVisualStyleBackColor = True
        '
        'radSetting_1
        '
        Me.radSetting_1.Location = New System.Drawing.Point(112, 98)
        Me.radSetting_1.Margin = New System.Windows.Forms.Padding(4)
        Me.radSetting_1.Name = "radSetting_1"
        Me.radSetting_1.Size = New System.Drawing.Size(220, 20)
        Me.radSetting_1.TabIndex = 1
        Me.radSetting_1.TabStop = True
        Me.radSetting_1.Tag = "1"
        Me.radSetting_1.Text = "中文繁体_1"
        Me.radSetting_1.UseVisualStyleBackColor = True
        '
        'grpSetting_0
        '
        Me.grpSetting_0.Controls.Add(Me.chkSetting_0)
        Me.grpSetting_0.Controls.Add(Me.cboSetting_1)
        Me.grpSetting_0.Controls.Add(Me.lblSetting_1)
        Me.grpSetting_0.Controls.Add(Me.cboSetting_0)
        Me.grpSetting_0.Controls.Add(Me.lblSetting_0)
        Me.grpSetting_0.Location = New System.Drawing.Point(9, 9)
        Me.grpSetting_0.Margin = New System.Windows.Forms.Padding(4)
        Me.grpSetting_0.Name = "grpSetting_0"
        Me.grpSetting_0.Padding = New System.Windows.Forms.Padding(4)
        Me.grpSetting_0.Size = New System.Drawing.Size(344, 114)
        Me.grpSetting_0.TabIndex = 0
        Me.grpSetting_0.TabStop = False
        Me.grpSetting_0.Text = "端口"
        '
        'chkSetting_0
        '
        Me.chkSetting_0.AutoSize = True
        Me.chkSetting_0.Location = New System.Drawing.Point(304, 80)
        Me.chkSetting_0.Name = "chkSetting_0"
        Me.chkSetting_0.Size = New System.Drawing.Size(18, 17)
        Me.chkSetting_0.TabIndex = 16
        Me.chkSetting_0.Tag = "0"
        Me.chkSetting_0.UseVisualStyleBackColor = True
        '
        'cboSetting_1
        '
        Me.cboSetting_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSetting_1.Enabled = False
        Me.cboSetting_1.FormattingEnabled = True
        Me.cboSetting_1.Items.AddRange(New Object() {"38400", "115200"})
        Me.cboSetting_1.Location = New System.Drawing.Point(116, 75)
        Me.cboSetting_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSetting_1.Name = "cboSetting_1"
        Me.cboSetting_1.Size = New System.Drawing.Size(175, 23)
        Me.cboSetting_1.TabIndex = 15
        Me.cboSetting_1.Tag = "1"
        '
        'lblSetting_1
        '
        Me.lblSetting_1.Location = New System.Drawing.Point(13, 80)
        Me.lblSetting_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSetting_1.Name = "lblSetting_1"
        Me.lblSetting_1.Size = New System.Drawing.Size(96, 16)
        Me.lblSetting_1.TabIndex = 14
        Me.lblSetting_1.Tag = "1"
        Me.lblSetting_1.Text = "波特率_0"
        Me.lblSetting_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboSetting_0
        '
        Me.cboSetting_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSetting_0.FormattingEnabled = True
        Me.cboSetting_0.Location = New System.Drawing.Point(116, 23)
        Me.cboSetting_0.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSetting_0.Name = "cboSetting_0"
        Me.cboSetting_0.Size = New System.Drawing.Size(175, 23)
        Me.cboSetting_0.TabIndex = 13
        Me.cboSetting_0.Tag = "0"
        '
        'lblSetting_0
        '
        Me.lblSetting_0.Location = New System.Drawing.Point(13, 27)
        Me.lblSetting_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSetting_0.Name = "lblSetting_0"
        Me.lblSetting_0.Size = New System.Drawing.Size(96, 16)
        Me.lblSetting_0.TabIndex = 12
        Me.lblSetting_0.Tag = "0"
        Me.lblSetting_0.Text = "端口_0"
        Me.lblSetting_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(361, 330)
        Me.Controls.Add(Me.panelSetting_1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetting"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "设置"
        Me.panelSetting_1.ResumeLayout(False)
        Me.grpSetting_1.ResumeLayout(False)
        Me.grpSetting_0.ResumeLayout(False)
        Me.grpSetting_0.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelSetting_1 As System.Windows.Forms.Panel
    Friend WithEvents grpSetting_0 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSetting_0 As System.Windows.Forms.Button
    Friend WithEvents grpSetting_1 As System.Windows.Forms.GroupBox
    Friend WithEvents radSetting_2 As System.Windows.Forms.RadioButton
    Friend WithEvents radSetting_1 As System.Windows.Forms.RadioButton
    Friend WithEvents radSetting_0 As System.Windows.Forms.RadioButton
    Friend WithEvents cboSetting_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSetting_0 As System.Windows.Forms.Label
    Friend WithEvents cboSetting_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSetting_1 As System.Windows.Forms.Label
    Friend WithEvents chkSetting_0 As System.Windows.Forms.CheckBox
End Class
