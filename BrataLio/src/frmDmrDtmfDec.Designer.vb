<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrDtmfDec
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDmrDtmfDec))
        Me.grbDmrDtmfDec_1 = New System.Windows.Forms.GroupBox()
        Me.lblDmrDtmfDec_9 = New System.Windows.Forms.Label()
        Me.lblDmrDtmfDec_8 = New System.Windows.Forms.Label()
        Me.cboDmrDtmfDec_4 = New System.Windows.Forms.ComboBox()
        Me.lblDmrDtmfDec_7 = New System.Windows.Forms.Label()
        Me.cboDmrDtmfDec_3 = New System.Windows.Forms.ComboBox()
        Me.lblDmrDtmfDec_6 = New System.Windows.Forms.Label()
        Me.txtDmrDtmfDec_2 = New System.Windows.Forms.TextBox()
        Me.lblDmrDtmfDec_5 = New System.Windows.Forms.Label()
        Me.txtDmrDtmfDec_1 = New System.Windows.Forms.TextBox()
        Me.lblDmrDtmfDec_4 = New System.Windows.Forms.Label()
        Me.cboDmrDtmfDec_0 = New System.Windows.Forms.ComboBox()
        Me.lblDmrDtmfDec_1 = New System.Windows.Forms.Label()
        Me.cboDmrDtmfDec_1 = New System.Windows.Forms.ComboBox()
        Me.lblDmrDtmfDec_2 = New System.Windows.Forms.Label()
        Me.txtDmrDtmfDec_0 = New System.Windows.Forms.TextBox()
        Me.lblDmrDtmfDec_0 = New System.Windows.Forms.Label()
        Me.chkDmrDtmfDec_0 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDmrDtmfDec_1000 = New System.Windows.Forms.Label()
        Me.grbDmrDtmfDec_1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbDmrDtmfDec_1
        '
        Me.grbDmrDtmfDec_1.AutoSize = True
        Me.grbDmrDtmfDec_1.Controls.Add(Me.lblDmrDtmfDec_9)
        Me.grbDmrDtmfDec_1.Controls.Add(Me.lblDmrDtmfDec_8)
        Me.grbDmrDtmfDec_1.Controls.Add(Me.cboDmrDtmfDec_4)
        Me.grbDmrDtmfDec_1.Controls.Add(Me.lblDmrDtmfDec_7)
        Me.grbDmrDtmfDec_1.Controls.Add(Me.cboDmrDtmfDec_3)
        Me.grbDmrDtmfDec_1.Controls.Add(Me.lblDmrDtmfDec_6)
        Me.grbDmrDtmfDec_1.Controls.Add(Me.txtDmrDtmfDec_2)
        Me.grbDmrDtmfDec_1.Controls.Add(Me.lblDmrDtmfDec_5)
        Me.grbDmrDtmfDec_1.Controls.Add(Me.txtDmrDtmfDec_1)
        Me.grbDmrDtmfDec_1.Controls.Add(Me.lblDmrDtmfDec_4)
        Me.grbDmrDtmfDec_1.Location = New System.Drawing.Point(46, 239)
        Me.grbDmrDtmfDec_1.Name = "grbDmrDtmfDec_1"
        Me.grbDmrDtmfDec_1.Size = New System.Drawing.Size(655, 194)
        Me.grbDmrDtmfDec_1.TabIndex = 95
        Me.grbDmrDtmfDec_1.TabStop = False
        Me.grbDmrDtmfDec_1.Tag = "1"
        Me.grbDmrDtmfDec_1.Text = "遥毙/激活"
        '
        'lblDmrDtmfDec_9
        '
        Me.lblDmrDtmfDec_9.AutoSize = True
        Me.lblDmrDtmfDec_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfDec_9.Location = New System.Drawing.Point(363, 76)
        Me.lblDmrDtmfDec_9.Name = "lblDmrDtmfDec_9"
        Me.lblDmrDtmfDec_9.Size = New System.Drawing.Size(240, 13)
        Me.lblDmrDtmfDec_9.TabIndex = 110
        Me.lblDmrDtmfDec_9.Tag = "9"
        Me.lblDmrDtmfDec_9.Text = "0-9,A,B,C,D,E(*),F(#), 至少6位,且不准相同码值"
        Me.lblDmrDtmfDec_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDmrDtmfDec_8
        '
        Me.lblDmrDtmfDec_8.AutoSize = True
        Me.lblDmrDtmfDec_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfDec_8.Location = New System.Drawing.Point(363, 34)
        Me.lblDmrDtmfDec_8.Name = "lblDmrDtmfDec_8"
        Me.lblDmrDtmfDec_8.Size = New System.Drawing.Size(240, 13)
        Me.lblDmrDtmfDec_8.TabIndex = 109
        Me.lblDmrDtmfDec_8.Tag = "8"
        Me.lblDmrDtmfDec_8.Text = "0-9,A,B,C,D,E(*),F(#), 至少6位,且不准相同码值"
        Me.lblDmrDtmfDec_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboDmrDtmfDec_4
        '
        Me.cboDmrDtmfDec_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrDtmfDec_4.FormattingEnabled = True
        Me.cboDmrDtmfDec_4.Location = New System.Drawing.Point(161, 151)
        Me.cboDmrDtmfDec_4.Name = "cboDmrDtmfDec_4"
        Me.cboDmrDtmfDec_4.Size = New System.Drawing.Size(198, 21)
        Me.cboDmrDtmfDec_4.TabIndex = 97
        Me.cboDmrDtmfDec_4.Tag = "4"
        '
        'lblDmrDtmfDec_7
        '
        Me.lblDmrDtmfDec_7.AutoSize = True
        Me.lblDmrDtmfDec_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfDec_7.Location = New System.Drawing.Point(101, 155)
        Me.lblDmrDtmfDec_7.Name = "lblDmrDtmfDec_7"
        Me.lblDmrDtmfDec_7.Size = New System.Drawing.Size(55, 13)
        Me.lblDmrDtmfDec_7.TabIndex = 96
        Me.lblDmrDtmfDec_7.Tag = "7"
        Me.lblDmrDtmfDec_7.Text = "遥毙类型"
        Me.lblDmrDtmfDec_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrDtmfDec_3
        '
        Me.cboDmrDtmfDec_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrDtmfDec_3.FormattingEnabled = True
        Me.cboDmrDtmfDec_3.Location = New System.Drawing.Point(161, 111)
        Me.cboDmrDtmfDec_3.Name = "cboDmrDtmfDec_3"
        Me.cboDmrDtmfDec_3.Size = New System.Drawing.Size(198, 21)
        Me.cboDmrDtmfDec_3.TabIndex = 95
        Me.cboDmrDtmfDec_3.Tag = "3"
        '
        'lblDmrDtmfDec_6
        '
        Me.lblDmrDtmfDec_6.AutoSize = True
        Me.lblDmrDtmfDec_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfDec_6.Location = New System.Drawing.Point(89, 115)
        Me.lblDmrDtmfDec_6.Name = "lblDmrDtmfDec_6"
        Me.lblDmrDtmfDec_6.Size = New System.Drawing.Size(67, 13)
        Me.lblDmrDtmfDec_6.TabIndex = 94
        Me.lblDmrDtmfDec_6.Tag = "6"
        Me.lblDmrDtmfDec_6.Text = "遥毙组呼码"
        Me.lblDmrDtmfDec_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDmrDtmfDec_2
        '
        Me.txtDmrDtmfDec_2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDmrDtmfDec_2.Location = New System.Drawing.Point(161, 70)
        Me.txtDmrDtmfDec_2.MaxLength = 16
        Me.txtDmrDtmfDec_2.Name = "txtDmrDtmfDec_2"
        Me.txtDmrDtmfDec_2.Size = New System.Drawing.Size(196, 20)
        Me.txtDmrDtmfDec_2.TabIndex = 91
        Me.txtDmrDtmfDec_2.Tag = "2"
        '
        'lblDmrDtmfDec_5
        '
        Me.lblDmrDtmfDec_5.AutoSize = True
        Me.lblDmrDtmfDec_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfDec_5.Location = New System.Drawing.Point(113, 75)
        Me.lblDmrDtmfDec_5.Name = "lblDmrDtmfDec_5"
        Me.lblDmrDtmfDec_5.Size = New System.Drawing.Size(43, 13)
        Me.lblDmrDtmfDec_5.TabIndex = 90
        Me.lblDmrDtmfDec_5.Tag = "5"
        Me.lblDmrDtmfDec_5.Text = "激活码"
        Me.lblDmrDtmfDec_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDmrDtmfDec_1
        '
        Me.txtDmrDtmfDec_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDmrDtmfDec_1.Location = New System.Drawing.Point(161, 28)
        Me.txtDmrDtmfDec_1.MaxLength = 16
        Me.txtDmrDtmfDec_1.Name = "txtDmrDtmfDec_1"
        Me.txtDmrDtmfDec_1.Size = New System.Drawing.Size(196, 20)
        Me.txtDmrDtmfDec_1.TabIndex = 89
        Me.txtDmrDtmfDec_1.Tag = "1"
        '
        'lblDmrDtmfDec_4
        '
        Me.lblDmrDtmfDec_4.AutoSize = True
        Me.lblDmrDtmfDec_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfDec_4.Location = New System.Drawing.Point(113, 32)
        Me.lblDmrDtmfDec_4.Name = "lblDmrDtmfDec_4"
        Me.lblDmrDtmfDec_4.Size = New System.Drawing.Size(43, 13)
        Me.lblDmrDtmfDec_4.TabIndex = 88
        Me.lblDmrDtmfDec_4.Tag = "4"
        Me.lblDmrDtmfDec_4.Text = "遥毙码"
        Me.lblDmrDtmfDec_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrDtmfDec_0
        '
        Me.cboDmrDtmfDec_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrDtmfDec_0.FormattingEnabled = True
        Me.cboDmrDtmfDec_0.Location = New System.Drawing.Point(205, 147)
        Me.cboDmrDtmfDec_0.Name = "cboDmrDtmfDec_0"
        Me.cboDmrDtmfDec_0.Size = New System.Drawing.Size(198, 21)
        Me.cboDmrDtmfDec_0.TabIndex = 91
        Me.cboDmrDtmfDec_0.Tag = "0"
        '
        'lblDmrDtmfDec_1
        '
        Me.lblDmrDtmfDec_1.AutoSize = True
        Me.lblDmrDtmfDec_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfDec_1.Location = New System.Drawing.Point(146, 151)
        Me.lblDmrDtmfDec_1.Name = "lblDmrDtmfDec_1"
        Me.lblDmrDtmfDec_1.Size = New System.Drawing.Size(54, 13)
        Me.lblDmrDtmfDec_1.TabIndex = 90
        Me.lblDmrDtmfDec_1.Tag = "1"
        Me.lblDmrDtmfDec_1.Text = "ID组呼码"
        Me.lblDmrDtmfDec_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrDtmfDec_1
        '
        Me.cboDmrDtmfDec_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrDtmfDec_1.FormattingEnabled = True
        Me.cboDmrDtmfDec_1.Location = New System.Drawing.Point(205, 188)
        Me.cboDmrDtmfDec_1.Name = "cboDmrDtmfDec_1"
        Me.cboDmrDtmfDec_1.Size = New System.Drawing.Size(198, 21)
        Me.cboDmrDtmfDec_1.TabIndex = 89
        Me.cboDmrDtmfDec_1.Tag = "1"
        '
        'lblDmrDtmfDec_2
        '
        Me.lblDmrDtmfDec_2.AutoSize = True
        Me.lblDmrDtmfDec_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfDec_2.Location = New System.Drawing.Point(91, 191)
        Me.lblDmrDtmfDec_2.Name = "lblDmrDtmfDec_2"
        Me.lblDmrDtmfDec_2.Size = New System.Drawing.Size(109, 13)
        Me.lblDmrDtmfDec_2.TabIndex = 88
        Me.lblDmrDtmfDec_2.Tag = "2"
        Me.lblDmrDtmfDec_2.Text = "自动复位定时器[秒]"
        Me.lblDmrDtmfDec_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDmrDtmfDec_0
        '
        Me.txtDmrDtmfDec_0.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDmrDtmfDec_0.Location = New System.Drawing.Point(205, 105)
        Me.txtDmrDtmfDec_0.MaxLength = 16
        Me.txtDmrDtmfDec_0.Name = "txtDmrDtmfDec_0"
        Me.txtDmrDtmfDec_0.Size = New System.Drawing.Size(196, 20)
        Me.txtDmrDtmfDec_0.TabIndex = 87
        Me.txtDmrDtmfDec_0.Tag = "0"
        '
        'lblDmrDtmfDec_0
        '
        Me.lblDmrDtmfDec_0.AutoSize = True
        Me.lblDmrDtmfDec_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfDec_0.Location = New System.Drawing.Point(170, 108)
        Me.lblDmrDtmfDec_0.Name = "lblDmrDtmfDec_0"
        Me.lblDmrDtmfDec_0.Size = New System.Drawing.Size(30, 13)
        Me.lblDmrDtmfDec_0.TabIndex = 86
        Me.lblDmrDtmfDec_0.Tag = "0"
        Me.lblDmrDtmfDec_0.Text = "ID码"
        Me.lblDmrDtmfDec_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDmrDtmfDec_0
        '
        Me.chkDmrDtmfDec_0.AutoSize = True
        Me.chkDmrDtmfDec_0.Location = New System.Drawing.Point(121, 72)
        Me.chkDmrDtmfDec_0.Name = "chkDmrDtmfDec_0"
        Me.chkDmrDtmfDec_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrDtmfDec_0.Size = New System.Drawing.Size(98, 17)
        Me.chkDmrDtmfDec_0.TabIndex = 107
        Me.chkDmrDtmfDec_0.Tag = "0"
        Me.chkDmrDtmfDec_0.Text = "自动身份识别"
        Me.chkDmrDtmfDec_0.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(407, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 108
        Me.Label1.Tag = "0"
        Me.Label1.Text = "0-9,A,B,C,D,E(*),F(#)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDmrDtmfDec_1000
        '
        Me.lblDmrDtmfDec_1000.AutoSize = True
        Me.lblDmrDtmfDec_1000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDtmfDec_1000.Location = New System.Drawing.Point(36, 39)
        Me.lblDmrDtmfDec_1000.Name = "lblDmrDtmfDec_1000"
        Me.lblDmrDtmfDec_1000.Size = New System.Drawing.Size(85, 13)
        Me.lblDmrDtmfDec_1000.TabIndex = 999
        Me.lblDmrDtmfDec_1000.Tag = "1000"
        Me.lblDmrDtmfDec_1000.Text = "提示信息_1000"
        Me.lblDmrDtmfDec_1000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDmrDtmfDec_1000.Visible = False
        '
        'frmDmrDtmfDec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1102, 736)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkDmrDtmfDec_0)
        Me.Controls.Add(Me.grbDmrDtmfDec_1)
        Me.Controls.Add(Me.cboDmrDtmfDec_0)
        Me.Controls.Add(Me.lblDmrDtmfDec_1)
        Me.Controls.Add(Me.lblDmrDtmfDec_0)
        Me.Controls.Add(Me.cboDmrDtmfDec_1)
        Me.Controls.Add(Me.txtDmrDtmfDec_0)
        Me.Controls.Add(Me.lblDmrDtmfDec_2)
        Me.Controls.Add(Me.lblDmrDtmfDec_1000)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDmrDtmfDec"
        Me.ShowInTaskbar = False
        Me.Text = "DTMF解码"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grbDmrDtmfDec_1.ResumeLayout(False)
        Me.grbDmrDtmfDec_1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDmrDtmfDec_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrDtmfDec_0 As System.Windows.Forms.Label
    Friend WithEvents cboDmrDtmfDec_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrDtmfDec_1 As System.Windows.Forms.Label
    Friend WithEvents cboDmrDtmfDec_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrDtmfDec_2 As System.Windows.Forms.Label
    Friend WithEvents grbDmrDtmfDec_1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDmrDtmfDec_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrDtmfDec_4 As System.Windows.Forms.Label
    Friend WithEvents cboDmrDtmfDec_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrDtmfDec_7 As System.Windows.Forms.Label
    Friend WithEvents cboDmrDtmfDec_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrDtmfDec_6 As System.Windows.Forms.Label
    Friend WithEvents txtDmrDtmfDec_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrDtmfDec_5 As System.Windows.Forms.Label
    Friend WithEvents chkDmrDtmfDec_0 As System.Windows.Forms.CheckBox
    Friend WithEvents lblDmrDtmfDec_9 As System.Windows.Forms.Label
    Friend WithEvents lblDmrDtmfDec_8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDmrDtmfDec_1000 As System.Windows.Forms.Label
End Class
