<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarmAnalog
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
        Me.lblAlarmAnalog_0 = New System.Windows.Forms.Label()
        Me.cboAlarmAnalog_0 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmAnalog_2 = New System.Windows.Forms.Label()
        Me.cboAlarmAnalog_2 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmAnalog_3 = New System.Windows.Forms.Label()
        Me.cboAlarmAnalog_3 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmAnalog_4 = New System.Windows.Forms.Label()
        Me.cboAlarmAnalog_4 = New System.Windows.Forms.ComboBox()
        Me.lblAlarmAnalog_1 = New System.Windows.Forms.Label()
        Me.chkAlarmAnalog_0 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblAlarmAnalog_0
        '
        Me.lblAlarmAnalog_0.Location = New System.Drawing.Point(12, 15)
        Me.lblAlarmAnalog_0.Name = "lblAlarmAnalog_0"
        Me.lblAlarmAnalog_0.Size = New System.Drawing.Size(150, 20)
        Me.lblAlarmAnalog_0.TabIndex = 0
        Me.lblAlarmAnalog_0.Tag = "0"
        Me.lblAlarmAnalog_0.Text = "lblAlarmAnalog_0"
        '
        'cboAlarmAnalog_0
        '
        Me.cboAlarmAnalog_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmAnalog_0.FormattingEnabled = True
        Me.cboAlarmAnalog_0.Location = New System.Drawing.Point(168, 12)
        Me.cboAlarmAnalog_0.Name = "cboAlarmAnalog_0"
        Me.cboAlarmAnalog_0.Size = New System.Drawing.Size(160, 20)
        Me.cboAlarmAnalog_0.TabIndex = 1
        Me.cboAlarmAnalog_0.Tag = "0"
        '
        'lblAlarmAnalog_2
        '
        Me.lblAlarmAnalog_2.Location = New System.Drawing.Point(12, 45)
        Me.lblAlarmAnalog_2.Name = "lblAlarmAnalog_2"
        Me.lblAlarmAnalog_2.Size = New System.Drawing.Size(150, 20)
        Me.lblAlarmAnalog_2.TabIndex = 2
        Me.lblAlarmAnalog_2.Tag = "2"
        Me.lblAlarmAnalog_2.Text = "lblAlarmAnalog_2"
        '
        'cboAlarmAnalog_2
        '
        Me.cboAlarmAnalog_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmAnalog_2.FormattingEnabled = True
        Me.cboAlarmAnalog_2.Location = New System.Drawing.Point(168, 42)
        Me.cboAlarmAnalog_2.Name = "cboAlarmAnalog_2"
        Me.cboAlarmAnalog_2.Size = New System.Drawing.Size(160, 20)
        Me.cboAlarmAnalog_2.TabIndex = 3
        Me.cboAlarmAnalog_2.Tag = "2"
        '
        'lblAlarmAnalog_3
        '
        Me.lblAlarmAnalog_3.Location = New System.Drawing.Point(12, 75)
        Me.lblAlarmAnalog_3.Name = "lblAlarmAnalog_3"
        Me.lblAlarmAnalog_3.Size = New System.Drawing.Size(150, 20)
        Me.lblAlarmAnalog_3.TabIndex = 4
        Me.lblAlarmAnalog_3.Tag = "3"
        Me.lblAlarmAnalog_3.Text = "lblAlarmAnalog_3"
        '
        'cboAlarmAnalog_3
        '
        Me.cboAlarmAnalog_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmAnalog_3.FormattingEnabled = True
        Me.cboAlarmAnalog_3.Location = New System.Drawing.Point(168, 72)
        Me.cboAlarmAnalog_3.Name = "cboAlarmAnalog_3"
        Me.cboAlarmAnalog_3.Size = New System.Drawing.Size(160, 20)
        Me.cboAlarmAnalog_3.TabIndex = 5
        Me.cboAlarmAnalog_3.Tag = "3"
        '
        'lblAlarmAnalog_4
        '
        Me.lblAlarmAnalog_4.Location = New System.Drawing.Point(12, 105)
        Me.lblAlarmAnalog_4.Name = "lblAlarmAnalog_4"
        Me.lblAlarmAnalog_4.Size = New System.Drawing.Size(150, 20)
        Me.lblAlarmAnalog_4.TabIndex = 6
        Me.lblAlarmAnalog_4.Tag = "4"
        Me.lblAlarmAnalog_4.Text = "lblAlarmAnalog_4"
        '
        'cboAlarmAnalog_4
        '
        Me.cboAlarmAnalog_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmAnalog_4.FormattingEnabled = True
        Me.cboAlarmAnalog_4.Location = New System.Drawing.Point(168, 102)
        Me.cboAlarmAnalog_4.Name = "cboAlarmAnalog_4"
        Me.cboAlarmAnalog_4.Size = New System.Drawing.Size(160, 20)
        Me.cboAlarmAnalog_4.TabIndex = 7
        Me.cboAlarmAnalog_4.Tag = "4"
        '
        'lblAlarmAnalog_1
        '
        Me.lblAlarmAnalog_1.Location = New System.Drawing.Point(12, 135)
        Me.lblAlarmAnalog_1.Name = "lblAlarmAnalog_1"
        Me.lblAlarmAnalog_1.Size = New System.Drawing.Size(310, 20)
        Me.lblAlarmAnalog_1.TabIndex = 8
        Me.lblAlarmAnalog_1.Tag = "1"
        Me.lblAlarmAnalog_1.Text = "lblAlarmAnalog_1"
        '
        'chkAlarmAnalog_0
        '
        Me.chkAlarmAnalog_0.Location = New System.Drawing.Point(12, 165)
        Me.chkAlarmAnalog_0.Name = "chkAlarmAnalog_0"
        Me.chkAlarmAnalog_0.Size = New System.Drawing.Size(310, 20)
        Me.chkAlarmAnalog_0.TabIndex = 9
        Me.chkAlarmAnalog_0.Tag = "0"
        Me.chkAlarmAnalog_0.Text = "chkAlarmAnalog_0"
        Me.chkAlarmAnalog_0.UseVisualStyleBackColor = True
        '
        'frmAlarmAnalog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 204)
        Me.Controls.Add(Me.chkAlarmAnalog_0)
        Me.Controls.Add(Me.lblAlarmAnalog_1)
        Me.Controls.Add(Me.cboAlarmAnalog_4)
        Me.Controls.Add(Me.lblAlarmAnalog_4)
        Me.Controls.Add(Me.cboAlarmAnalog_3)
        Me.Controls.Add(Me.lblAlarmAnalog_3)
        Me.Controls.Add(Me.cboAlarmAnalog_2)
        Me.Controls.Add(Me.lblAlarmAnalog_2)
        Me.Controls.Add(Me.cboAlarmAnalog_0)
        Me.Controls.Add(Me.lblAlarmAnalog_0)
        Me.Name = "frmAlarmAnalog"
        Me.Text = "frmAlarmAnalog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAlarmAnalog_0 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmAnalog_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmAnalog_2 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmAnalog_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmAnalog_3 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmAnalog_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmAnalog_4 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmAnalog_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmAnalog_1 As System.Windows.Forms.Label
    Friend WithEvents chkAlarmAnalog_0 As System.Windows.Forms.CheckBox
End Class
