<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrSelCallDec
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkDmrSelCallDec_0 = New System.Windows.Forms.CheckBox()
        Me.grbDmrSelCallDec_1 = New System.Windows.Forms.GroupBox()
        Me.lblDmrSelCallDec_9 = New System.Windows.Forms.Label()
        Me.lblDmrSelCallDec_8 = New System.Windows.Forms.Label()
        Me.cboDmrSelCallDec_4 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSelCallDec_7 = New System.Windows.Forms.Label()
        Me.cboDmrSelCallDec_3 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSelCallDec_6 = New System.Windows.Forms.Label()
        Me.txtDmrSelCallDec_2 = New System.Windows.Forms.TextBox()
        Me.lblDmrSelCallDec_5 = New System.Windows.Forms.Label()
        Me.txtDmrSelCallDec_1 = New System.Windows.Forms.TextBox()
        Me.lblDmrSelCallDec_4 = New System.Windows.Forms.Label()
        Me.cboDmrSelCallDec_0 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSelCallDec_1 = New System.Windows.Forms.Label()
        Me.lblDmrSelCallDec_0 = New System.Windows.Forms.Label()
        Me.cboDmrSelCallDec_1 = New System.Windows.Forms.ComboBox()
        Me.txtDmrSelCallDec_0 = New System.Windows.Forms.TextBox()
        Me.lblDmrSelCallDec_2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDmrSelCallDec_1000 = New System.Windows.Forms.Label()
        Me.grbDmrSelCallDec_1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkDmrSelCallDec_0
        '
        Me.chkDmrSelCallDec_0.AutoSize = True
        Me.chkDmrSelCallDec_0.Location = New System.Drawing.Point(149, 68)
        Me.chkDmrSelCallDec_0.Name = "chkDmrSelCallDec_0"
        Me.chkDmrSelCallDec_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrSelCallDec_0.Size = New System.Drawing.Size(98, 17)
        Me.chkDmrSelCallDec_0.TabIndex = 115
        Me.chkDmrSelCallDec_0.Tag = "0"
        Me.chkDmrSelCallDec_0.Text = "自动身份识别"
        Me.chkDmrSelCallDec_0.UseVisualStyleBackColor = True
        '
        'grbDmrSelCallDec_1
        '
        Me.grbDmrSelCallDec_1.AutoSize = True
        Me.grbDmrSelCallDec_1.Controls.Add(Me.lblDmrSelCallDec_9)
        Me.grbDmrSelCallDec_1.Controls.Add(Me.lblDmrSelCallDec_8)
        Me.grbDmrSelCallDec_1.Controls.Add(Me.cboDmrSelCallDec_4)
        Me.grbDmrSelCallDec_1.Controls.Add(Me.lblDmrSelCallDec_7)
        Me.grbDmrSelCallDec_1.Controls.Add(Me.cboDmrSelCallDec_3)
        Me.grbDmrSelCallDec_1.Controls.Add(Me.lblDmrSelCallDec_6)
        Me.grbDmrSelCallDec_1.Controls.Add(Me.txtDmrSelCallDec_2)
        Me.grbDmrSelCallDec_1.Controls.Add(Me.lblDmrSelCallDec_5)
        Me.grbDmrSelCallDec_1.Controls.Add(Me.txtDmrSelCallDec_1)
        Me.grbDmrSelCallDec_1.Controls.Add(Me.lblDmrSelCallDec_4)
        Me.grbDmrSelCallDec_1.Location = New System.Drawing.Point(75, 242)
        Me.grbDmrSelCallDec_1.Name = "grbDmrSelCallDec_1"
        Me.grbDmrSelCallDec_1.Size = New System.Drawing.Size(608, 194)
        Me.grbDmrSelCallDec_1.TabIndex = 114
        Me.grbDmrSelCallDec_1.TabStop = False
        Me.grbDmrSelCallDec_1.Tag = "1"
        Me.grbDmrSelCallDec_1.Text = "遥毙/激活"
        '
        'lblDmrSelCallDec_9
        '
        Me.lblDmrSelCallDec_9.AutoSize = True
        Me.lblDmrSelCallDec_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallDec_9.Location = New System.Drawing.Point(363, 76)
        Me.lblDmrSelCallDec_9.Name = "lblDmrSelCallDec_9"
        Me.lblDmrSelCallDec_9.Size = New System.Drawing.Size(208, 13)
        Me.lblDmrSelCallDec_9.TabIndex = 118
        Me.lblDmrSelCallDec_9.Tag = "9"
        Me.lblDmrSelCallDec_9.Text = "0-9,A,B,C,D,E, 至少6位,且不准相同码值"
        Me.lblDmrSelCallDec_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDmrSelCallDec_8
        '
        Me.lblDmrSelCallDec_8.AutoSize = True
        Me.lblDmrSelCallDec_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallDec_8.Location = New System.Drawing.Point(363, 34)
        Me.lblDmrSelCallDec_8.Name = "lblDmrSelCallDec_8"
        Me.lblDmrSelCallDec_8.Size = New System.Drawing.Size(208, 13)
        Me.lblDmrSelCallDec_8.TabIndex = 117
        Me.lblDmrSelCallDec_8.Tag = "8"
        Me.lblDmrSelCallDec_8.Text = "0-9,A,B,C,D,E, 至少6位,且不准相同码值"
        Me.lblDmrSelCallDec_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboDmrSelCallDec_4
        '
        Me.cboDmrSelCallDec_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSelCallDec_4.FormattingEnabled = True
        Me.cboDmrSelCallDec_4.Location = New System.Drawing.Point(161, 151)
        Me.cboDmrSelCallDec_4.Name = "cboDmrSelCallDec_4"
        Me.cboDmrSelCallDec_4.Size = New System.Drawing.Size(198, 21)
        Me.cboDmrSelCallDec_4.TabIndex = 97
        Me.cboDmrSelCallDec_4.Tag = "4"
        '
        'lblDmrSelCallDec_7
        '
        Me.lblDmrSelCallDec_7.AutoSize = True
        Me.lblDmrSelCallDec_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallDec_7.Location = New System.Drawing.Point(100, 155)
        Me.lblDmrSelCallDec_7.Name = "lblDmrSelCallDec_7"
        Me.lblDmrSelCallDec_7.Size = New System.Drawing.Size(55, 13)
        Me.lblDmrSelCallDec_7.TabIndex = 96
        Me.lblDmrSelCallDec_7.Tag = "7"
        Me.lblDmrSelCallDec_7.Text = "遥毙类型"
        Me.lblDmrSelCallDec_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrSelCallDec_3
        '
        Me.cboDmrSelCallDec_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSelCallDec_3.FormattingEnabled = True
        Me.cboDmrSelCallDec_3.Location = New System.Drawing.Point(161, 111)
        Me.cboDmrSelCallDec_3.Name = "cboDmrSelCallDec_3"
        Me.cboDmrSelCallDec_3.Size = New System.Drawing.Size(198, 21)
        Me.cboDmrSelCallDec_3.TabIndex = 95
        Me.cboDmrSelCallDec_3.Tag = "3"
        '
        'lblDmrSelCallDec_6
        '
        Me.lblDmrSelCallDec_6.AutoSize = True
        Me.lblDmrSelCallDec_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallDec_6.Location = New System.Drawing.Point(88, 115)
        Me.lblDmrSelCallDec_6.Name = "lblDmrSelCallDec_6"
        Me.lblDmrSelCallDec_6.Size = New System.Drawing.Size(67, 13)
        Me.lblDmrSelCallDec_6.TabIndex = 94
        Me.lblDmrSelCallDec_6.Tag = "6"
        Me.lblDmrSelCallDec_6.Text = "遥毙组呼码"
        Me.lblDmrSelCallDec_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDmrSelCallDec_2
        '
        Me.txtDmrSelCallDec_2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDmrSelCallDec_2.Location = New System.Drawing.Point(161, 70)
        Me.txtDmrSelCallDec_2.MaxLength = 16
        Me.txtDmrSelCallDec_2.Name = "txtDmrSelCallDec_2"
        Me.txtDmrSelCallDec_2.Size = New System.Drawing.Size(196, 20)
        Me.txtDmrSelCallDec_2.TabIndex = 91
        Me.txtDmrSelCallDec_2.Tag = "2"
        '
        'lblDmrSelCallDec_5
        '
        Me.lblDmrSelCallDec_5.AutoSize = True
        Me.lblDmrSelCallDec_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallDec_5.Location = New System.Drawing.Point(112, 75)
        Me.lblDmrSelCallDec_5.Name = "lblDmrSelCallDec_5"
        Me.lblDmrSelCallDec_5.Size = New System.Drawing.Size(43, 13)
        Me.lblDmrSelCallDec_5.TabIndex = 90
        Me.lblDmrSelCallDec_5.Tag = "5"
        Me.lblDmrSelCallDec_5.Text = "激活码"
        Me.lblDmrSelCallDec_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDmrSelCallDec_1
        '
        Me.txtDmrSelCallDec_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDmrSelCallDec_1.Location = New System.Drawing.Point(161, 28)
        Me.txtDmrSelCallDec_1.MaxLength = 16
        Me.txtDmrSelCallDec_1.Name = "txtDmrSelCallDec_1"
        Me.txtDmrSelCallDec_1.Size = New System.Drawing.Size(196, 20)
        Me.txtDmrSelCallDec_1.TabIndex = 89
        Me.txtDmrSelCallDec_1.Tag = "1"
        '
        'lblDmrSelCallDec_4
        '
        Me.lblDmrSelCallDec_4.AutoSize = True
        Me.lblDmrSelCallDec_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallDec_4.Location = New System.Drawing.Point(112, 32)
        Me.lblDmrSelCallDec_4.Name = "lblDmrSelCallDec_4"
        Me.lblDmrSelCallDec_4.Size = New System.Drawing.Size(43, 13)
        Me.lblDmrSelCallDec_4.TabIndex = 88
        Me.lblDmrSelCallDec_4.Tag = "4"
        Me.lblDmrSelCallDec_4.Text = "遥毙码"
        Me.lblDmrSelCallDec_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrSelCallDec_0
        '
        Me.cboDmrSelCallDec_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSelCallDec_0.FormattingEnabled = True
        Me.cboDmrSelCallDec_0.Location = New System.Drawing.Point(234, 142)
        Me.cboDmrSelCallDec_0.Name = "cboDmrSelCallDec_0"
        Me.cboDmrSelCallDec_0.Size = New System.Drawing.Size(198, 21)
        Me.cboDmrSelCallDec_0.TabIndex = 113
        Me.cboDmrSelCallDec_0.Tag = "0"
        '
        'lblDmrSelCallDec_1
        '
        Me.lblDmrSelCallDec_1.AutoSize = True
        Me.lblDmrSelCallDec_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallDec_1.Location = New System.Drawing.Point(174, 146)
        Me.lblDmrSelCallDec_1.Name = "lblDmrSelCallDec_1"
        Me.lblDmrSelCallDec_1.Size = New System.Drawing.Size(54, 13)
        Me.lblDmrSelCallDec_1.TabIndex = 112
        Me.lblDmrSelCallDec_1.Tag = "1"
        Me.lblDmrSelCallDec_1.Text = "ID组呼码"
        Me.lblDmrSelCallDec_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDmrSelCallDec_0
        '
        Me.lblDmrSelCallDec_0.AutoSize = True
        Me.lblDmrSelCallDec_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallDec_0.Location = New System.Drawing.Point(198, 103)
        Me.lblDmrSelCallDec_0.Name = "lblDmrSelCallDec_0"
        Me.lblDmrSelCallDec_0.Size = New System.Drawing.Size(30, 13)
        Me.lblDmrSelCallDec_0.TabIndex = 108
        Me.lblDmrSelCallDec_0.Tag = "0"
        Me.lblDmrSelCallDec_0.Text = "ID码"
        Me.lblDmrSelCallDec_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrSelCallDec_1
        '
        Me.cboDmrSelCallDec_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSelCallDec_1.FormattingEnabled = True
        Me.cboDmrSelCallDec_1.Location = New System.Drawing.Point(234, 184)
        Me.cboDmrSelCallDec_1.Name = "cboDmrSelCallDec_1"
        Me.cboDmrSelCallDec_1.Size = New System.Drawing.Size(198, 21)
        Me.cboDmrSelCallDec_1.TabIndex = 111
        Me.cboDmrSelCallDec_1.Tag = "1"
        '
        'txtDmrSelCallDec_0
        '
        Me.txtDmrSelCallDec_0.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDmrSelCallDec_0.Location = New System.Drawing.Point(234, 101)
        Me.txtDmrSelCallDec_0.MaxLength = 16
        Me.txtDmrSelCallDec_0.Name = "txtDmrSelCallDec_0"
        Me.txtDmrSelCallDec_0.Size = New System.Drawing.Size(196, 20)
        Me.txtDmrSelCallDec_0.TabIndex = 109
        Me.txtDmrSelCallDec_0.Tag = "0"
        '
        'lblDmrSelCallDec_2
        '
        Me.lblDmrSelCallDec_2.AutoSize = True
        Me.lblDmrSelCallDec_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallDec_2.Location = New System.Drawing.Point(119, 186)
        Me.lblDmrSelCallDec_2.Name = "lblDmrSelCallDec_2"
        Me.lblDmrSelCallDec_2.Size = New System.Drawing.Size(109, 13)
        Me.lblDmrSelCallDec_2.TabIndex = 110
        Me.lblDmrSelCallDec_2.Tag = "2"
        Me.lblDmrSelCallDec_2.Text = "自动复位定时器[秒]"
        Me.lblDmrSelCallDec_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(436, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 17)
        Me.Label1.TabIndex = 116
        Me.Label1.Tag = "0"
        Me.Label1.Text = "0-9,A,B,C,D,E"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDmrSelCallDec_1000
        '
        Me.lblDmrSelCallDec_1000.AutoSize = True
        Me.lblDmrSelCallDec_1000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrSelCallDec_1000.Location = New System.Drawing.Point(36, 36)
        Me.lblDmrSelCallDec_1000.Name = "lblDmrSelCallDec_1000"
        Me.lblDmrSelCallDec_1000.Size = New System.Drawing.Size(85, 13)
        Me.lblDmrSelCallDec_1000.TabIndex = 999
        Me.lblDmrSelCallDec_1000.Tag = "1000"
        Me.lblDmrSelCallDec_1000.Text = "提示信息_1000"
        Me.lblDmrSelCallDec_1000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDmrSelCallDec_1000.Visible = False
        '
        'frmDmrSelCallDec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(994, 941)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDmrSelCallDec_1000)
        Me.Controls.Add(Me.chkDmrSelCallDec_0)
        Me.Controls.Add(Me.grbDmrSelCallDec_1)
        Me.Controls.Add(Me.cboDmrSelCallDec_0)
        Me.Controls.Add(Me.lblDmrSelCallDec_1)
        Me.Controls.Add(Me.lblDmrSelCallDec_0)
        Me.Controls.Add(Me.cboDmrSelCallDec_1)
        Me.Controls.Add(Me.txtDmrSelCallDec_0)
        Me.Controls.Add(Me.lblDmrSelCallDec_2)
        Me.Name = "frmDmrSelCallDec"
        Me.Text = "2音&5音解码"
        Me.grbDmrSelCallDec_1.ResumeLayout(False)
        Me.grbDmrSelCallDec_1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkDmrSelCallDec_0 As System.Windows.Forms.CheckBox
    Friend WithEvents grbDmrSelCallDec_1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDmrSelCallDec_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSelCallDec_7 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSelCallDec_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSelCallDec_6 As System.Windows.Forms.Label
    Friend WithEvents txtDmrSelCallDec_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrSelCallDec_5 As System.Windows.Forms.Label
    Friend WithEvents txtDmrSelCallDec_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrSelCallDec_4 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSelCallDec_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSelCallDec_1 As System.Windows.Forms.Label
    Friend WithEvents lblDmrSelCallDec_0 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSelCallDec_1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDmrSelCallDec_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrSelCallDec_2 As System.Windows.Forms.Label
    Friend WithEvents lblDmrSelCallDec_9 As System.Windows.Forms.Label
    Friend WithEvents lblDmrSelCallDec_8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDmrSelCallDec_1000 As System.Windows.Forms.Label
End Class
