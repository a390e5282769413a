<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScan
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
        Me.lblScan_1 = New System.Windows.Forms.Label()
        Me.cboScan_1 = New System.Windows.Forms.ComboBox()
        Me.lblScan_2 = New System.Windows.Forms.Label()
        Me.cboScan_2 = New System.Windows.Forms.ComboBox()
        Me.lblScan_5 = New System.Windows.Forms.Label()
        Me.cboScan_5 = New System.Windows.Forms.ComboBox()
        Me.lblScan_6 = New System.Windows.Forms.Label()
        Me.cboScan_6 = New System.Windows.Forms.ComboBox()
        Me.lblScan_12 = New System.Windows.Forms.Label()
        Me.cboScan_12 = New System.Windows.Forms.ComboBox()
        Me.lblScan_13 = New System.Windows.Forms.Label()
        Me.cboScan_13 = New System.Windows.Forms.ComboBox()
        Me.lblScan_0 = New System.Windows.Forms.Label()
        Me.lblScan_3 = New System.Windows.Forms.Label()
        Me.lblScan_4 = New System.Windows.Forms.Label()
        Me.lblScan_7 = New System.Windows.Forms.Label()
        Me.lblScan_8 = New System.Windows.Forms.Label()
        Me.lblScan_9 = New System.Windows.Forms.Label()
        Me.lblScan_11 = New System.Windows.Forms.Label()
        Me.chkScan_0 = New System.Windows.Forms.CheckBox()
        Me.chkScan_1 = New System.Windows.Forms.CheckBox()
        Me.chkScan_2 = New System.Windows.Forms.CheckBox()
        Me.chkScan_3 = New System.Windows.Forms.CheckBox()
        Me.chkScan_4 = New System.Windows.Forms.CheckBox()
        Me.chkScan_5 = New System.Windows.Forms.CheckBox()
        Me.btnScan_6 = New System.Windows.Forms.Button()
        Me.btnScan_7 = New System.Windows.Forms.Button()
        Me.grbScan_1 = New System.Windows.Forms.GroupBox()
        Me.SuspendLayout()
        '
        'lblScan_1
        '
        Me.lblScan_1.Location = New System.Drawing.Point(12, 15)
        Me.lblScan_1.Name = "lblScan_1"
        Me.lblScan_1.Size = New System.Drawing.Size(150, 20)
        Me.lblScan_1.TabIndex = 0
        Me.lblScan_1.Tag = "1"
        Me.lblScan_1.Text = "lblScan_1"
        '
        'cboScan_1
        '
        Me.cboScan_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScan_1.FormattingEnabled = True
        Me.cboScan_1.Location = New System.Drawing.Point(168, 12)
        Me.cboScan_1.Name = "cboScan_1"
        Me.cboScan_1.Size = New System.Drawing.Size(160, 20)
        Me.cboScan_1.TabIndex = 1
        Me.cboScan_1.Tag = "1"
        '
        'lblScan_2
        '
        Me.lblScan_2.Location = New System.Drawing.Point(342, 15)
        Me.lblScan_2.Name = "lblScan_2"
        Me.lblScan_2.Size = New System.Drawing.Size(150, 20)
        Me.lblScan_2.TabIndex = 2
        Me.lblScan_2.Tag = "2"
        Me.lblScan_2.Text = "lblScan_2"
        '
        'cboScan_2
        '
        Me.cboScan_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScan_2.FormattingEnabled = True
        Me.cboScan_2.Location = New System.Drawing.Point(498, 12)
        Me.cboScan_2.Name = "cboScan_2"
        Me.cboScan_2.Size = New System.Drawing.Size(160, 20)
        Me.cboScan_2.TabIndex = 3
        Me.cboScan_2.Tag = "2"
        '
        'lblScan_5
        '
        Me.lblScan_5.Location = New System.Drawing.Point(12, 45)
        Me.lblScan_5.Name = "lblScan_5"
        Me.lblScan_5.Size = New System.Drawing.Size(150, 20)
        Me.lblScan_5.TabIndex = 4
        Me.lblScan_5.Tag = "5"
        Me.lblScan_5.Text = "lblScan_5"
        '
        'cboScan_5
        '
        Me.cboScan_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScan_5.FormattingEnabled = True
        Me.cboScan_5.Location = New System.Drawing.Point(168, 42)
        Me.cboScan_5.Name = "cboScan_5"
        Me.cboScan_5.Size = New System.Drawing.Size(160, 20)
        Me.cboScan_5.TabIndex = 5
        Me.cboScan_5.Tag = "5"
        '
        'lblScan_6
        '
        Me.lblScan_6.Location = New System.Drawing.Point(342, 45)
        Me.lblScan_6.Name = "lblScan_6"
        Me.lblScan_6.Size = New System.Drawing.Size(150, 20)
        Me.lblScan_6.TabIndex = 6
        Me.lblScan_6.Tag = "6"
        Me.lblScan_6.Text = "lblScan_6"
        '
        'cboScan_6
        '
        Me.cboScan_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScan_6.FormattingEnabled = True
        Me.cboScan_6.Location = New System.Drawing.Point(498, 42)
        Me.cboScan_6.Name = "cboScan_6"
        Me.cboScan_6.Size = New System.Drawing.Size(160, 20)
        Me.cboScan_6.TabIndex = 7
        Me.cboScan_6.Tag = "6"
        '
        'lblScan_12
        '
        Me.lblScan_12.Location = New System.Drawing.Point(12, 75)
        Me.lblScan_12.Name = "lblScan_12"
        Me.lblScan_12.Size = New System.Drawing.Size(150, 20)
        Me.lblScan_12.TabIndex = 8
        Me.lblScan_12.Tag = "12"
        Me.lblScan_12.Text = "lblScan_12"
        '
        'cboScan_12
        '
        Me.cboScan_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScan_12.FormattingEnabled = True
        Me.cboScan_12.Location = New System.Drawing.Point(168, 72)
        Me.cboScan_12.Name = "cboScan_12"
        Me.cboScan_12.Size = New System.Drawing.Size(160, 20)
        Me.cboScan_12.TabIndex = 9
        Me.cboScan_12.Tag = "12"
        '
        'lblScan_13
        '
        Me.lblScan_13.Location = New System.Drawing.Point(342, 75)
        Me.lblScan_13.Name = "lblScan_13"
        Me.lblScan_13.Size = New System.Drawing.Size(150, 20)
        Me.lblScan_13.TabIndex = 10
        Me.lblScan_13.Tag = "13"
        Me.lblScan_13.Text = "lblScan_13"
        '
        'cboScan_13
        '
        Me.cboScan_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScan_13.FormattingEnabled = True
        Me.cboScan_13.Location = New System.Drawing.Point(498, 72)
        Me.cboScan_13.Name = "cboScan_13"
        Me.cboScan_13.Size = New System.Drawing.Size(160, 20)
        Me.cboScan_13.TabIndex = 11
        Me.cboScan_13.Tag = "13"
        '
        'lblScan_0
        '
        Me.lblScan_0.Location = New System.Drawing.Point(12, 105)
        Me.lblScan_0.Name = "lblScan_0"
        Me.lblScan_0.Size = New System.Drawing.Size(310, 20)
        Me.lblScan_0.TabIndex = 12
        Me.lblScan_0.Tag = "0"
        Me.lblScan_0.Text = "lblScan_0"
        '
        'lblScan_3
        '
        Me.lblScan_3.Location = New System.Drawing.Point(342, 105)
        Me.lblScan_3.Name = "lblScan_3"
        Me.lblScan_3.Size = New System.Drawing.Size(310, 20)
        Me.lblScan_3.TabIndex = 13
        Me.lblScan_3.Tag = "3"
        Me.lblScan_3.Text = "lblScan_3"
        '
        'lblScan_4
        '
        Me.lblScan_4.Location = New System.Drawing.Point(12, 135)
        Me.lblScan_4.Name = "lblScan_4"
        Me.lblScan_4.Size = New System.Drawing.Size(310, 20)
        Me.lblScan_4.TabIndex = 14
        Me.lblScan_4.Tag = "4"
        Me.lblScan_4.Text = "lblScan_4"
        '
        'lblScan_7
        '
        Me.lblScan_7.Location = New System.Drawing.Point(342, 135)
        Me.lblScan_7.Name = "lblScan_7"
        Me.lblScan_7.Size = New System.Drawing.Size(310, 20)
        Me.lblScan_7.TabIndex = 15
        Me.lblScan_7.Tag = "7"
        Me.lblScan_7.Text = "lblScan_7"
        '
        'lblScan_8
        '
        Me.lblScan_8.Location = New System.Drawing.Point(12, 165)
        Me.lblScan_8.Name = "lblScan_8"
        Me.lblScan_8.Size = New System.Drawing.Size(310, 20)
        Me.lblScan_8.TabIndex = 16
        Me.lblScan_8.Tag = "8"
        Me.lblScan_8.Text = "lblScan_8"
        '
        'lblScan_9
        '
        Me.lblScan_9.Location = New System.Drawing.Point(342, 165)
        Me.lblScan_9.Name = "lblScan_9"
        Me.lblScan_9.Size = New System.Drawing.Size(310, 20)
        Me.lblScan_9.TabIndex = 17
        Me.lblScan_9.Tag = "9"
        Me.lblScan_9.Text = "lblScan_9"
        '
        'lblScan_11
        '
        Me.lblScan_11.Location = New System.Drawing.Point(12, 195)
        Me.lblScan_11.Name = "lblScan_11"
        Me.lblScan_11.Size = New System.Drawing.Size(310, 20)
        Me.lblScan_11.TabIndex = 18
        Me.lblScan_11.Tag = "11"
        Me.lblScan_11.Text = "lblScan_11"
        '
        'chkScan_0
        '
        Me.chkScan_0.Location = New System.Drawing.Point(12, 225)
        Me.chkScan_0.Name = "chkScan_0"
        Me.chkScan_0.Size = New System.Drawing.Size(310, 20)
        Me.chkScan_0.TabIndex = 19
        Me.chkScan_0.Tag = "0"
        Me.chkScan_0.Text = "chkScan_0"
        Me.chkScan_0.UseVisualStyleBackColor = True
        '
        'chkScan_1
        '
        Me.chkScan_1.Location = New System.Drawing.Point(342, 225)
        Me.chkScan_1.Name = "chkScan_1"
        Me.chkScan_1.Size = New System.Drawing.Size(310, 20)
        Me.chkScan_1.TabIndex = 20
        Me.chkScan_1.Tag = "1"
        Me.chkScan_1.Text = "chkScan_1"
        Me.chkScan_1.UseVisualStyleBackColor = True
        '
        'chkScan_2
        '
        Me.chkScan_2.Location = New System.Drawing.Point(12, 255)
        Me.chkScan_2.Name = "chkScan_2"
        Me.chkScan_2.Size = New System.Drawing.Size(310, 20)
        Me.chkScan_2.TabIndex = 21
        Me.chkScan_2.Tag = "2"
        Me.chkScan_2.Text = "chkScan_2"
        Me.chkScan_2.UseVisualStyleBackColor = True
        '
        'chkScan_3
        '
        Me.chkScan_3.Location = New System.Drawing.Point(342, 255)
        Me.chkScan_3.Name = "chkScan_3"
        Me.chkScan_3.Size = New System.Drawing.Size(310, 20)
        Me.chkScan_3.TabIndex = 22
        Me.chkScan_3.Tag = "3"
        Me.chkScan_3.Text = "chkScan_3"
        Me.chkScan_3.UseVisualStyleBackColor = True
        '
        'chkScan_4
        '
        Me.chkScan_4.Location = New System.Drawing.Point(12, 285)
        Me.chkScan_4.Name = "chkScan_4"
        Me.chkScan_4.Size = New System.Drawing.Size(310, 20)
        Me.chkScan_4.TabIndex = 23
        Me.chkScan_4.Tag = "4"
        Me.chkScan_4.Text = "chkScan_4"
        Me.chkScan_4.UseVisualStyleBackColor = True
        '
        'chkScan_5
        '
        Me.chkScan_5.Location = New System.Drawing.Point(342, 285)
        Me.chkScan_5.Name = "chkScan_5"
        Me.chkScan_5.Size = New System.Drawing.Size(310, 20)
        Me.chkScan_5.TabIndex = 24
        Me.chkScan_5.Tag = "5"
        Me.chkScan_5.Text = "chkScan_5"
        Me.chkScan_5.UseVisualStyleBackColor = True
        '
        'btnScan_6
        '
        Me.btnScan_6.Location = New System.Drawing.Point(12, 312)
        Me.btnScan_6.Name = "btnScan_6"
        Me.btnScan_6.Size = New System.Drawing.Size(150, 28)
        Me.btnScan_6.TabIndex = 25
        Me.btnScan_6.Tag = "6"
        Me.btnScan_6.Text = "btnScan_6"
        Me.btnScan_6.UseVisualStyleBackColor = True
        '
        'btnScan_7
        '
        Me.btnScan_7.Location = New System.Drawing.Point(342, 312)
        Me.btnScan_7.Name = "btnScan_7"
        Me.btnScan_7.Size = New System.Drawing.Size(150, 28)
        Me.btnScan_7.TabIndex = 26
        Me.btnScan_7.Tag = "7"
        Me.btnScan_7.Text = "btnScan_7"
        Me.btnScan_7.UseVisualStyleBackColor = True
        '
        'grbScan_1
        '
        Me.grbScan_1.Location = New System.Drawing.Point(12, 348)
        Me.grbScan_1.Name = "grbScan_1"
        Me.grbScan_1.Size = New System.Drawing.Size(320, 50)
        Me.grbScan_1.TabIndex = 27
        Me.grbScan_1.TabStop = False
        Me.grbScan_1.Tag = "1"
        Me.grbScan_1.Text = "grbScan_1"
        '
        'frmScan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 412)
        Me.Controls.Add(Me.grbScan_1)
        Me.Controls.Add(Me.btnScan_7)
        Me.Controls.Add(Me.btnScan_6)
        Me.Controls.Add(Me.chkScan_5)
        Me.Controls.Add(Me.chkScan_4)
        Me.Controls.Add(Me.chkScan_3)
        Me.Controls.Add(Me.chkScan_2)
        Me.Controls.Add(Me.chkScan_1)
        Me.Controls.Add(Me.chkScan_0)
        Me.Controls.Add(Me.lblScan_11)
        Me.Controls.Add(Me.lblScan_9)
        Me.Controls.Add(Me.lblScan_8)
        Me.Controls.Add(Me.lblScan_7)
        Me.Controls.Add(Me.lblScan_4)
        Me.Controls.Add(Me.lblScan_3)
        Me.Controls.Add(Me.lblScan_0)
        Me.Controls.Add(Me.cboScan_13)
        Me.Controls.Add(Me.lblScan_13)
        Me.Controls.Add(Me.cboScan_12)
        Me.Controls.Add(Me.lblScan_12)
        Me.Controls.Add(Me.cboScan_6)
        Me.Controls.Add(Me.lblScan_6)
        Me.Controls.Add(Me.cboScan_5)
        Me.Controls.Add(Me.lblScan_5)
        Me.Controls.Add(Me.cboScan_2)
        Me.Controls.Add(Me.lblScan_2)
        Me.Controls.Add(Me.cboScan_1)
        Me.Controls.Add(Me.lblScan_1)
        Me.Name = "frmScan"
        Me.Text = "frmScan"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblScan_1 As System.Windows.Forms.Label
    Friend WithEvents cboScan_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblScan_2 As System.Windows.Forms.Label
    Friend WithEvents cboScan_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblScan_5 As System.Windows.Forms.Label
    Friend WithEvents cboScan_5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblScan_6 As System.Windows.Forms.Label
    Friend WithEvents cboScan_6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblScan_12 As System.Windows.Forms.Label
    Friend WithEvents cboScan_12 As System.Windows.Forms.ComboBox
    Friend WithEvents lblScan_13 As System.Windows.Forms.Label
    Friend WithEvents cboScan_13 As System.Windows.Forms.ComboBox
    Friend WithEvents lblScan_0 As System.Windows.Forms.Label
    Friend WithEvents lblScan_3 As System.Windows.Forms.Label
    Friend WithEvents lblScan_4 As System.Windows.Forms.Label
    Friend WithEvents lblScan_7 As System.Windows.Forms.Label
    Friend WithEvents lblScan_8 As System.Windows.Forms.Label
    Friend WithEvents lblScan_9 As System.Windows.Forms.Label
    Friend WithEvents lblScan_11 As System.Windows.Forms.Label
    Friend WithEvents chkScan_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkScan_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkScan_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkScan_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkScan_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkScan_5 As System.Windows.Forms.CheckBox
    Friend WithEvents btnScan_6 As System.Windows.Forms.Button
    Friend WithEvents btnScan_7 As System.Windows.Forms.Button
    Friend WithEvents grbScan_1 As System.Windows.Forms.GroupBox
End Class
