<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrSelCallEnc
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
        Me.txtDmrSelCallEnc_1 = New System.Windows.Forms.TextBox()
        Me.grbDmrSelCallEnc_0 = New System.Windows.Forms.GroupBox()
        Me.lblDmrSelCallEnc_4 = New System.Windows.Forms.Label()
        Me.chkDmrSelCallEnc_0 = New System.Windows.Forms.CheckBox()
        Me.txtDmrSelCallEnc_0 = New System.Windows.Forms.TextBox()
        Me.lblDmrSelCallEnc_0 = New System.Windows.Forms.Label()
        Me.lblDmrSelCallEnc_3 = New System.Windows.Forms.Label()
        Me.cboDmrSelCallEnc_0 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSelCallEnc_1 = New System.Windows.Forms.Label()
        Me.cboDmrSelCallEnc_2 = New System.Windows.Forms.ComboBox()
        Me.cboDmrSelCallEnc_1 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSelCallEnc_2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDmrSelCallEnc_1000 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtDmrSelCallEnc_1
        '
        Me.txtDmrSelCallEnc_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDmrSelCallEnc_1.Location = New System.Drawing.Point(229, 242)
        Me.txtDmrSelCallEnc_1.MaxLength = 16
        Me.txtDmrSelCallEnc_1.Name = "txtDmrSelCallEnc_1"
        Me.txtDmrSelCallEnc_1.Size = New System.Drawing.Size(205, 20)
        Me.txtDmrSelCallEnc_1.TabIndex = 97
        Me.txtDmrSelCallEnc_1.Tag = "1"
        '
        'grbDmrSelCallEnc_0
        '
        Me.grbDmrSelCallEnc_0.Location = New System.Drawing.Point(326, 276)
        Me.grbDmrSelCallEnc_0.Name = "grbDmrSelCallEnc_0"
        Me.grbDmrSelCallEnc_0.Size = New System.Drawing.Size(28, 35)
        Me.grbDmrSelCallEnc_0.TabIndex = 86
        Me.grbDmrSelCallEnc_0.TabStop = False
        Me.grbDmrSelCallEnc_0.Tag = "0"
        Me.grbDmrSelCallEnc_0.Visible = False
        '
        'lblDmrSelCallEnc_4
        '
        Me.lblDmrSelCallEnc_4.AutoSize = True
        Me.lblDmrSelCallEnc_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallEnc_4.Location = New System.Drawing.Point(129, 243)
        Me.lblDmrSelCallEnc_4.Name = "lblDmrSelCallEnc_4"
        Me.lblDmrSelCallEnc_4.Size = New System.Drawing.Size(93, 13)
        Me.lblDmrSelCallEnc_4.TabIndex = 96
        Me.lblDmrSelCallEnc_4.Tag = "4"
        Me.lblDmrSelCallEnc_4.Text = "PTT ID 发射结束"
        Me.lblDmrSelCallEnc_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDmrSelCallEnc_0
        '
        Me.chkDmrSelCallEnc_0.AutoSize = True
        Me.chkDmrSelCallEnc_0.Location = New System.Drawing.Point(192, 294)
        Me.chkDmrSelCallEnc_0.Name = "chkDmrSelCallEnc_0"
        Me.chkDmrSelCallEnc_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrSelCallEnc_0.Size = New System.Drawing.Size(50, 17)
        Me.chkDmrSelCallEnc_0.TabIndex = 93
        Me.chkDmrSelCallEnc_0.Tag = "0"
        Me.chkDmrSelCallEnc_0.Text = "侧音"
        Me.chkDmrSelCallEnc_0.UseVisualStyleBackColor = True
        '
        'txtDmrSelCallEnc_0
        '
        Me.txtDmrSelCallEnc_0.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDmrSelCallEnc_0.Location = New System.Drawing.Point(229, 201)
        Me.txtDmrSelCallEnc_0.MaxLength = 16
        Me.txtDmrSelCallEnc_0.Name = "txtDmrSelCallEnc_0"
        Me.txtDmrSelCallEnc_0.Size = New System.Drawing.Size(205, 20)
        Me.txtDmrSelCallEnc_0.TabIndex = 95
        Me.txtDmrSelCallEnc_0.Tag = "0"
        '
        'lblDmrSelCallEnc_0
        '
        Me.lblDmrSelCallEnc_0.AutoSize = True
        Me.lblDmrSelCallEnc_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallEnc_0.Location = New System.Drawing.Point(125, 65)
        Me.lblDmrSelCallEnc_0.Name = "lblDmrSelCallEnc_0"
        Me.lblDmrSelCallEnc_0.Size = New System.Drawing.Size(97, 13)
        Me.lblDmrSelCallEnc_0.TabIndex = 87
        Me.lblDmrSelCallEnc_0.Tag = "0"
        Me.lblDmrSelCallEnc_0.Text = "预载波时间[毫秒]"
        Me.lblDmrSelCallEnc_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDmrSelCallEnc_3
        '
        Me.lblDmrSelCallEnc_3.AutoSize = True
        Me.lblDmrSelCallEnc_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallEnc_3.Location = New System.Drawing.Point(129, 202)
        Me.lblDmrSelCallEnc_3.Name = "lblDmrSelCallEnc_3"
        Me.lblDmrSelCallEnc_3.Size = New System.Drawing.Size(93, 13)
        Me.lblDmrSelCallEnc_3.TabIndex = 94
        Me.lblDmrSelCallEnc_3.Tag = "3"
        Me.lblDmrSelCallEnc_3.Text = "PTT ID 发射开始"
        Me.lblDmrSelCallEnc_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrSelCallEnc_0
        '
        Me.cboDmrSelCallEnc_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSelCallEnc_0.FormattingEnabled = True
        Me.cboDmrSelCallEnc_0.Location = New System.Drawing.Point(229, 64)
        Me.cboDmrSelCallEnc_0.Name = "cboDmrSelCallEnc_0"
        Me.cboDmrSelCallEnc_0.Size = New System.Drawing.Size(207, 21)
        Me.cboDmrSelCallEnc_0.TabIndex = 88
        Me.cboDmrSelCallEnc_0.Tag = "0"
        '
        'lblDmrSelCallEnc_1
        '
        Me.lblDmrSelCallEnc_1.AutoSize = True
        Me.lblDmrSelCallEnc_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallEnc_1.Location = New System.Drawing.Point(125, 106)
        Me.lblDmrSelCallEnc_1.Name = "lblDmrSelCallEnc_1"
        Me.lblDmrSelCallEnc_1.Size = New System.Drawing.Size(97, 13)
        Me.lblDmrSelCallEnc_1.TabIndex = 89
        Me.lblDmrSelCallEnc_1.Tag = "1"
        Me.lblDmrSelCallEnc_1.Text = "码持续时间[毫秒]"
        Me.lblDmrSelCallEnc_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrSelCallEnc_2
        '
        Me.cboDmrSelCallEnc_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSelCallEnc_2.FormattingEnabled = True
        Me.cboDmrSelCallEnc_2.Location = New System.Drawing.Point(229, 146)
        Me.cboDmrSelCallEnc_2.Name = "cboDmrSelCallEnc_2"
        Me.cboDmrSelCallEnc_2.Size = New System.Drawing.Size(207, 21)
        Me.cboDmrSelCallEnc_2.TabIndex = 92
        Me.cboDmrSelCallEnc_2.Tag = "2"
        '
        'cboDmrSelCallEnc_1
        '
        Me.cboDmrSelCallEnc_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSelCallEnc_1.FormattingEnabled = True
        Me.cboDmrSelCallEnc_1.Location = New System.Drawing.Point(229, 105)
        Me.cboDmrSelCallEnc_1.Name = "cboDmrSelCallEnc_1"
        Me.cboDmrSelCallEnc_1.Size = New System.Drawing.Size(207, 21)
        Me.cboDmrSelCallEnc_1.TabIndex = 90
        Me.cboDmrSelCallEnc_1.Tag = "1"
        '
        'lblDmrSelCallEnc_2
        '
        Me.lblDmrSelCallEnc_2.AutoSize = True
        Me.lblDmrSelCallEnc_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallEnc_2.Location = New System.Drawing.Point(113, 147)
        Me.lblDmrSelCallEnc_2.Name = "lblDmrSelCallEnc_2"
        Me.lblDmrSelCallEnc_2.Size = New System.Drawing.Size(109, 13)
        Me.lblDmrSelCallEnc_2.TabIndex = 91
        Me.lblDmrSelCallEnc_2.Tag = "2"
        Me.lblDmrSelCallEnc_2.Text = "码间间隔时间[毫秒]"
        Me.lblDmrSelCallEnc_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(440, 206)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 17)
        Me.Label1.TabIndex = 117
        Me.Label1.Tag = "0"
        Me.Label1.Text = "0-9,A,B,C,D,E"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(440, 247)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 17)
        Me.Label2.TabIndex = 118
        Me.Label2.Tag = "0"
        Me.Label2.Text = "0-9,A,B,C,D,E"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDmrSelCallEnc_1000
        '
        Me.lblDmrSelCallEnc_1000.AutoSize = True
        Me.lblDmrSelCallEnc_1000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallEnc_1000.Location = New System.Drawing.Point(36, 36)
        Me.lblDmrSelCallEnc_1000.Name = "lblDmrSelCallEnc_1000"
        Me.lblDmrSelCallEnc_1000.Size = New System.Drawing.Size(85, 13)
        Me.lblDmrSelCallEnc_1000.TabIndex = 999
        Me.lblDmrSelCallEnc_1000.Tag = "1000"
        Me.lblDmrSelCallEnc_1000.Text = "提示信息_1000"
        Me.lblDmrSelCallEnc_1000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDmrSelCallEnc_1000.Visible = False
        '
        'frmDmrSelCallEnc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(800, 488)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblDmrSelCallEnc_1000)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDmrSelCallEnc_1)
        Me.Controls.Add(Me.grbDmrSelCallEnc_0)
        Me.Controls.Add(Me.lblDmrSelCallEnc_4)
        Me.Controls.Add(Me.chkDmrSelCallEnc_0)
        Me.Controls.Add(Me.txtDmrSelCallEnc_0)
        Me.Controls.Add(Me.lblDmrSelCallEnc_0)
        Me.Controls.Add(Me.lblDmrSelCallEnc_3)
        Me.Controls.Add(Me.cboDmrSelCallEnc_0)
        Me.Controls.Add(Me.lblDmrSelCallEnc_1)
        Me.Controls.Add(Me.cboDmrSelCallEnc_2)
        Me.Controls.Add(Me.cboDmrSelCallEnc_1)
        Me.Controls.Add(Me.lblDmrSelCallEnc_2)
        Me.Name = "frmDmrSelCallEnc"
        Me.Text = "2音&5音编码"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDmrSelCallEnc_1 As System.Windows.Forms.TextBox
    Friend WithEvents grbDmrSelCallEnc_0 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDmrSelCallEnc_4 As System.Windows.Forms.Label
    Friend WithEvents chkDmrSelCallEnc_0 As System.Windows.Forms.CheckBox
    Friend WithEvents txtDmrSelCallEnc_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrSelCallEnc_0 As System.Windows.Forms.Label
    Friend WithEvents lblDmrSelCallEnc_3 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSelCallEnc_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSelCallEnc_1 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSelCallEnc_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboDmrSelCallEnc_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSelCallEnc_2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDmrSelCallEnc_1000 As System.Windows.Forms.Label

End Class
