<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelCallDec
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
        Me.lblSelCallDec_0 = New System.Windows.Forms.Label()
        Me.cboSelCallDec_0 = New System.Windows.Forms.ComboBox()
        Me.lblSelCallDec_1 = New System.Windows.Forms.Label()
        Me.cboSelCallDec_1 = New System.Windows.Forms.ComboBox()
        Me.lblSelCallDec_2 = New System.Windows.Forms.Label()
        Me.txtSelCallDec_2 = New System.Windows.Forms.TextBox()
        Me.lblSelCallDec_4 = New System.Windows.Forms.Label()
        Me.cboSelCallDec_4 = New System.Windows.Forms.ComboBox()
        Me.txtSelCallDec_0 = New System.Windows.Forms.TextBox()
        Me.txtSelCallDec_1 = New System.Windows.Forms.TextBox()
        Me.cboSelCallDec_3 = New System.Windows.Forms.ComboBox()
        Me.lblSelCallDec_5 = New System.Windows.Forms.Label()
        Me.lblSelCallDec_6 = New System.Windows.Forms.Label()
        Me.lblSelCallDec_7 = New System.Windows.Forms.Label()
        Me.lblSelCallDec_8 = New System.Windows.Forms.Label()
        Me.lblSelCallDec_9 = New System.Windows.Forms.Label()
        Me.grbSelCallDec_1 = New System.Windows.Forms.GroupBox()
        Me.SuspendLayout()
        '
        'lblSelCallDec_0
        '
        Me.lblSelCallDec_0.Location = New System.Drawing.Point(12, 15)
        Me.lblSelCallDec_0.Name = "lblSelCallDec_0"
        Me.lblSelCallDec_0.Size = New System.Drawing.Size(150, 20)
        Me.lblSelCallDec_0.TabIndex = 0
        Me.lblSelCallDec_0.Tag = "0"
        Me.lblSelCallDec_0.Text = "lblSelCallDec_0"
        '
        'cboSelCallDec_0
        '
        Me.cboSelCallDec_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelCallDec_0.FormattingEnabled = True
        Me.cboSelCallDec_0.Location = New System.Drawing.Point(168, 12)
        Me.cboSelCallDec_0.Name = "cboSelCallDec_0"
        Me.cboSelCallDec_0.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallDec_0.TabIndex = 1
        Me.cboSelCallDec_0.Tag = "0"
        '
        'lblSelCallDec_1
        '
        Me.lblSelCallDec_1.Location = New System.Drawing.Point(342, 15)
        Me.lblSelCallDec_1.Name = "lblSelCallDec_1"
        Me.lblSelCallDec_1.Size = New System.Drawing.Size(150, 20)
        Me.lblSelCallDec_1.TabIndex = 2
        Me.lblSelCallDec_1.Tag = "1"
        Me.lblSelCallDec_1.Text = "lblSelCallDec_1"
        '
        'cboSelCallDec_1
        '
        Me.cboSelCallDec_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelCallDec_1.FormattingEnabled = True
        Me.cboSelCallDec_1.Location = New System.Drawing.Point(498, 12)
        Me.cboSelCallDec_1.Name = "cboSelCallDec_1"
        Me.cboSelCallDec_1.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallDec_1.TabIndex = 3
        Me.cboSelCallDec_1.Tag = "1"
        '
        'lblSelCallDec_2
        '
        Me.lblSelCallDec_2.Location = New System.Drawing.Point(12, 45)
        Me.lblSelCallDec_2.Name = "lblSelCallDec_2"
        Me.lblSelCallDec_2.Size = New System.Drawing.Size(150, 20)
        Me.lblSelCallDec_2.TabIndex = 4
        Me.lblSelCallDec_2.Tag = "2"
        Me.lblSelCallDec_2.Text = "lblSelCallDec_2"
        '
        'txtSelCallDec_2
        '
        Me.txtSelCallDec_2.Location = New System.Drawing.Point(168, 42)
        Me.txtSelCallDec_2.Name = "txtSelCallDec_2"
        Me.txtSelCallDec_2.Size = New System.Drawing.Size(160, 21)
        Me.txtSelCallDec_2.TabIndex = 5
        Me.txtSelCallDec_2.Tag = "2"
        '
        'lblSelCallDec_4
        '
        Me.lblSelCallDec_4.Location = New System.Drawing.Point(342, 45)
        Me.lblSelCallDec_4.Name = "lblSelCallDec_4"
        Me.lblSelCallDec_4.Size = New System.Drawing.Size(150, 20)
        Me.lblSelCallDec_4.TabIndex = 6
        Me.lblSelCallDec_4.Tag = "4"
        Me.lblSelCallDec_4.Text = "lblSelCallDec_4"
        '
        'cboSelCallDec_4
        '
        Me.cboSelCallDec_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelCallDec_4.FormattingEnabled = True
        Me.cboSelCallDec_4.Location = New System.Drawing.Point(498, 42)
        Me.cboSelCallDec_4.Name = "cboSelCallDec_4"
        Me.cboSelCallDec_4.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallDec_4.TabIndex = 7
        Me.cboSelCallDec_4.Tag = "4"
        '
        'txtSelCallDec_0
        '
        Me.txtSelCallDec_0.Location = New System.Drawing.Point(12, 72)
        Me.txtSelCallDec_0.Name = "txtSelCallDec_0"
        Me.txtSelCallDec_0.Size = New System.Drawing.Size(160, 21)
        Me.txtSelCallDec_0.TabIndex = 8
        Me.txtSelCallDec_0.Tag = "0"
        '
        'txtSelCallDec_1
        '
        Me.txtSelCallDec_1.Location = New System.Drawing.Point(342, 72)
        Me.txtSelCallDec_1.Name = "txtSelCallDec_1"
        Me.txtSelCallDec_1.Size = New System.Drawing.Size(160, 21)
        Me.txtSelCallDec_1.TabIndex = 9
        Me.txtSelCallDec_1.Tag = "1"
        '
        'cboSelCallDec_3
        '
        Me.cboSelCallDec_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelCallDec_3.FormattingEnabled = True
        Me.cboSelCallDec_3.Location = New System.Drawing.Point(12, 102)
        Me.cboSelCallDec_3.Name = "cboSelCallDec_3"
        Me.cboSelCallDec_3.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallDec_3.TabIndex = 10
        Me.cboSelCallDec_3.Tag = "3"
        '
        'lblSelCallDec_5
        '
        Me.lblSelCallDec_5.Location = New System.Drawing.Point(12, 135)
        Me.lblSelCallDec_5.Name = "lblSelCallDec_5"
        Me.lblSelCallDec_5.Size = New System.Drawing.Size(310, 20)
        Me.lblSelCallDec_5.TabIndex = 11
        Me.lblSelCallDec_5.Tag = "5"
        Me.lblSelCallDec_5.Text = "lblSelCallDec_5"
        '
        'lblSelCallDec_6
        '
        Me.lblSelCallDec_6.Location = New System.Drawing.Point(342, 135)
        Me.lblSelCallDec_6.Name = "lblSelCallDec_6"
        Me.lblSelCallDec_6.Size = New System.Drawing.Size(310, 20)
        Me.lblSelCallDec_6.TabIndex = 12
        Me.lblSelCallDec_6.Tag = "6"
        Me.lblSelCallDec_6.Text = "lblSelCallDec_6"
        '
        'lblSelCallDec_7
        '
        Me.lblSelCallDec_7.Location = New System.Drawing.Point(12, 165)
        Me.lblSelCallDec_7.Name = "lblSelCallDec_7"
        Me.lblSelCallDec_7.Size = New System.Drawing.Size(310, 20)
        Me.lblSelCallDec_7.TabIndex = 13
        Me.lblSelCallDec_7.Tag = "7"
        Me.lblSelCallDec_7.Text = "lblSelCallDec_7"
        '
        'lblSelCallDec_8
        '
        Me.lblSelCallDec_8.Location = New System.Drawing.Point(342, 165)
        Me.lblSelCallDec_8.Name = "lblSelCallDec_8"
        Me.lblSelCallDec_8.Size = New System.Drawing.Size(310, 20)
        Me.lblSelCallDec_8.TabIndex = 14
        Me.lblSelCallDec_8.Tag = "8"
        Me.lblSelCallDec_8.Text = "lblSelCallDec_8"
        '
        'lblSelCallDec_9
        '
        Me.lblSelCallDec_9.Location = New System.Drawing.Point(12, 195)
        Me.lblSelCallDec_9.Name = "lblSelCallDec_9"
        Me.lblSelCallDec_9.Size = New System.Drawing.Size(310, 20)
        Me.lblSelCallDec_9.TabIndex = 15
        Me.lblSelCallDec_9.Tag = "9"
        Me.lblSelCallDec_9.Text = "lblSelCallDec_9"
        '
        'grbSelCallDec_1
        '
        Me.grbSelCallDec_1.Location = New System.Drawing.Point(12, 228)
        Me.grbSelCallDec_1.Name = "grbSelCallDec_1"
        Me.grbSelCallDec_1.Size = New System.Drawing.Size(320, 50)
        Me.grbSelCallDec_1.TabIndex = 16
        Me.grbSelCallDec_1.TabStop = False
        Me.grbSelCallDec_1.Tag = "1"
        Me.grbSelCallDec_1.Text = "grbSelCallDec_1"
        '
        'frmSelCallDec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 292)
        Me.Controls.Add(Me.grbSelCallDec_1)
        Me.Controls.Add(Me.lblSelCallDec_9)
        Me.Controls.Add(Me.lblSelCallDec_8)
        Me.Controls.Add(Me.lblSelCallDec_7)
        Me.Controls.Add(Me.lblSelCallDec_6)
        Me.Controls.Add(Me.lblSelCallDec_5)
        Me.Controls.Add(Me.cboSelCallDec_3)
        Me.Controls.Add(Me.txtSelCallDec_1)
        Me.Controls.Add(Me.txtSelCallDec_0)
        Me.Controls.Add(Me.cboSelCallDec_4)
        Me.Controls.Add(Me.lblSelCallDec_4)
        Me.Controls.Add(Me.txtSelCallDec_2)
        Me.Controls.Add(Me.lblSelCallDec_2)
        Me.Controls.Add(Me.cboSelCallDec_1)
        Me.Controls.Add(Me.lblSelCallDec_1)
        Me.Controls.Add(Me.cboSelCallDec_0)
        Me.Controls.Add(Me.lblSelCallDec_0)
        Me.Name = "frmSelCallDec"
        Me.Text = "frmSelCallDec"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSelCallDec_0 As System.Windows.Forms.Label
    Friend WithEvents cboSelCallDec_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelCallDec_1 As System.Windows.Forms.Label
    Friend WithEvents cboSelCallDec_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelCallDec_2 As System.Windows.Forms.Label
    Friend WithEvents txtSelCallDec_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSelCallDec_4 As System.Windows.Forms.Label
    Friend WithEvents cboSelCallDec_4 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelCallDec_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtSelCallDec_1 As System.Windows.Forms.TextBox
    Friend WithEvents cboSelCallDec_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelCallDec_5 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallDec_6 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallDec_7 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallDec_8 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallDec_9 As System.Windows.Forms.Label
    Friend WithEvents grbSelCallDec_1 As System.Windows.Forms.GroupBox
End Class
