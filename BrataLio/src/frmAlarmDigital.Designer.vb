<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarmDigital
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
        Me.lblAlarmDigital_0 = New System.Windows.Forms.Label()
        Me.cboAlarmDigital_0 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmDigital_1 = New System.Windows.Forms.Label()
        Me.cboAlarmDigital_1 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmDigital_4 = New System.Windows.Forms.Label()
        Me.cboAlarmDigital_4 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmDigital_5 = New System.Windows.Forms.Label()
        Me.cboAlarmDigital_5 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmDigital_6 = New System.Windows.Forms.Label()
        Me.cboAlarmDigital_6 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmDigital_7 = New System.Windows.Forms.Label()
        Me.cboAlarmDigital_7 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmDigital_8 = New System.Windows.Forms.Label()
        Me.cboAlarmDigital_8 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmDigital_9 = New System.Windows.Forms.Label()
        Me.cboAlarmDigital_9 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmDigital_2 = New System.Windows.Forms.Label()
        Me.chkAlarmDigital_0 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblAlarmDigital_0
        '
        Me.lblAlarmDigital_0.Location = New System.Drawing.Point(12, 15)
        Me.lblAlarmDigital_0.Name = "lblAlarmDigital_0"
        Me.lblAlarmDigital_0.Size = New System.Drawing.Size(150, 20)
        Me.lblAlarmDigital_0.TabIndex = 0
        Me.lblAlarmDigital_0.Tag = "0"
        Me.lblAlarmDigital_0.Text = "lblAlarmDigital_0"
        '
        'cboAlarmDigital_0
        '
        Me.cboAlarmDigital_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmDigital_0.FormattingEnabled = True
        Me.cboAlarmDigital_0.Location = New System.Drawing.Point(168, 12)
        Me.cboAlarmDigital_0.Name = "cboAlarmDigital_0"
        Me.cboAlarmDigital_0.Size = New System.Drawing.Size(160, 20)
        Me.cboAlarmDigital_0.TabIndex = 1
        Me.cboAlarmDigital_0.Tag = "0"
        '
        'lblAlarmDigital_1
        '
        Me.lblAlarmDigital_1.Location = New System.Drawing.Point(12, 45)
        Me.lblAlarmDigital_1.Name = "lblAlarmDigital_1"
        Me.lblAlarmDigital_1.Size = New System.Drawing.Size(150, 20)
        Me.lblAlarmDigital_1.TabIndex = 2
        Me.lblAlarmDigital_1.Tag = "1"
        Me.lblAlarmDigital_1.Text = "lblAlarmDigital_1"
        '
        'cboAlarmDigital_1
        '
        Me.cboAlarmDigital_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmDigital_1.FormattingEnabled = True
        Me.cboAlarmDigital_1.Location = New System.Drawing.Point(168, 42)
        Me.cboAlarmDigital_1.Name = "cboAlarmDigital_1"
        Me.cboAlarmDigital_1.Size = New System.Drawing.Size(160, 20)
        Me.cboAlarmDigital_1.TabIndex = 3
        Me.cboAlarmDigital_1.Tag = "1"
        '
        'lblAlarmDigital_4
        '
        Me.lblAlarmDigital_4.Location = New System.Drawing.Point(12, 75)
        Me.lblAlarmDigital_4.Name = "lblAlarmDigital_4"
        Me.lblAlarmDigital_4.Size = New System.Drawing.Size(150, 20)
        Me.lblAlarmDigital_4.TabIndex = 4
        Me.lblAlarmDigital_4.Tag = "4"
        Me.lblAlarmDigital_4.Text = "lblAlarmDigital_4"
        '
        'cboAlarmDigital_4
        '
        Me.cboAlarmDigital_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmDigital_4.FormattingEnabled = True
        Me.cboAlarmDigital_4.Location = New System.Drawing.Point(168, 72)
        Me.cboAlarmDigital_4.Name = "cboAlarmDigital_4"
        Me.cboAlarmDigital_4.Size = New System.Drawing.Size(160, 20)
        Me.cboAlarmDigital_4.TabIndex = 5
        Me.cboAlarmDigital_4.Tag = "4"
        '
        'lblAlarmDigital_5
        '
        Me.lblAlarmDigital_5.Location = New System.Drawing.Point(12, 105)
        Me.lblAlarmDigital_5.Name = "lblAlarmDigital_5"
        Me.lblAlarmDigital_5.Size = New System.Drawing.Size(150, 20)
        Me.lblAlarmDigital_5.TabIndex = 6
        Me.lblAlarmDigital_5.Tag = "5"
        Me.lblAlarmDigital_5.Text = "lblAlarmDigital_5"
        '
        'cboAlarmDigital_5
        '
        Me.cboAlarmDigital_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmDigital_5.FormattingEnabled = True
        Me.cboAlarmDigital_5.Location = New System.Drawing.Point(168, 102)
        Me.cboAlarmDigital_5.Name = "cboAlarmDigital_5"
        Me.cboAlarmDigital_5.Size = New System.Drawing.Size(160, 20)
        Me.cboAlarmDigital_5.TabIndex = 7
        Me.cboAlarmDigital_5.Tag = "5"
        '
        'lblAlarmDigital_6
        '
        Me.lblAlarmDigital_6.Location = New System.Drawing.Point(12, 135)
        Me.lblAlarmDigital_6.Name = "lblAlarmDigital_6"
        Me.lblAlarmDigital_6.Size = New System.Drawing.Size(150, 20)
        Me.lblAlarmDigital_6.TabIndex = 8
        Me.lblAlarmDigital_6.Tag = "6"
        Me.lblAlarmDigital_6.Text = "lblAlarmDigital_6"
        '
        'cboAlarmDigital_6
        '
        Me.cboAlarmDigital_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmDigital_6.FormattingEnabled = True
        Me.cboAlarmDigital_6.Location = New System.Drawing.Point(168, 132)
        Me.cboAlarmDigital_6.Name = "cboAlarmDigital_6"
        Me.cboAlarmDigital_6.Size = New System.Drawing.Size(160, 20)
        Me.cboAlarmDigital_6.TabIndex = 9
        Me.cboAlarmDigital_6.Tag = "6"
        '
        'lblAlarmDigital_7
        '
        Me.lblAlarmDigital_7.Location = New System.Drawing.Point(12, 165)
        Me.lblAlarmDigital_7.Name = "lblAlarmDigital_7"
        Me.lblAlarmDigital_7.Size = New System.Drawing.Size(150, 20)
        Me.lblAlarmDigital_7.TabIndex = 10
        Me.lblAlarmDigital_7.Tag = "7"
        Me.lblAlarmDigital_7.Text = "lblAlarmDigital_7"
        '
        'cboAlarmDigital_7
        '
        Me.cboAlarmDigital_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmDigital_7.FormattingEnabled = True
        Me.cboAlarmDigital_7.Location = New System.Drawing.Point(168, 162)
        Me.cboAlarmDigital_7.Name = "cboAlarmDigital_7"
        Me.cboAlarmDigital_7.Size = New System.Drawing.Size(160, 20)
        Me.cboAlarmDigital_7.TabIndex = 11
        Me.cboAlarmDigital_7.Tag = "7"
        '
        'lblAlarmDigital_8
        '
        Me.lblAlarmDigital_8.Location = New System.Drawing.Point(12, 195)
        Me.lblAlarmDigital_8.Name = "lblAlarmDigital_8"
        Me.lblAlarmDigital_8.Size = New System.Drawing.Size(150, 20)
        Me.lblAlarmDigital_8.TabIndex = 12
        Me.lblAlarmDigital_8.Tag = "8"
        Me.lblAlarmDigital_8.Text = "lblAlarmDigital_8"
        '
        'cboAlarmDigital_8
        '
        Me.cboAlarmDigital_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmDigital_8.FormattingEnabled = True
        Me.cboAlarmDigital_8.Location = New System.Drawing.Point(168, 192)
        Me.cboAlarmDigital_8.Name = "cboAlarmDigital_8"
        Me.cboAlarmDigital_8.Size = New System.Drawing.Size(160, 20)
        Me.cboAlarmDigital_8.TabIndex = 13
        Me.cboAlarmDigital_8.Tag = "8"
        '
        'lblAlarmDigital_9
        '
        Me.lblAlarmDigital_9.Location = New System.Drawing.Point(12, 225)
        Me.lblAlarmDigital_9.Name = "lblAlarmDigital_9"
        Me.lblAlarmDigital_9.Size = New System.Drawing.Size(150, 20)
        Me.lblAlarmDigital_9.TabIndex = 14
        Me.lblAlarmDigital_9.Tag = "9"
        Me.lblAlarmDigital_9.Text = "lblAlarmDigital_9"
        '
        'cboAlarmDigital_9
        '
        Me.cboAlarmDigital_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmDigital_9.FormattingEnabled = True
        Me.cboAlarmDigital_9.Location = New System.Drawing.Point(168, 222)
        Me.cboAlarmDigital_9.Name = "cboAlarmDigital_9"
        Me.cboAlarmDigital_9.Size = New System.Drawing.Size(160, 20)
        Me.cboAlarmDigital_9.TabIndex = 15
        Me.cboAlarmDigital_9.Tag = "9"
        '
        'lblAlarmDigital_2
        '
        Me.lblAlarmDigital_2.Location = New System.Drawing.Point(12, 255)
        Me.lblAlarmDigital_2.Name = "lblAlarmDigital_2"
        Me.lblAlarmDigital_2.Size = New System.Drawing.Size(310, 20)
        Me.lblAlarmDigital_2.TabIndex = 16
        Me.lblAlarmDigital_2.Tag = "2"
        Me.lblAlarmDigital_2.Text = "lblAlarmDigital_2"
        '
        'chkAlarmDigital_0
        '
        Me.chkAlarmDigital_0.Location = New System.Drawing.Point(12, 285)
        Me.chkAlarmDigital_0.Name = "chkAlarmDigital_0"
        Me.chkAlarmDigital_0.Size = New System.Drawing.Size(310, 20)
        Me.chkAlarmDigital_0.TabIndex = 17
        Me.chkAlarmDigital_0.Tag = "0"
        Me.chkAlarmDigital_0.Text = "chkAlarmDigital_0"
        Me.chkAlarmDigital_0.UseVisualStyleBackColor = True
        '
        'frmAlarmDigital
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 324)
        Me.Controls.Add(Me.chkAlarmDigital_0)
        Me.Controls.Add(Me.lblAlarmDigital_2)
        Me.Controls.Add(Me.cboAlarmDigital_9)
        Me.Controls.Add(Me.lblAlarmDigital_9)
        Me.Controls.Add(Me.cboAlarmDigital_8)
        Me.Controls.Add(Me.lblAlarmDigital_8)
        Me.Controls.Add(Me.cboAlarmDigital_7)
        Me.Controls.Add(Me.lblAlarmDigital_7)
        Me.Controls.Add(Me.cboAlarmDigital_6)
        Me.Controls.Add(Me.lblAlarmDigital_6)
        Me.Controls.Add(Me.cboAlarmDigital_5)
        Me.Controls.Add(Me.lblAlarmDigital_5)
        Me.Controls.Add(Me.cboAlarmDigital_4)
        Me.Controls.Add(Me.lblAlarmDigital_4)
        Me.Controls.Add(Me.cboAlarmDigital_1)
        Me.Controls.Add(Me.lblAlarmDigital_1)
        Me.Controls.Add(Me.cboAlarmDigital_0)
        Me.Controls.Add(Me.lblAlarmDigital_0)
        Me.Name = "frmAlarmDigital"
        Me.Text = "frmAlarmDigital"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAlarmDigital_0 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmDigital_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmDigital_1 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmDigital_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmDigital_4 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmDigital_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmDigital_5 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmDigital_5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmDigital_6 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmDigital_6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmDigital_7 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmDigital_7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmDigital_8 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmDigital_8 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmDigital_9 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmDigital_9 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmDigital_2 As System.Windows.Forms.Label
    Friend WithEvents chkAlarmDigital_0 As System.Windows.Forms.CheckBox
End Class
