<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrWirelessCopy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDmrWirelessCopy))
        Me.cboDmrWirelessCopy_1 = New System.Windows.Forms.ComboBox()
        Me.lblDmrWirelessCopy_1 = New System.Windows.Forms.Label()
        Me.cboDmrWirelessCopy_2 = New System.Windows.Forms.ComboBox()
        Me.lblDmrWirelessCopy_2 = New System.Windows.Forms.Label()
        Me.cboDmrWirelessCopy_4 = New System.Windows.Forms.ComboBox()
        Me.lblDmrWirelessCopy_4 = New System.Windows.Forms.Label()
        Me.cboDmrWirelessCopy_3 = New System.Windows.Forms.ComboBox()
        Me.lblDmrWirelessCopy_3 = New System.Windows.Forms.Label()
        Me.txtDmrWirelessCopy_0 = New System.Windows.Forms.TextBox()
        Me.lblDmrWirelessCopy_0 = New System.Windows.Forms.Label()
        Me.lblDmrWirelessCopy_1000 = New System.Windows.Forms.Label()
        Me.chkDmrWirelessCopy_0 = New System.Windows.Forms.CheckBox()
        Me.chkDmrWirelessCopy_1 = New System.Windows.Forms.CheckBox()
        Me.chkDmrWirelessCopy_2 = New System.Windows.Forms.CheckBox()
        Me.chkDmrWirelessCopy_3 = New System.Windows.Forms.CheckBox()
        Me.grbDmrWirelessCopy_0 = New System.Windows.Forms.GroupBox()
        Me.lblDmrWirelessCopy_5 = New System.Windows.Forms.Label()
        Me.cboDmrWirelessCopy_5 = New System.Windows.Forms.ComboBox()
        Me.chkDmrWirelessCopy_5 = New System.Windows.Forms.CheckBox()
        Me.chkDmrWirelessCopy_4 = New System.Windows.Forms.CheckBox()
        Me.grbDmrWirelessCopy_0.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboDmrWirelessCopy_1
        '
        Me.cboDmrWirelessCopy_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrWirelessCopy_1.FormattingEnabled = True
        Me.cboDmrWirelessCopy_1.Location = New System.Drawing.Point(234, 213)
        Me.cboDmrWirelessCopy_1.Name = "cboDmrWirelessCopy_1"
        Me.cboDmrWirelessCopy_1.Size = New System.Drawing.Size(162, 21)
        Me.cboDmrWirelessCopy_1.TabIndex = 98
        Me.cboDmrWirelessCopy_1.Tag = "1"
        '
        'lblDmrWirelessCopy_1
        '
        Me.lblDmrWirelessCopy_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrWirelessCopy_1.Location = New System.Drawing.Point(8, 213)
        Me.lblDmrWirelessCopy_1.Name = "lblDmrWirelessCopy_1"
        Me.lblDmrWirelessCopy_1.Size = New System.Drawing.Size(220, 17)
        Me.lblDmrWirelessCopy_1.TabIndex = 97
        Me.lblDmrWirelessCopy_1.Tag = "1"
        Me.lblDmrWirelessCopy_1.Text = "开始信道"
        Me.lblDmrWirelessCopy_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrWirelessCopy_2
        '
        Me.cboDmrWirelessCopy_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrWirelessCopy_2.FormattingEnabled = True
        Me.cboDmrWirelessCopy_2.Location = New System.Drawing.Point(234, 245)
        Me.cboDmrWirelessCopy_2.Name = "cboDmrWirelessCopy_2"
        Me.cboDmrWirelessCopy_2.Size = New System.Drawing.Size(162, 21)
        Me.cboDmrWirelessCopy_2.TabIndex = 100
        Me.cboDmrWirelessCopy_2.Tag = "2"
        '
        'lblDmrWirelessCopy_2
        '
        Me.lblDmrWirelessCopy_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrWirelessCopy_2.Location = New System.Drawing.Point(8, 245)
        Me.lblDmrWirelessCopy_2.Name = "lblDmrWirelessCopy_2"
        Me.lblDmrWirelessCopy_2.Size = New System.Drawing.Size(220, 17)
        Me.lblDmrWirelessCopy_2.TabIndex = 99
        Me.lblDmrWirelessCopy_2.Tag = "2"
        Me.lblDmrWirelessCopy_2.Text = "结束信道"
        Me.lblDmrWirelessCopy_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrWirelessCopy_4
        '
        Me.cboDmrWirelessCopy_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrWirelessCopy_4.FormattingEnabled = True
        Me.cboDmrWirelessCopy_4.Location = New System.Drawing.Point(234, 362)
        Me.cboDmrWirelessCopy_4.Name = "cboDmrWirelessCopy_4"
        Me.cboDmrWirelessCopy_4.Size = New System.Drawing.Size(162, 21)
        Me.cboDmrWirelessCopy_4.TabIndex = 104
        Me.cboDmrWirelessCopy_4.Tag = "4"
        '
        'lblDmrWirelessCopy_4
        '
        Me.lblDmrWirelessCopy_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrWirelessCopy_4.Location = New System.Drawing.Point(8, 362)
        Me.lblDmrWirelessCopy_4.Name = "lblDmrWirelessCopy_4"
        Me.lblDmrWirelessCopy_4.Size = New System.Drawing.Size(220, 17)
        Me.lblDmrWirelessCopy_4.TabIndex = 103
        Me.lblDmrWirelessCopy_4.Tag = "4"
        Me.lblDmrWirelessCopy_4.Text = "结束信道"
        Me.lblDmrWirelessCopy_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrWirelessCopy_3
        '
        Me.cboDmrWirelessCopy_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrWirelessCopy_3.FormattingEnabled = True
        Me.cboDmrWirelessCopy_3.Location = New System.Drawing.Point(234, 329)
        Me.cboDmrWirelessCopy_3.Name = "cboDmrWirelessCopy_3"
        Me.cboDmrWirelessCopy_3.Size = New System.Drawing.Size(162, 21)
        Me.cboDmrWirelessCopy_3.TabIndex = 102
        Me.cboDmrWirelessCopy_3.Tag = "3"
        '
        'lblDmrWirelessCopy_3
        '
        Me.lblDmrWirelessCopy_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrWirelessCopy_3.Location = New System.Drawing.Point(8, 329)
        Me.lblDmrWirelessCopy_3.Name = "lblDmrWirelessCopy_3"
        Me.lblDmrWirelessCopy_3.Size = New System.Drawing.Size(220, 17)
        Me.lblDmrWirelessCopy_3.TabIndex = 101
        Me.lblDmrWirelessCopy_3.Tag = "3"
        Me.lblDmrWirelessCopy_3.Text = "开始信道"
        Me.lblDmrWirelessCopy_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDmrWirelessCopy_0
        '
        Me.txtDmrWirelessCopy_0.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDmrWirelessCopy_0.Location = New System.Drawing.Point(234, 54)
        Me.txtDmrWirelessCopy_0.MaxLength = 4
        Me.txtDmrWirelessCopy_0.Name = "txtDmrWirelessCopy_0"
        Me.txtDmrWirelessCopy_0.Size = New System.Drawing.Size(162, 20)
        Me.txtDmrWirelessCopy_0.TabIndex = 106
        Me.txtDmrWirelessCopy_0.Tag = "0"
        Me.txtDmrWirelessCopy_0.Visible = False
        '
        'lblDmrWirelessCopy_0
        '
        Me.lblDmrWirelessCopy_0.AutoSize = True
        Me.lblDmrWirelessCopy_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrWirelessCopy_0.Location = New System.Drawing.Point(92, 57)
        Me.lblDmrWirelessCopy_0.Name = "lblDmrWirelessCopy_0"
        Me.lblDmrWirelessCopy_0.Size = New System.Drawing.Size(136, 13)
        Me.lblDmrWirelessCopy_0.TabIndex = 105
        Me.lblDmrWirelessCopy_0.Tag = "0"
        Me.lblDmrWirelessCopy_0.Text = "无线复制密码[0000-4095]"
        Me.lblDmrWirelessCopy_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDmrWirelessCopy_0.Visible = False
        '
        'lblDmrWirelessCopy_1000
        '
        Me.lblDmrWirelessCopy_1000.AutoSize = True
        Me.lblDmrWirelessCopy_1000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrWirelessCopy_1000.Location = New System.Drawing.Point(36, 36)
        Me.lblDmrWirelessCopy_1000.Name = "lblDmrWirelessCopy_1000"
        Me.lblDmrWirelessCopy_1000.Size = New System.Drawing.Size(85, 13)
        Me.lblDmrWirelessCopy_1000.TabIndex = 999
        Me.lblDmrWirelessCopy_1000.Tag = "1000"
        Me.lblDmrWirelessCopy_1000.Text = "提示信息_1000"
        Me.lblDmrWirelessCopy_1000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDmrWirelessCopy_1000.Visible = False
        '
        'chkDmrWirelessCopy_0
        '
        Me.chkDmrWirelessCopy_0.AutoSize = True
        Me.chkDmrWirelessCopy_0.Location = New System.Drawing.Point(126, 98)
        Me.chkDmrWirelessCopy_0.Name = "chkDmrWirelessCopy_0"
        Me.chkDmrWirelessCopy_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrWirelessCopy_0.Size = New System.Drawing.Size(122, 17)
        Me.chkDmrWirelessCopy_0.TabIndex = 107
        Me.chkDmrWirelessCopy_0.Tag = "0"
        Me.chkDmrWirelessCopy_0.Text = "允许复制参数设置"
        Me.chkDmrWirelessCopy_0.UseVisualStyleBackColor = True
        '
        'chkDmrWirelessCopy_1
        '
        Me.chkDmrWirelessCopy_1.AutoSize = True
        Me.chkDmrWirelessCopy_1.Location = New System.Drawing.Point(131, 132)
        Me.chkDmrWirelessCopy_1.Name = "chkDmrWirelessCopy_1"
        Me.chkDmrWirelessCopy_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrWirelessCopy_1.Size = New System.Drawing.Size(117, 17)
        Me.chkDmrWirelessCopy_1.TabIndex = 108
        Me.chkDmrWirelessCopy_1.Tag = "1"
        Me.chkDmrWirelessCopy_1.Text = "允许复制信道组A"
        Me.chkDmrWirelessCopy_1.UseVisualStyleBackColor = True
        '
        'chkDmrWirelessCopy_2
        '
        Me.chkDmrWirelessCopy_2.AutoSize = True
        Me.chkDmrWirelessCopy_2.Location = New System.Drawing.Point(131, 166)
        Me.chkDmrWirelessCopy_2.Name = "chkDmrWirelessCopy_2"
        Me.chkDmrWirelessCopy_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrWirelessCopy_2.Size = New System.Drawing.Size(117, 17)
        Me.chkDmrWirelessCopy_2.TabIndex = 109
        Me.chkDmrWirelessCopy_2.Tag = "2"
        Me.chkDmrWirelessCopy_2.Text = "允许复制信道组B"
        Me.chkDmrWirelessCopy_2.UseVisualStyleBackColor = True
        '
        'chkDmrWirelessCopy_3
        '
        Me.chkDmrWirelessCopy_3.AutoSize = True
        Me.chkDmrWirelessCopy_3.Location = New System.Drawing.Point(166, 71)
        Me.chkDmrWirelessCopy_3.Name = "chkDmrWirelessCopy_3"
        Me.chkDmrWirelessCopy_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrWirelessCopy_3.Size = New System.Drawing.Size(122, 17)
        Me.chkDmrWirelessCopy_3.TabIndex = 110
        Me.chkDmrWirelessCopy_3.Tag = "3"
        Me.chkDmrWirelessCopy_3.Text = "允许无线复制功能"
        Me.chkDmrWirelessCopy_3.UseVisualStyleBackColor = True
        '
        'grbDmrWirelessCopy_0
        '
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.lblDmrWirelessCopy_5)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.cboDmrWirelessCopy_5)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.chkDmrWirelessCopy_5)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.chkDmrWirelessCopy_4)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.txtDmrWirelessCopy_0)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.lblDmrWirelessCopy_1)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.chkDmrWirelessCopy_2)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.cboDmrWirelessCopy_1)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.chkDmrWirelessCopy_1)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.lblDmrWirelessCopy_2)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.chkDmrWirelessCopy_0)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.cboDmrWirelessCopy_2)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.lblDmrWirelessCopy_3)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.lblDmrWirelessCopy_0)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.cboDmrWirelessCopy_3)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.cboDmrWirelessCopy_4)
        Me.grbDmrWirelessCopy_0.Controls.Add(Me.lblDmrWirelessCopy_4)
        Me.grbDmrWirelessCopy_0.Location = New System.Drawing.Point(39, 94)
        Me.grbDmrWirelessCopy_0.Margin = New System.Windows.Forms.Padding(2)
        Me.grbDmrWirelessCopy_0.Name = "grbDmrWirelessCopy_0"
        Me.grbDmrWirelessCopy_0.Padding = New System.Windows.Forms.Padding(2)
        Me.grbDmrWirelessCopy_0.Size = New System.Drawing.Size(411, 196)
        Me.grbDmrWirelessCopy_0.TabIndex = 111
        Me.grbDmrWirelessCopy_0.TabStop = False
        Me.grbDmrWirelessCopy_0.Tag = "0"
        '
        'lblDmrWirelessCopy_5
        '
        Me.lblDmrWirelessCopy_5.AutoSize = True
        Me.lblDmrWirelessCopy_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrWirelessCopy_5.Location = New System.Drawing.Point(113, 23)
        Me.lblDmrWirelessCopy_5.Name = "lblDmrWirelessCopy_5"
        Me.lblDmrWirelessCopy_5.Size = New System.Drawing.Size(115, 13)
        Me.lblDmrWirelessCopy_5.TabIndex = 112
        Me.lblDmrWirelessCopy_5.Tag = "5"
        Me.lblDmrWirelessCopy_5.Text = "无线复制的通信频率"
        Me.lblDmrWirelessCopy_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrWirelessCopy_5
        '
        Me.cboDmrWirelessCopy_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrWirelessCopy_5.FormattingEnabled = True
        Me.cboDmrWirelessCopy_5.Items.AddRange(New Object() {"140.35000MHz", "240.35000MHz", "340.35000MHz", "440.35000MHz"})
        Me.cboDmrWirelessCopy_5.Location = New System.Drawing.Point(234, 21)
        Me.cboDmrWirelessCopy_5.Name = "cboDmrWirelessCopy_5"
        Me.cboDmrWirelessCopy_5.Size = New System.Drawing.Size(162, 21)
        Me.cboDmrWirelessCopy_5.TabIndex = 113
        Me.cboDmrWirelessCopy_5.Tag = "5"
        '
        'chkDmrWirelessCopy_5
        '
        Me.chkDmrWirelessCopy_5.Location = New System.Drawing.Point(11, 394)
        Me.chkDmrWirelessCopy_5.Name = "chkDmrWirelessCopy_5"
        Me.chkDmrWirelessCopy_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrWirelessCopy_5.Size = New System.Drawing.Size(235, 17)
        Me.chkDmrWirelessCopy_5.TabIndex = 111
        Me.chkDmrWirelessCopy_5.Tag = "5"
        Me.chkDmrWirelessCopy_5.Text = "VFO B信道"
        Me.chkDmrWirelessCopy_5.UseVisualStyleBackColor = True
        '
        'chkDmrWirelessCopy_4
        '
        Me.chkDmrWirelessCopy_4.Location = New System.Drawing.Point(11, 275)
        Me.chkDmrWirelessCopy_4.Name = "chkDmrWirelessCopy_4"
        Me.chkDmrWirelessCopy_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDmrWirelessCopy_4.Size = New System.Drawing.Size(235, 17)
        Me.chkDmrWirelessCopy_4.TabIndex = 110
        Me.chkDmrWirelessCopy_4.Tag = "4"
        Me.chkDmrWirelessCopy_4.Text = "VFO A信道"
        Me.chkDmrWirelessCopy_4.UseVisualStyleBackColor = True
        '
        'frmDmrWirelessCopy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(955, 622)
        Me.Controls.Add(Me.grbDmrWirelessCopy_0)
        Me.Controls.Add(Me.chkDmrWirelessCopy_3)
        Me.Controls.Add(Me.lblDmrWirelessCopy_1000)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmDmrWirelessCopy"
        Me.Text = "无线复制"
        Me.grbDmrWirelessCopy_0.ResumeLayout(False)
        Me.grbDmrWirelessCopy_0.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboDmrWirelessCopy_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrWirelessCopy_1 As System.Windows.Forms.Label
    Friend WithEvents cboDmrWirelessCopy_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrWirelessCopy_2 As System.Windows.Forms.Label
    Friend WithEvents cboDmrWirelessCopy_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrWirelessCopy_4 As System.Windows.Forms.Label
    Friend WithEvents cboDmrWirelessCopy_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrWirelessCopy_3 As System.Windows.Forms.Label
    Friend WithEvents txtDmrWirelessCopy_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrWirelessCopy_0 As System.Windows.Forms.Label
    Friend WithEvents lblDmrWirelessCopy_1000 As System.Windows.Forms.Label
    Friend WithEvents chkDmrWirelessCopy_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrWirelessCopy_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrWirelessCopy_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrWirelessCopy_3 As System.Windows.Forms.CheckBox
    Friend WithEvents grbDmrWirelessCopy_0 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDmrWirelessCopy_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrWirelessCopy_4 As System.Windows.Forms.CheckBox
    Friend WithEvents lblDmrWirelessCopy_5 As System.Windows.Forms.Label
    Friend WithEvents cboDmrWirelessCopy_5 As System.Windows.Forms.ComboBox
End Class
