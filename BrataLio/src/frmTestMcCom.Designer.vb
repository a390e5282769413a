<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTestMcCom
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
        Me.chkTestMcCom_0 = New System.Windows.Forms.CheckBox()
        Me.txtTestMcCom_0 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTestMcCom_0 = New System.Windows.Forms.Label()
        Me.btnTestMcCom_0 = New System.Windows.Forms.Button()
        Me.chkTestMcCom_1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTestMcCom_1 = New System.Windows.Forms.TextBox()
        Me.chkTestMcCom_3 = New System.Windows.Forms.CheckBox()
        Me.chkTestMcCom_2 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'chkTestMcCom_0
        '
        Me.chkTestMcCom_0.Location = New System.Drawing.Point(182, 28)
        Me.chkTestMcCom_0.Name = "chkTestMcCom_0"
        Me.chkTestMcCom_0.Size = New System.Drawing.Size(276, 28)
        Me.chkTestMcCom_0.TabIndex = 0
        Me.chkTestMcCom_0.Tag = "0"
        Me.chkTestMcCom_0.Text = "串口发送"
        Me.chkTestMcCom_0.UseVisualStyleBackColor = True
        '
        'txtTestMcCom_0
        '
        Me.txtTestMcCom_0.Location = New System.Drawing.Point(172, 348)
        Me.txtTestMcCom_0.Name = "txtTestMcCom_0"
        Me.txtTestMcCom_0.Size = New System.Drawing.Size(167, 28)
        Me.txtTestMcCom_0.TabIndex = 1
        Me.txtTestMcCom_0.Tag = "0"
        Me.txtTestMcCom_0.Text = "12"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(26, 348)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 29)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "间隔时间[ms]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTestMcCom_0
        '
        Me.lblTestMcCom_0.ForeColor = System.Drawing.Color.Red
        Me.lblTestMcCom_0.Location = New System.Drawing.Point(19, 405)
        Me.lblTestMcCom_0.Name = "lblTestMcCom_0"
        Me.lblTestMcCom_0.Size = New System.Drawing.Size(578, 49)
        Me.lblTestMcCom_0.TabIndex = 0
        Me.lblTestMcCom_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTestMcCom_0
        '
        Me.btnTestMcCom_0.Location = New System.Drawing.Point(409, 341)
        Me.btnTestMcCom_0.Name = "btnTestMcCom_0"
        Me.btnTestMcCom_0.Size = New System.Drawing.Size(175, 42)
        Me.btnTestMcCom_0.TabIndex = 3
        Me.btnTestMcCom_0.Tag = "0"
        Me.btnTestMcCom_0.Text = "串口"
        Me.btnTestMcCom_0.UseVisualStyleBackColor = True
        '
        'chkTestMcCom_1
        '
        Me.chkTestMcCom_1.Location = New System.Drawing.Point(182, 113)
        Me.chkTestMcCom_1.Name = "chkTestMcCom_1"
        Me.chkTestMcCom_1.Size = New System.Drawing.Size(276, 28)
        Me.chkTestMcCom_1.TabIndex = 4
        Me.chkTestMcCom_1.Tag = "1"
        Me.chkTestMcCom_1.Text = "17个成员信息"
        Me.chkTestMcCom_1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(26, 317)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 29)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "次数"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTestMcCom_1
        '
        Me.txtTestMcCom_1.Location = New System.Drawing.Point(172, 317)
        Me.txtTestMcCom_1.Name = "txtTestMcCom_1"
        Me.txtTestMcCom_1.Size = New System.Drawing.Size(167, 28)
        Me.txtTestMcCom_1.TabIndex = 5
        Me.txtTestMcCom_1.Tag = "1"
        Me.txtTestMcCom_1.Text = "1"
        '
        'chkTestMcCom_3
        '
        Me.chkTestMcCom_3.Location = New System.Drawing.Point(182, 181)
        Me.chkTestMcCom_3.Name = "chkTestMcCom_3"
        Me.chkTestMcCom_3.Size = New System.Drawing.Size(276, 28)
        Me.chkTestMcCom_3.TabIndex = 7
        Me.chkTestMcCom_3.Tag = "3"
        Me.chkTestMcCom_3.Text = "测试+POC指令"
        Me.chkTestMcCom_3.UseVisualStyleBackColor = True
        '
        'chkTestMcCom_2
        '
        Me.chkTestMcCom_2.Location = New System.Drawing.Point(182, 147)
        Me.chkTestMcCom_2.Name = "chkTestMcCom_2"
        Me.chkTestMcCom_2.Size = New System.Drawing.Size(276, 28)
        Me.chkTestMcCom_2.TabIndex = 8
        Me.chkTestMcCom_2.Tag = "2"
        Me.chkTestMcCom_2.Text = "1个成员信息"
        Me.chkTestMcCom_2.UseVisualStyleBackColor = True
        '
        'frmTestMcCom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(618, 463)
        Me.Controls.Add(Me.chkTestMcCom_2)
        Me.Controls.Add(Me.chkTestMcCom_3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTestMcCom_1)
        Me.Controls.Add(Me.chkTestMcCom_1)
        Me.Controls.Add(Me.btnTestMcCom_0)
        Me.Controls.Add(Me.lblTestMcCom_0)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTestMcCom_0)
        Me.Controls.Add(Me.chkTestMcCom_0)
        Me.Name = "frmTestMcCom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "测试MC串口通信"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkTestMcCom_0 As System.Windows.Forms.CheckBox
    Friend WithEvents txtTestMcCom_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTestMcCom_0 As System.Windows.Forms.Label
    Friend WithEvents btnTestMcCom_0 As System.Windows.Forms.Button
    Friend WithEvents chkTestMcCom_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTestMcCom_1 As System.Windows.Forms.TextBox
    Friend WithEvents chkTestMcCom_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTestMcCom_2 As System.Windows.Forms.CheckBox
End Class
