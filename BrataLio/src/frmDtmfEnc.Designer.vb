<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDtmfEnc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDtmfEnc))
        Me.grbDtmfEnc_0 = New System.Windows.Forms.GroupBox()
        Me.txtDtmfEnc_1 = New System.Windows.Forms.TextBox()
        Me.lblDtmfEnc_4 = New System.Windows.Forms.Label()
        Me.txtDtmfEnc_0 = New System.Windows.Forms.TextBox()
        Me.lblDtmfEnc_3 = New System.Windows.Forms.Label()
        Me.chkDtmfEnc_0 = New System.Windows.Forms.CheckBox()
        Me.cboDtmfEnc_2 = New System.Windows.Forms.ComboBox()
        Me.lblDtmfEnc_2 = New System.Windows.Forms.Label()
        Me.cboDtmfEnc_1 = New System.Windows.Forms.ComboBox()
        Me.lblDtmfEnc_1 = New System.Windows.Forms.Label()
        Me.cboDtmfEnc_0 = New System.Windows.Forms.ComboBox()
        Me.lblDtmfEnc_0 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'grbDtmfEnc_0
        '
        Me.grbDtmfEnc_0.Location = New System.Drawing.Point(314, 250)
        Me.grbDtmfEnc_0.Name = "grbDtmfEnc_0"
        Me.grbDtmfEnc_0.Size = New System.Drawing.Size(28, 32)
        Me.grbDtmfEnc_0.TabIndex = 0
        Me.grbDtmfEnc_0.TabStop = False
        Me.grbDtmfEnc_0.Tag = "0"
        Me.grbDtmfEnc_0.Visible = False
        '
        'txtDtmfEnc_1
        '
        Me.txtDtmfEnc_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDtmfEnc_1.Location = New System.Drawing.Point(217, 218)
        Me.txtDtmfEnc_1.MaxLength = 16
        Me.txtDtmfEnc_1.Name = "txtDtmfEnc_1"
        Me.txtDtmfEnc_1.Size = New System.Drawing.Size(205, 21)
        Me.txtDtmfEnc_1.TabIndex = 85
        Me.txtDtmfEnc_1.Tag = "1"
        '
        'lblDtmfEnc_4
        '
        Me.lblDtmfEnc_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfEnc_4.Location = New System.Drawing.Point(66, 219)
        Me.lblDtmfEnc_4.Name = "lblDtmfEnc_4"
        Me.lblDtmfEnc_4.Size = New System.Drawing.Size(147, 16)
        Me.lblDtmfEnc_4.TabIndex = 84
        Me.lblDtmfEnc_4.Tag = "4"
        Me.lblDtmfEnc_4.Text = "PTT ID 发射结束"
        Me.lblDtmfEnc_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDtmfEnc_0
        '
        Me.txtDtmfEnc_0.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDtmfEnc_0.Location = New System.Drawing.Point(217, 180)
        Me.txtDtmfEnc_0.MaxLength = 16
        Me.txtDtmfEnc_0.Name = "txtDtmfEnc_0"
        Me.txtDtmfEnc_0.Size = New System.Drawing.Size(205, 21)
        Me.txtDtmfEnc_0.TabIndex = 83
        Me.txtDtmfEnc_0.Tag = "0"
        '
        'lblDtmfEnc_3
        '
        Me.lblDtmfEnc_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfEnc_3.Location = New System.Drawing.Point(66, 181)
        Me.lblDtmfEnc_3.Name = "lblDtmfEnc_3"
        Me.lblDtmfEnc_3.Size = New System.Drawing.Size(147, 16)
        Me.lblDtmfEnc_3.TabIndex = 82
        Me.lblDtmfEnc_3.Tag = "3"
        Me.lblDtmfEnc_3.Text = "PTT ID 发射开始"
        Me.lblDtmfEnc_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDtmfEnc_0
        '
        Me.chkDtmfEnc_0.Location = New System.Drawing.Point(80, 266)
        Me.chkDtmfEnc_0.Name = "chkDtmfEnc_0"
        Me.chkDtmfEnc_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDtmfEnc_0.Size = New System.Drawing.Size(153, 16)
        Me.chkDtmfEnc_0.TabIndex = 81
        Me.chkDtmfEnc_0.Tag = "0"
        Me.chkDtmfEnc_0.Text = "侧音"
        Me.chkDtmfEnc_0.UseVisualStyleBackColor = True
        '
        'cboDtmfEnc_2
        '
        Me.cboDtmfEnc_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDtmfEnc_2.FormattingEnabled = True
        Me.cboDtmfEnc_2.Location = New System.Drawing.Point(217, 130)
        Me.cboDtmfEnc_2.Name = "cboDtmfEnc_2"
        Me.cboDtmfEnc_2.Size = New System.Drawing.Size(207, 20)
        Me.cboDtmfEnc_2.TabIndex = 75
        Me.cboDtmfEnc_2.Tag = "2"
        '
        'lblDtmfEnc_2
        '
        Me.lblDtmfEnc_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfEnc_2.Location = New System.Drawing.Point(9, 131)
        Me.lblDtmfEnc_2.Name = "lblDtmfEnc_2"
        Me.lblDtmfEnc_2.Size = New System.Drawing.Size(202, 16)
        Me.lblDtmfEnc_2.TabIndex = 74
        Me.lblDtmfEnc_2.Tag = "2"
        Me.lblDtmfEnc_2.Text = "码间间隔时间[毫秒]"
        Me.lblDtmfEnc_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDtmfEnc_1
        '
        Me.cboDtmfEnc_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDtmfEnc_1.FormattingEnabled = True
        Me.cboDtmfEnc_1.Location = New System.Drawing.Point(217, 92)
        Me.cboDtmfEnc_1.Name = "cboDtmfEnc_1"
        Me.cboDtmfEnc_1.Size = New System.Drawing.Size(207, 20)
        Me.cboDtmfEnc_1.TabIndex = 73
        Me.cboDtmfEnc_1.Tag = "1"
        '
        'lblDtmfEnc_1
        '
        Me.lblDtmfEnc_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfEnc_1.Location = New System.Drawing.Point(9, 93)
        Me.lblDtmfEnc_1.Name = "lblDtmfEnc_1"
        Me.lblDtmfEnc_1.Size = New System.Drawing.Size(202, 16)
        Me.lblDtmfEnc_1.TabIndex = 72
        Me.lblDtmfEnc_1.Tag = "1"
        Me.lblDtmfEnc_1.Text = "码持续时间[毫秒]"
        Me.lblDtmfEnc_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDtmfEnc_0
        '
        Me.cboDtmfEnc_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDtmfEnc_0.FormattingEnabled = True
        Me.cboDtmfEnc_0.Location = New System.Drawing.Point(217, 54)
        Me.cboDtmfEnc_0.Name = "cboDtmfEnc_0"
        Me.cboDtmfEnc_0.Size = New System.Drawing.Size(207, 20)
        Me.cboDtmfEnc_0.TabIndex = 71
        Me.cboDtmfEnc_0.Tag = "0"
        '
        'lblDtmfEnc_0
        '
        Me.lblDtmfEnc_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfEnc_0.Location = New System.Drawing.Point(9, 55)
        Me.lblDtmfEnc_0.Name = "lblDtmfEnc_0"
        Me.lblDtmfEnc_0.Size = New System.Drawing.Size(202, 16)
        Me.lblDtmfEnc_0.TabIndex = 70
        Me.lblDtmfEnc_0.Tag = "0"
        Me.lblDtmfEnc_0.Text = "预载波时间[毫秒]"
        Me.lblDtmfEnc_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(428, 185)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 12)
        Me.Label1.TabIndex = 109
        Me.Label1.Tag = "0"
        Me.Label1.Text = "0-9,A,B,C,D,E(*),F(#)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(428, 223)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 12)
        Me.Label2.TabIndex = 110
        Me.Label2.Tag = "0"
        Me.Label2.Text = "0-9,A,B,C,D,E(*),F(#)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmDtmfEnc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(576, 755)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDtmfEnc_1)
        Me.Controls.Add(Me.grbDtmfEnc_0)
        Me.Controls.Add(Me.lblDtmfEnc_4)
        Me.Controls.Add(Me.chkDtmfEnc_0)
        Me.Controls.Add(Me.txtDtmfEnc_0)
        Me.Controls.Add(Me.lblDtmfEnc_0)
        Me.Controls.Add(Me.lblDtmfEnc_3)
        Me.Controls.Add(Me.cboDtmfEnc_0)
        Me.Controls.Add(Me.lblDtmfEnc_1)
        Me.Controls.Add(Me.cboDtmfEnc_2)
        Me.Controls.Add(Me.cboDtmfEnc_1)
        Me.Controls.Add(Me.lblDtmfEnc_2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDtmfEnc"
        Me.ShowInTaskbar = False
        Me.Text = "DTMF编码"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grbDtmfEnc_0 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDtmfEnc_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDtmfEnc_0 As System.Windows.Forms.Label
    Friend WithEvents cboDtmfEnc_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDtmfEnc_2 As System.Windows.Forms.Label
    Friend WithEvents cboDtmfEnc_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDtmfEnc_1 As System.Windows.Forms.Label
    Friend WithEvents chkDtmfEnc_0 As System.Windows.Forms.CheckBox
    Friend WithEvents txtDtmfEnc_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDtmfEnc_4 As System.Windows.Forms.Label
    Friend WithEvents txtDtmfEnc_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblDtmfEnc_3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
