<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrDtmfEnc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDmrDtmfEnc))
        Me.grbDmrDtmfEnc_0 = New System.Windows.Forms.GroupBox()
        Me.txtDmrDtmfEnc_1 = New System.Windows.Forms.TextBox()
        Me.lblDmrDtmfEnc_4 = New System.Windows.Forms.Label()
        Me.txtDmrDtmfEnc_0 = New System.Windows.Forms.TextBox()
        Me.lblDmrDtmfEnc_3 = New System.Windows.Forms.Label()
        Me.chkDmrDtmfEnc_0 = New System.Windows.Forms.CheckBox()
        Me.cboDmrDtmfEnc_2 = New System.Windows.Forms.ComboBox()
        Me.lblDmrDtmfEnc_2 = New System.Windows.Forms.Label()
        Me.cboDmrDtmfEnc_1 = New System.Windows.Forms.ComboBox()
        Me.lblDmrDtmfEnc_1 = New System.Windows.Forms.Label()
        Me.cboDmrDtmfEnc_0 = New System.Windows.Forms.ComboBox()
        Me.lblDmrDtmfEnc_0 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDmrDtmfEnc_1000 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'grbDmrDtmfEnc_0
        '
        Me.grbDmrDtmfEnc_0.Location = New System.Drawing.Point(314, 276)
        Me.grbDmrDtmfEnc_0.Name = "grbDmrDtmfEnc_0"
        Me.grbDmrDtmfEnc_0.Size = New System.Drawing.Size(28, 35)
        Me.grbDmrDtmfEnc_0.TabIndex = 0
        Me.grbDmrDtmfEnc_0.TabStop = False
        Me.grbDmrDtmfEnc_0.Tag = "0"
        Me.grbDmrDtmfEnc_0.Visible = False
        '
        'txtDmrDtmfEnc_1
        '
        Me.txtDmrDtmfEnc_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDmrDtmfEnc_1.Location = New System.Drawing.Point(217, 241)
        Me.txtDmrDtmfEnc_1.MaxLength = 16
        Me.txtDmrDtmfEnc_1.Name = "txtDmrDtmfEnc_1"
        Me.txtDmrDtmfEnc_1.Size = New System.Drawing.Size(205, 20)
        Me.txtDmrDtmfEnc_1.TabIndex = 85
        Me.txtDmrDtmfEnc_1.Tag = "1"
        '
        'lblDmrDtmfEnc_4
        '
        Me.lblDmrDtmfEnc_4.AutoSize = True
        Me.lblDmrDtmfEnc_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfEnc_4.Location = New System.Drawing.Point(119, 245)
        Me.lblDmrDtmfEnc_4.Name = "lblDmrDtmfEnc_4"
        Me.lblDmrDtmfEnc_4.Size = New System.Drawing.Size(93, 13)
        Me.lblDmrDtmfEnc_4.TabIndex = 84
        Me.lblDmrDtmfEnc_4.Tag = "4"
        Me.lblDmrDtmfEnc_4.Text = "PTT ID 发射结束"
        Me.lblDmrDtmfEnc_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDmrDtmfEnc_0
        '
        Me.txtDmrDtmfEnc_0.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDmrDtmfEnc_0.Location = New System.Drawing.Point(217, 200)
        Me.txtDmrDtmfEnc_0.MaxLength = 16
        Me.txtDmrDtmfEnc_0.Name = "txtDmrDtmfEnc_0"
        Me.txtDmrDtmfEnc_0.Size = New System.Drawing.Size(205, 20)
        Me.txtDmrDtmfEnc_0.TabIndex = 83
        Me.txtDmrDtmfEnc_0.Tag = "0"
        '
        'lblDmrDtmfEnc_3
        '
        Me.lblDmrDtmfEnc_3.AutoSize = True
        Me.lblDmrDtmfEnc_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfEnc_3.Location = New System.Drawing.Point(119, 204)
        Me.lblDmrDtmfEnc_3.Name = "lblDmrDtmfEnc_3"
        Me.lblDmrDtmfEnc_3.Size = New System.Drawing.Size(93, 13)
        Me.lblDmrDtmfEnc_3.TabIndex = 82
        Me.lblDmrDtmfEnc_3.Tag = "3"
        Me.lblDmrDtmfEnc_3.Text = "PTT ID 发射开始"
        Me.lblDmrDtmfEnc_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDmrDtmfEnc_0
        '
        Me.chkDmrDtmfEnc_0.AutoSize = True
        Me.chkDmrDtmfEnc_0.Location = New System.Drawing.Point(181, 293)
        Me.chkDmrDtmfEnc_0.Name = "chkDmrDtmfEnc_0"
        Me.chkDmrDtmfEnc_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrDtmfEnc_0.Size = New System.Drawing.Size(50, 17)
        Me.chkDmrDtmfEnc_0.TabIndex = 81
        Me.chkDmrDtmfEnc_0.Tag = "0"
        Me.chkDmrDtmfEnc_0.Text = "侧音"
        Me.chkDmrDtmfEnc_0.UseVisualStyleBackColor = True
        '
        'cboDmrDtmfEnc_2
        '
        Me.cboDmrDtmfEnc_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrDtmfEnc_2.FormattingEnabled = True
        Me.cboDmrDtmfEnc_2.Location = New System.Drawing.Point(217, 146)
        Me.cboDmrDtmfEnc_2.Name = "cboDmrDtmfEnc_2"
        Me.cboDmrDtmfEnc_2.Size = New System.Drawing.Size(207, 21)
        Me.cboDmrDtmfEnc_2.TabIndex = 75
        Me.cboDmrDtmfEnc_2.Tag = "2"
        '
        'lblDmrDtmfEnc_2
        '
        Me.lblDmrDtmfEnc_2.AutoSize = True
        Me.lblDmrDtmfEnc_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfEnc_2.Location = New System.Drawing.Point(103, 150)
        Me.lblDmrDtmfEnc_2.Name = "lblDmrDtmfEnc_2"
        Me.lblDmrDtmfEnc_2.Size = New System.Drawing.Size(109, 13)
        Me.lblDmrDtmfEnc_2.TabIndex = 74
        Me.lblDmrDtmfEnc_2.Tag = "2"
        Me.lblDmrDtmfEnc_2.Text = "码间间隔时间[毫秒]"
        Me.lblDmrDtmfEnc_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrDtmfEnc_1
        '
        Me.cboDmrDtmfEnc_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrDtmfEnc_1.FormattingEnabled = True
        Me.cboDmrDtmfEnc_1.Location = New System.Drawing.Point(217, 105)
        Me.cboDmrDtmfEnc_1.Name = "cboDmrDtmfEnc_1"
        Me.cboDmrDtmfEnc_1.Size = New System.Drawing.Size(207, 21)
        Me.cboDmrDtmfEnc_1.TabIndex = 73
        Me.cboDmrDtmfEnc_1.Tag = "1"
        '
        'lblDmrDtmfEnc_1
        '
        Me.lblDmrDtmfEnc_1.AutoSize = True
        Me.lblDmrDtmfEnc_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfEnc_1.Location = New System.Drawing.Point(115, 109)
        Me.lblDmrDtmfEnc_1.Name = "lblDmrDtmfEnc_1"
        Me.lblDmrDtmfEnc_1.Size = New System.Drawing.Size(97, 13)
        Me.lblDmrDtmfEnc_1.TabIndex = 72
        Me.lblDmrDtmfEnc_1.Tag = "1"
        Me.lblDmrDtmfEnc_1.Text = "码持续时间[毫秒]"
        Me.lblDmrDtmfEnc_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrDtmfEnc_0
        '
        Me.cboDmrDtmfEnc_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrDtmfEnc_0.FormattingEnabled = True
        Me.cboDmrDtmfEnc_0.Location = New System.Drawing.Point(217, 64)
        Me.cboDmrDtmfEnc_0.Name = "cboDmrDtmfEnc_0"
        Me.cboDmrDtmfEnc_0.Size = New System.Drawing.Size(207, 21)
        Me.cboDmrDtmfEnc_0.TabIndex = 71
        Me.cboDmrDtmfEnc_0.Tag = "0"
        '
        'lblDmrDtmfEnc_0
        '
        Me.lblDmrDtmfEnc_0.AutoSize = True
        Me.lblDmrDtmfEnc_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfEnc_0.Location = New System.Drawing.Point(115, 68)
        Me.lblDmrDtmfEnc_0.Name = "lblDmrDtmfEnc_0"
        Me.lblDmrDtmfEnc_0.Size = New System.Drawing.Size(97, 13)
        Me.lblDmrDtmfEnc_0.TabIndex = 70
        Me.lblDmrDtmfEnc_0.Tag = "0"
        Me.lblDmrDtmfEnc_0.Text = "预载波时间[毫秒]"
        Me.lblDmrDtmfEnc_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(428, 205)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 109
        Me.Label1.Tag = "0"
        Me.Label1.Text = "0-9,A,B,C,D,E(*),F(#)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(428, 247)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 13)
        Me.Label2.TabIndex = 110
        Me.Label2.Tag = "0"
        Me.Label2.Text = "0-9,A,B,C,D,E(*),F(#)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDmrDtmfEnc_1000
        '
        Me.lblDmrDtmfEnc_1000.AutoSize = True
        Me.lblDmrDtmfEnc_1000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfEnc_1000.Location = New System.Drawing.Point(36, 36)
        Me.lblDmrDtmfEnc_1000.Name = "lblDmrDtmfEnc_1000"
        Me.lblDmrDtmfEnc_1000.Size = New System.Drawing.Size(85, 13)
        Me.lblDmrDtmfEnc_1000.TabIndex = 999
        Me.lblDmrDtmfEnc_1000.Tag = "1000"
        Me.lblDmrDtmfEnc_1000.Text = "提示信息_1000"
        Me.lblDmrDtmfEnc_1000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDmrDtmfEnc_1000.Visible = False
        '
        'frmDmrDtmfEnc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(576, 818)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDmrDtmfEnc_1)
        Me.Controls.Add(Me.grbDmrDtmfEnc_0)
        Me.Controls.Add(Me.lblDmrDtmfEnc_4)
        Me.Controls.Add(Me.chkDmrDtmfEnc_0)
        Me.Controls.Add(Me.txtDmrDtmfEnc_0)
        Me.Controls.Add(Me.lblDmrDtmfEnc_0)
        Me.Controls.Add(Me.lblDmrDtmfEnc_3)
        Me.Controls.Add(Me.cboDmrDtmfEnc_0)
        Me.Controls.Add(Me.lblDmrDtmfEnc_1)
        Me.Controls.Add(Me.cboDmrDtmfEnc_2)
        Me.Controls.Add(Me.cboDmrDtmfEnc_1)
        Me.Controls.Add(Me.lblDmrDtmfEnc_2)
        Me.Controls.Add(Me.lblDmrDtmfEnc_1000)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDmrDtmfEnc"
        Me.ShowInTaskbar = False
        Me.Text = "DTMF编码"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grbDmrDtmfEnc_0 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDmrDtmfEnc_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrDtmfEnc_0 As System.Windows.Forms.Label
    Friend WithEvents cboDmrDtmfEnc_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrDtmfEnc_2 As System.Windows.Forms.Label
    Friend WithEvents cboDmrDtmfEnc_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrDtmfEnc_1 As System.Windows.Forms.Label
    Friend WithEvents chkDmrDtmfEnc_0 As System.Windows.Forms.CheckBox
    Friend WithEvents txtDmrDtmfEnc_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrDtmfEnc_4 As System.Windows.Forms.Label
    Friend WithEvents txtDmrDtmfEnc_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrDtmfEnc_3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDmrDtmfEnc_1000 As System.Windows.Forms.Label
End Class
