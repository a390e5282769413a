<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSoftOpenCode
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
        Me.components = New System.ComponentModel.Container()
        Me.lblSoftOpenCode_0 = New System.Windows.Forms.Label()
        Me.txtSoftOpenCode_0 = New System.Windows.Forms.TextBox()
        Me.btnSoftOpenCode_0 = New System.Windows.Forms.Button()
        Me.tmrSoftOpenCode_0 = New System.Windows.Forms.Timer(Me.components)
        Me.lblSoftOpenCode_1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblSoftOpenCode_0
        '
        Me.lblSoftOpenCode_0.Location = New System.Drawing.Point(21, 44)
        Me.lblSoftOpenCode_0.Name = "lblSoftOpenCode_0"
        Me.lblSoftOpenCode_0.Size = New System.Drawing.Size(119, 12)
        Me.lblSoftOpenCode_0.TabIndex = 4
        Me.lblSoftOpenCode_0.Tag = "0"
        Me.lblSoftOpenCode_0.Text = "请输入密码"
        Me.lblSoftOpenCode_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSoftOpenCode_0
        '
        Me.txtSoftOpenCode_0.Location = New System.Drawing.Point(144, 41)
        Me.txtSoftOpenCode_0.Name = "txtSoftOpenCode_0"
        Me.txtSoftOpenCode_0.Size = New System.Drawing.Size(157, 21)
        Me.txtSoftOpenCode_0.TabIndex = 3
        Me.txtSoftOpenCode_0.Tag = "0"
        '
        'btnSoftOpenCode_0
        '
        Me.btnSoftOpenCode_0.Location = New System.Drawing.Point(144, 112)
        Me.btnSoftOpenCode_0.Name = "btnSoftOpenCode_0"
        Me.btnSoftOpenCode_0.Size = New System.Drawing.Size(106, 33)
        Me.btnSoftOpenCode_0.TabIndex = 5
        Me.btnSoftOpenCode_0.Tag = "0"
        Me.btnSoftOpenCode_0.Text = "确认"
        Me.btnSoftOpenCode_0.UseVisualStyleBackColor = True
        '
        'tmrSoftOpenCode_0
        '
        Me.tmrSoftOpenCode_0.Interval = 3000
        '
        'lblSoftOpenCode_1
        '
        Me.lblSoftOpenCode_1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblSoftOpenCode_1.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblSoftOpenCode_1.Location = New System.Drawing.Point(145, 74)
        Me.lblSoftOpenCode_1.Name = "lblSoftOpenCode_1"
        Me.lblSoftOpenCode_1.Size = New System.Drawing.Size(225, 30)
        Me.lblSoftOpenCode_1.TabIndex = 6
        Me.lblSoftOpenCode_1.Tag = "1"
        Me.lblSoftOpenCode_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSoftOpenCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(378, 171)
        Me.Controls.Add(Me.lblSoftOpenCode_1)
        Me.Controls.Add(Me.btnSoftOpenCode_0)
        Me.Controls.Add(Me.lblSoftOpenCode_0)
        Me.Controls.Add(Me.txtSoftOpenCode_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSoftOpenCode"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "软件打开密码"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSoftOpenCode_0 As System.Windows.Forms.Label
    Friend WithEvents txtSoftOpenCode_0 As System.Windows.Forms.TextBox
    Friend WithEvents btnSoftOpenCode_0 As System.Windows.Forms.Button
    Friend WithEvents tmrSoftOpenCode_0 As System.Windows.Forms.Timer
    Friend WithEvents lblSoftOpenCode_1 As System.Windows.Forms.Label
End Class
