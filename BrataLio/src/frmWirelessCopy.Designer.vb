<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWirelessCopy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWirelessCopy))
        Me.cboWirelessCopy_1 = New System.Windows.Forms.ComboBox()
        Me.lblWirelessCopy_1 = New System.Windows.Forms.Label()
        Me.cboWirelessCopy_2 = New System.Windows.Forms.ComboBox()
        Me.lblWirelessCopy_2 = New System.Windows.Forms.Label()
        Me.cboWirelessCopy_4 = New System.Windows.Forms.ComboBox()
        Me.lblWirelessCopy_4 = New System.Windows.Forms.Label()
        Me.cboWirelessCopy_3 = New System.Windows.Forms.ComboBox()
        Me.lblWirelessCopy_3 = New System.Windows.Forms.Label()
        Me.txtWirelessCopy_0 = New System.Windows.Forms.TextBox()
        Me.lblWirelessCopy_0 = New System.Windows.Forms.Label()
        Me.chkWirelessCopy_0 = New System.Windows.Forms.CheckBox()
        Me.chkWirelessCopy_1 = New System.Windows.Forms.CheckBox()
        Me.chkWirelessCopy_2 = New System.Windows.Forms.CheckBox()
        Me.chkWirelessCopy_3 = New System.Windows.Forms.CheckBox()
        Me.grbWirelessCopy_0 = New System.Windows.Forms.GroupBox()
        Me.lblWirelessCopy_5 = New System.Windows.Forms.Label()
        Me.cboWirelessCopy_5 = New System.Windows.Forms.ComboBox()
        Me.chkWirelessCopy_5 = New System.Windows.Forms.CheckBox()
        Me.chkWirelessCopy_4 = New System.Windows.Forms.CheckBox()
        Me.grbWirelessCopy_0.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboWirelessCopy_1
        '
        Me.cboWirelessCopy_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWirelessCopy_1.FormattingEnabled = True
        Me.cboWirelessCopy_1.Location = New System.Drawing.Point(234, 197)
        Me.cboWirelessCopy_1.Name = "cboWirelessCopy_1"
        Me.cboWirelessCopy_1.Size = New System.Drawing.Size(162, 20)
        Me.cboWirelessCopy_1.TabIndex = 98
        Me.cboWirelessCopy_1.Tag = "1"
        '
        'lblWirelessCopy_1
        '
        Me.lblWirelessCopy_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWirelessCopy_1.Location = New System.Drawing.Point(8, 197)
        Me.lblWirelessCopy_1.Name = "lblWirelessCopy_1"
        Me.lblWirelessCopy_1.Size = New System.Drawing.Size(220, 16)
        Me.lblWirelessCopy_1.TabIndex = 97
        Me.lblWirelessCopy_1.Tag = "1"
        Me.lblWirelessCopy_1.Text = "开始信道"
        Me.lblWirelessCopy_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWirelessCopy_2
        '
        Me.cboWirelessCopy_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWirelessCopy_2.FormattingEnabled = True
        Me.cboWirelessCopy_2.Location = New System.Drawing.Point(234, 226)
        Me.cboWirelessCopy_2.Name = "cboWirelessCopy_2"
        Me.cboWirelessCopy_2.Size = New System.Drawing.Size(162, 20)
        Me.cboWirelessCopy_2.TabIndex = 100
        Me.cboWirelessCopy_2.Tag = "2"
        '
        'lblWirelessCopy_2
        '
        Me.lblWirelessCopy_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWirelessCopy_2.Location = New System.Drawing.Point(8, 226)
        Me.lblWirelessCopy_2.Name = "lblWirelessCopy_2"
        Me.lblWirelessCopy_2.Size = New System.Drawing.Size(220, 16)
        Me.lblWirelessCopy_2.TabIndex = 99
        Me.lblWirelessCopy_2.Tag = "2"
        Me.lblWirelessCopy_2.Text = "结束信道"
        Me.lblWirelessCopy_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWirelessCopy_4
        '
        Me.cboWirelessCopy_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWirelessCopy_4.FormattingEnabled = True
        Me.cboWirelessCopy_4.Location = New System.Drawing.Point(234, 334)
        Me.cboWirelessCopy_4.Name = "cboWirelessCopy_4"
        Me.cboWirelessCopy_4.Size = New System.Drawing.Size(162, 20)
        Me.cboWirelessCopy_4.TabIndex = 104
        Me.cboWirelessCopy_4.Tag = "4"
        '
        'lblWirelessCopy_4
        '
        Me.lblWirelessCopy_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWirelessCopy_4.Location = New System.Drawing.Point(8, 334)
        Me.lblWirelessCopy_4.Name = "lblWirelessCopy_4"
        Me.lblWirelessCopy_4.Size = New System.Drawing.Size(220, 16)
        Me.lblWirelessCopy_4.TabIndex = 103
        Me.lblWirelessCopy_4.Tag = "4"
        Me.lblWirelessCopy_4.Text = "结束信道"
        Me.lblWirelessCopy_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWirelessCopy_3
        '
        Me.cboWirelessCopy_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWirelessCopy_3.FormattingEnabled = True
        Me.cboWirelessCopy_3.Location = New System.Drawing.Point(234, 304)
        Me.cboWirelessCopy_3.Name = "cboWirelessCopy_3"
        Me.cboWirelessCopy_3.Size = New System.Drawing.Size(162, 20)
        Me.cboWirelessCopy_3.TabIndex = 102
        Me.cboWirelessCopy_3.Tag = "3"
        '
        'lblWirelessCopy_3
        '
        Me.lblWirelessCopy_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWirelessCopy_3.Location = New System.Drawing.Point(8, 304)
        Me.lblWirelessCopy_3.Name = "lblWirelessCopy_3"
        Me.lblWirelessCopy_3.Size = New System.Drawing.Size(220, 16)
        Me.lblWirelessCopy_3.TabIndex = 101
        Me.lblWirelessCopy_3.Tag = "3"
        Me.lblWirelessCopy_3.Text = "开始信道"
        Me.lblWirelessCopy_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWirelessCopy_0
        '
        Me.txtWirelessCopy_0.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWirelessCopy_0.Location = New System.Drawing.Point(234, 50)
        Me.txtWirelessCopy_0.MaxLength = 4
        Me.txtWirelessCopy_0.Name = "txtWirelessCopy_0"
        Me.txtWirelessCopy_0.Size = New System.Drawing.Size(162, 21)
        Me.txtWirelessCopy_0.TabIndex = 106
        Me.txtWirelessCopy_0.Tag = "0"
        Me.txtWirelessCopy_0.Visible = False
        '
        'lblWirelessCopy_0
        '
        Me.lblWirelessCopy_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWirelessCopy_0.Location = New System.Drawing.Point(8, 51)
        Me.lblWirelessCopy_0.Name = "lblWirelessCopy_0"
        Me.lblWirelessCopy_0.Size = New System.Drawing.Size(219, 16)
        Me.lblWirelessCopy_0.TabIndex = 105
        Me.lblWirelessCopy_0.Tag = "0"
        Me.lblWirelessCopy_0.Text = "无线复制密码[0000-4095]"
        Me.lblWirelessCopy_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWirelessCopy_0.Visible = False
        '
        'chkWirelessCopy_0
        '
        Me.chkWirelessCopy_0.Location = New System.Drawing.Point(11, 81)
        Me.chkWirelessCopy_0.Name = "chkWirelessCopy_0"
        Me.chkWirelessCopy_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkWirelessCopy_0.Size = New System.Drawing.Size(235, 16)
        Me.chkWirelessCopy_0.TabIndex = 107
        Me.chkWirelessCopy_0.Tag = "0"
        Me.chkWirelessCopy_0.Text = "允许复制参数设置"
        Me.chkWirelessCopy_0.UseVisualStyleBackColor = True
        '
        'chkWirelessCopy_1
        '
        Me.chkWirelessCopy_1.Location = New System.Drawing.Point(12, 117)
        Me.chkWirelessCopy_1.Name = "chkWirelessCopy_1"
        Me.chkWirelessCopy_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkWirelessCopy_1.Size = New System.Drawing.Size(235, 16)
        Me.chkWirelessCopy_1.TabIndex = 108
        Me.chkWirelessCopy_1.Tag = "1"
        Me.chkWirelessCopy_1.Text = "允许复制信道组A"
        Me.chkWirelessCopy_1.UseVisualStyleBackColor = True
        '
        'chkWirelessCopy_2
        '
        Me.chkWirelessCopy_2.Location = New System.Drawing.Point(12, 153)
        Me.chkWirelessCopy_2.Name = "chkWirelessCopy_2"
        Me.chkWirelessCopy_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkWirelessCopy_2.Size = New System.Drawing.Size(235, 16)
        Me.chkWirelessCopy_2.TabIndex = 109
        Me.chkWirelessCopy_2.Tag = "2"
        Me.chkWirelessCopy_2.Text = "允许复制信道组B"
        Me.chkWirelessCopy_2.UseVisualStyleBackColor = True
        '
        'chkWirelessCopy_3
        '
        Me.chkWirelessCopy_3.Location = New System.Drawing.Point(16, 24)
        Me.chkWirelessCopy_3.Name = "chkWirelessCopy_3"
        Me.chkWirelessCopy_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkWirelessCopy_3.Size = New System.Drawing.Size(235, 16)
        Me.chkWirelessCopy_3.TabIndex = 110
        Me.chkWirelessCopy_3.Tag = "3"
        Me.chkWirelessCopy_3.Text = "允许无线复制功能"
        Me.chkWirelessCopy_3.UseVisualStyleBackColor = True
        '
        'grbWirelessCopy_0
        '
        Me.grbWirelessCopy_0.Controls.Add(Me.lblWirelessCopy_5)
        Me.grbWirelessCopy_0.Controls.Add(Me.cboWirelessCopy_5)
        Me.grbWirelessCopy_0.Controls.Add(Me.chkWirelessCopy_5)
        Me.grbWirelessCopy_0.Controls.Add(Me.chkWirelessCopy_4)
        Me.grbWirelessCopy_0.Controls.Add(Me.txtWirelessCopy_0)
        Me.grbWirelessCopy_0.Controls.Add(Me.lblWirelessCopy_1)
        Me.grbWirelessCopy_0.Controls.Add(Me.chkWirelessCopy_2)
        Me.grbWirelessCopy_0.Controls.Add(Me.cboWirelessCopy_1)
        Me.grbWirelessCopy_0.Controls.Add(Me.chkWirelessCopy_1)
        Me.grbWirelessCopy_0.Controls.Add(Me.lblWirelessCopy_2)
        Me.grbWirelessCopy_0.Controls.Add(Me.chkWirelessCopy_0)
        Me.grbWirelessCopy_0.Controls.Add(Me.cboWirelessCopy_2)
        Me.grbWirelessCopy_0.Controls.Add(Me.lblWirelessCopy_3)
        Me.grbWirelessCopy_0.Controls.Add(Me.lblWirelessCopy_0)
        Me.grbWirelessCopy_0.Controls.Add(Me.cboWirelessCopy_3)
        Me.grbWirelessCopy_0.Controls.Add(Me.cboWirelessCopy_4)
        Me.grbWirelessCopy_0.Controls.Add(Me.lblWirelessCopy_4)
        Me.grbWirelessCopy_0.Location = New System.Drawing.Point(4, 59)
        Me.grbWirelessCopy_0.Margin = New System.Windows.Forms.Padding(2)
        Me.grbWirelessCopy_0.Name = "grbWirelessCopy_0"
        Me.grbWirelessCopy_0.Padding = New System.Windows.Forms.Padding(2)
        Me.grbWirelessCopy_0.Size = New System.Drawing.Size(405, 177)
        Me.grbWirelessCopy_0.TabIndex = 111
        Me.grbWirelessCopy_0.TabStop = False
        Me.grbWirelessCopy_0.Tag = "0"
        '
        'lblWirelessCopy_5
        '
        Me.lblWirelessCopy_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWirelessCopy_5.Location = New System.Drawing.Point(8, 19)
        Me.lblWirelessCopy_5.Name = "lblWirelessCopy_5"
        Me.lblWirelessCopy_5.Size = New System.Drawing.Size(220, 16)
        Me.lblWirelessCopy_5.TabIndex = 112
        Me.lblWirelessCopy_5.Tag = "5"
        Me.lblWirelessCopy_5.Text = "无线复制的通信频率"
        Me.lblWirelessCopy_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWirelessCopy_5
        '
        Me.cboWirelessCopy_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWirelessCopy_5.FormattingEnabled = True
        Me.cboWirelessCopy_5.Items.AddRange(New Object() {"140.35000MHz", "240.35000MHz", "340.35000MHz", "440.35000MHz"})
        Me.cboWirelessCopy_5.Location = New System.Drawing.Point(234, 19)
        Me.cboWirelessCopy_5.Name = "cboWirelessCopy_5"
        Me.cboWirelessCopy_5.Size = New System.Drawing.Size(162, 20)
        Me.cboWirelessCopy_5.TabIndex = 113
        Me.cboWirelessCopy_5.Tag = "5"
        '
        'chkWirelessCopy_5
        '
        Me.chkWirelessCopy_5.Location = New System.Drawing.Point(11, 364)
        Me.chkWirelessCopy_5.Name = "chkWirelessCopy_5"
        Me.chkWirelessCopy_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkWirelessCopy_5.Size = New System.Drawing.Size(235, 16)
        Me.chkWirelessCopy_5.TabIndex = 111
        Me.chkWirelessCopy_5.Tag = "5"
        Me.chkWirelessCopy_5.Text = "VFO B信道"
        Me.chkWirelessCopy_5.UseVisualStyleBackColor = True
        '
        'chkWirelessCopy_4
        '
        Me.chkWirelessCopy_4.Location = New System.Drawing.Point(11, 254)
        Me.chkWirelessCopy_4.Name = "chkWirelessCopy_4"
        Me.chkWirelessCopy_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkWirelessCopy_4.Size = New System.Drawing.Size(235, 16)
        Me.chkWirelessCopy_4.TabIndex = 110
        Me.chkWirelessCopy_4.Tag = "4"
        Me.chkWirelessCopy_4.Text = "VFO A信道"
        Me.chkWirelessCopy_4.UseVisualStyleBackColor = True
        '
        'frmWirelessCopy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(955, 574)
        Me.Controls.Add(Me.grbWirelessCopy_0)
        Me.Controls.Add(Me.chkWirelessCopy_3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmWirelessCopy"
        Me.Text = "无线复制"
        Me.grbWirelessCopy_0.ResumeLayout(False)
        Me.grbWirelessCopy_0.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboWirelessCopy_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblWirelessCopy_1 As System.Windows.Forms.Label
    Friend WithEvents cboWirelessCopy_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblWirelessCopy_2 As System.Windows.Forms.Label
    Friend WithEvents cboWirelessCopy_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblWirelessCopy_4 As System.Windows.Forms.Label
    Friend WithEvents cboWirelessCopy_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblWirelessCopy_3 As System.Windows.Forms.Label
    Friend WithEvents txtWirelessCopy_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblWirelessCopy_0 As System.Windows.Forms.Label
    Friend WithEvents chkWirelessCopy_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkWirelessCopy_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkWirelessCopy_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkWirelessCopy_3 As System.Windows.Forms.CheckBox
    Friend WithEvents grbWirelessCopy_0 As System.Windows.Forms.GroupBox
    Friend WithEvents chkWirelessCopy_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkWirelessCopy_4 As System.Windows.Forms.CheckBox
    Friend WithEvents lblWirelessCopy_5 As System.Windows.Forms.Label
    Friend WithEvents cboWirelessCopy_5 As System.Windows.Forms.ComboBox
End Class
