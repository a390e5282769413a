<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDtmfDec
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDtmfDec))
        Me.grbDtmfDec_1 = New System.Windows.Forms.GroupBox()
        Me.lblDtmfDec_9 = New System.Windows.Forms.Label()
        Me.lblDtmfDec_8 = New System.Windows.Forms.Label()
        Me.cboDtmfDec_4 = New System.Windows.Forms.ComboBox()
        Me.lblDtmfDec_7 = New System.Windows.Forms.Label()
        Me.cboDtmfDec_3 = New System.Windows.Forms.ComboBox()
        Me.lblDtmfDec_6 = New System.Windows.Forms.Label()
        Me.txtDtmfDec_2 = New System.Windows.Forms.TextBox()
        Me.lblDtmfDec_5 = New System.Windows.Forms.Label()
        Me.txtDtmfDec_1 = New System.Windows.Forms.TextBox()
        Me.lblDtmfDec_4 = New System.Windows.Forms.Label()
        Me.cboDtmfDec_0 = New System.Windows.Forms.ComboBox()
        Me.lblDtmfDec_1 = New System.Windows.Forms.Label()
        Me.cboDtmfDec_1 = New System.Windows.Forms.ComboBox()
        Me.lblDtmfDec_2 = New System.Windows.Forms.Label()
        Me.txtDtmfDec_0 = New System.Windows.Forms.TextBox()
        Me.lblDtmfDec_0 = New System.Windows.Forms.Label()
        Me.chkDtmfDec_0 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grbDtmfDec_1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbDtmfDec_1
        '
        Me.grbDtmfDec_1.AutoSize = True
        Me.grbDtmfDec_1.Controls.Add(Me.lblDtmfDec_9)
        Me.grbDtmfDec_1.Controls.Add(Me.lblDtmfDec_8)
        Me.grbDtmfDec_1.Controls.Add(Me.cboDtmfDec_4)
        Me.grbDtmfDec_1.Controls.Add(Me.lblDtmfDec_7)
        Me.grbDtmfDec_1.Controls.Add(Me.cboDtmfDec_3)
        Me.grbDtmfDec_1.Controls.Add(Me.lblDtmfDec_6)
        Me.grbDtmfDec_1.Controls.Add(Me.txtDtmfDec_2)
        Me.grbDtmfDec_1.Controls.Add(Me.lblDtmfDec_5)
        Me.grbDtmfDec_1.Controls.Add(Me.txtDtmfDec_1)
        Me.grbDtmfDec_1.Controls.Add(Me.lblDtmfDec_4)
        Me.grbDtmfDec_1.Location = New System.Drawing.Point(46, 207)
        Me.grbDtmfDec_1.Name = "grbDtmfDec_1"
        Me.grbDtmfDec_1.Size = New System.Drawing.Size(655, 179)
        Me.grbDtmfDec_1.TabIndex = 95
        Me.grbDtmfDec_1.TabStop = False
        Me.grbDtmfDec_1.Tag = "1"
        Me.grbDtmfDec_1.Text = "遥毙/激活"
        '
        'lblDtmfDec_9
        '
        Me.lblDtmfDec_9.AutoSize = True
        Me.lblDtmfDec_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfDec_9.Location = New System.Drawing.Point(363, 70)
        Me.lblDtmfDec_9.Name = "lblDtmfDec_9"
        Me.lblDtmfDec_9.Size = New System.Drawing.Size(275, 12)
        Me.lblDtmfDec_9.TabIndex = 110
        Me.lblDtmfDec_9.Tag = "9"
        Me.lblDtmfDec_9.Text = "0-9,A,B,C,D,E(*),F(#), 至少6位,且不准相同码值"
        Me.lblDtmfDec_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDtmfDec_8
        '
        Me.lblDtmfDec_8.AutoSize = True
        Me.lblDtmfDec_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfDec_8.Location = New System.Drawing.Point(363, 31)
        Me.lblDtmfDec_8.Name = "lblDtmfDec_8"
        Me.lblDtmfDec_8.Size = New System.Drawing.Size(275, 12)
        Me.lblDtmfDec_8.TabIndex = 109
        Me.lblDtmfDec_8.Tag = "8"
        Me.lblDtmfDec_8.Text = "0-9,A,B,C,D,E(*),F(#), 至少6位,且不准相同码值"
        Me.lblDtmfDec_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboDtmfDec_4
        '
        Me.cboDtmfDec_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDtmfDec_4.FormattingEnabled = True
        Me.cboDtmfDec_4.Location = New System.Drawing.Point(161, 139)
        Me.cboDtmfDec_4.Name = "cboDtmfDec_4"
        Me.cboDtmfDec_4.Size = New System.Drawing.Size(198, 20)
        Me.cboDtmfDec_4.TabIndex = 97
        Me.cboDtmfDec_4.Tag = "4"
        '
        'lblDtmfDec_7
        '
        Me.lblDtmfDec_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfDec_7.Location = New System.Drawing.Point(6, 140)
        Me.lblDtmfDec_7.Name = "lblDtmfDec_7"
        Me.lblDtmfDec_7.Size = New System.Drawing.Size(151, 16)
        Me.lblDtmfDec_7.TabIndex = 96
        Me.lblDtmfDec_7.Tag = "7"
        Me.lblDtmfDec_7.Text = "遥毙类型"
        Me.lblDtmfDec_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDtmfDec_3
        '
        Me.cboDtmfDec_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDtmfDec_3.FormattingEnabled = True
        Me.cboDtmfDec_3.Location = New System.Drawing.Point(161, 102)
        Me.cboDtmfDec_3.Name = "cboDtmfDec_3"
        Me.cboDtmfDec_3.Size = New System.Drawing.Size(198, 20)
        Me.cboDtmfDec_3.TabIndex = 95
        Me.cboDtmfDec_3.Tag = "3"
        '
        'lblDtmfDec_6
        '
        Me.lblDtmfDec_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfDec_6.Location = New System.Drawing.Point(6, 103)
        Me.lblDtmfDec_6.Name = "lblDtmfDec_6"
        Me.lblDtmfDec_6.Size = New System.Drawing.Size(151, 16)
        Me.lblDtmfDec_6.TabIndex = 94
        Me.lblDtmfDec_6.Tag = "6"
        Me.lblDtmfDec_6.Text = "遥毙组呼码"
        Me.lblDtmfDec_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDtmfDec_2
        '
        Me.txtDtmfDec_2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDtmfDec_2.Location = New System.Drawing.Point(161, 65)
        Me.txtDtmfDec_2.MaxLength = 16
        Me.txtDtmfDec_2.Name = "txtDtmfDec_2"
        Me.txtDtmfDec_2.Size = New System.Drawing.Size(196, 21)
        Me.txtDtmfDec_2.TabIndex = 91
        Me.txtDtmfDec_2.Tag = "2"
        '
        'lblDtmfDec_5
        '
        Me.lblDtmfDec_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfDec_5.Location = New System.Drawing.Point(3, 66)
        Me.lblDtmfDec_5.Name = "lblDtmfDec_5"
        Me.lblDtmfDec_5.Size = New System.Drawing.Size(154, 16)
        Me.lblDtmfDec_5.TabIndex = 90
        Me.lblDtmfDec_5.Tag = "5"
        Me.lblDtmfDec_5.Text = "激活码"
        Me.lblDtmfDec_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDtmfDec_1
        '
        Me.txtDtmfDec_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDtmfDec_1.Location = New System.Drawing.Point(161, 26)
        Me.txtDtmfDec_1.MaxLength = 16
        Me.txtDtmfDec_1.Name = "txtDtmfDec_1"
        Me.txtDtmfDec_1.Size = New System.Drawing.Size(196, 21)
        Me.txtDtmfDec_1.TabIndex = 89
        Me.txtDtmfDec_1.Tag = "1"
        '
        'lblDtmfDec_4
        '
        Me.lblDtmfDec_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfDec_4.Location = New System.Drawing.Point(3, 27)
        Me.lblDtmfDec_4.Name = "lblDtmfDec_4"
        Me.lblDtmfDec_4.Size = New System.Drawing.Size(154, 16)
        Me.lblDtmfDec_4.TabIndex = 88
        Me.lblDtmfDec_4.Tag = "4"
        Me.lblDtmfDec_4.Text = "遥毙码"
        Me.lblDtmfDec_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDtmfDec_0
        '
        Me.cboDtmfDec_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDtmfDec_0.FormattingEnabled = True
        Me.cboDtmfDec_0.Location = New System.Drawing.Point(205, 115)
        Me.cboDtmfDec_0.Name = "cboDtmfDec_0"
        Me.cboDtmfDec_0.Size = New System.Drawing.Size(198, 20)
        Me.cboDtmfDec_0.TabIndex = 91
        Me.cboDtmfDec_0.Tag = "0"
        '
        'lblDtmfDec_1
        '
        Me.lblDtmfDec_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfDec_1.Location = New System.Drawing.Point(11, 116)
        Me.lblDtmfDec_1.Name = "lblDtmfDec_1"
        Me.lblDtmfDec_1.Size = New System.Drawing.Size(190, 16)
        Me.lblDtmfDec_1.TabIndex = 90
        Me.lblDtmfDec_1.Tag = "1"
        Me.lblDtmfDec_1.Text = "ID组呼码"
        Me.lblDtmfDec_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDtmfDec_1
        '
        Me.cboDtmfDec_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDtmfDec_1.FormattingEnabled = True
        Me.cboDtmfDec_1.Location = New System.Drawing.Point(205, 153)
        Me.cboDtmfDec_1.Name = "cboDtmfDec_1"
        Me.cboDtmfDec_1.Size = New System.Drawing.Size(198, 20)
        Me.cboDtmfDec_1.TabIndex = 89
        Me.cboDtmfDec_1.Tag = "1"
        '
        'lblDtmfDec_2
        '
        Me.lblDtmfDec_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfDec_2.Location = New System.Drawing.Point(11, 153)
        Me.lblDtmfDec_2.Name = "lblDtmfDec_2"
        Me.lblDtmfDec_2.Size = New System.Drawing.Size(190, 16)
        Me.lblDtmfDec_2.TabIndex = 88
        Me.lblDtmfDec_2.Tag = "2"
        Me.lblDtmfDec_2.Text = "自动复位定时器[秒]"
        Me.lblDtmfDec_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDtmfDec_0
        '
        Me.txtDtmfDec_0.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDtmfDec_0.Location = New System.Drawing.Point(205, 77)
        Me.txtDtmfDec_0.MaxLength = 16
        Me.txtDtmfDec_0.Name = "txtDtmfDec_0"
        Me.txtDtmfDec_0.Size = New System.Drawing.Size(196, 21)
        Me.txtDtmfDec_0.TabIndex = 87
        Me.txtDtmfDec_0.Tag = "0"
        '
        'lblDtmfDec_0
        '
        Me.lblDtmfDec_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDtmfDec_0.Location = New System.Drawing.Point(43, 77)
        Me.lblDtmfDec_0.Name = "lblDtmfDec_0"
        Me.lblDtmfDec_0.Size = New System.Drawing.Size(160, 16)
        Me.lblDtmfDec_0.TabIndex = 86
        Me.lblDtmfDec_0.Tag = "0"
        Me.lblDtmfDec_0.Text = "ID码"
        Me.lblDtmfDec_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDtmfDec_0
        '
        Me.chkDtmfDec_0.Location = New System.Drawing.Point(6, 43)
        Me.chkDtmfDec_0.Name = "chkDtmfDec_0"
        Me.chkDtmfDec_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDtmfDec_0.Size = New System.Drawing.Size(213, 16)
        Me.chkDtmfDec_0.TabIndex = 107
        Me.chkDtmfDec_0.Tag = "0"
        Me.chkDtmfDec_0.Text = "自动身份识别ANI0"
        Me.chkDtmfDec_0.UseVisualStyleBackColor = True
        Me.chkDtmfDec_0.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(407, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 12)
        Me.Label1.TabIndex = 108
        Me.Label1.Tag = "0"
        Me.Label1.Text = "0-9,A,B,C,D,E(*),F(#)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmDtmfDec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1102, 679)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkDtmfDec_0)
        Me.Controls.Add(Me.grbDtmfDec_1)
        Me.Controls.Add(Me.cboDtmfDec_0)
        Me.Controls.Add(Me.lblDtmfDec_1)
        Me.Controls.Add(Me.lblDtmfDec_0)
        Me.Controls.Add(Me.cboDtmfDec_1)
        Me.Controls.Add(Me.txtDtmfDec_0)
        Me.Controls.Add(Me.lblDtmfDec_2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDtmfDec"
        Me.ShowInTaskbar = False
        Me.Text = "DTMF解码"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grbDtmfDec_1.ResumeLayout(False)
        Me.grbDtmfDec_1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDtmfDec_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblDtmfDec_0 As System.Windows.Forms.Label
    Friend WithEvents cboDtmfDec_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDtmfDec_1 As System.Windows.Forms.Label
    Friend WithEvents cboDtmfDec_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDtmfDec_2 As System.Windows.Forms.Label
    Friend WithEvents grbDtmfDec_1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDtmfDec_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDtmfDec_4 As System.Windows.Forms.Label
    Friend WithEvents cboDtmfDec_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDtmfDec_7 As System.Windows.Forms.Label
    Friend WithEvents cboDtmfDec_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDtmfDec_6 As System.Windows.Forms.Label
    Friend WithEvents txtDtmfDec_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblDtmfDec_5 As System.Windows.Forms.Label
    Friend WithEvents chkDtmfDec_0 As System.Windows.Forms.CheckBox
    Friend WithEvents lblDtmfDec_9 As System.Windows.Forms.Label
    Friend WithEvents lblDtmfDec_8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
