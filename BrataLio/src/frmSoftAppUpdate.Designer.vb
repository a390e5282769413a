<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSoftAppUpdate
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
        Me.lblSoftAppUpdate_0 = New System.Windows.Forms.Label()
        Me.txtSoftAppUpdate_0 = New System.Windows.Forms.TextBox()
        Me.txtSoftAppUpdate_1 = New System.Windows.Forms.TextBox()
        Me.lblSoftAppUpdate_3 = New System.Windows.Forms.Label()
        Me.lblSoftAppUpdate_4 = New System.Windows.Forms.Label()
        Me.btnSoftAppUpdate_0 = New System.Windows.Forms.Button()
        Me.btnSoftAppUpdate_1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblSoftAppUpdate_0
        '
        Me.lblSoftAppUpdate_0.Location = New System.Drawing.Point(12, 15)
        Me.lblSoftAppUpdate_0.Name = "lblSoftAppUpdate_0"
        Me.lblSoftAppUpdate_0.Size = New System.Drawing.Size(150, 20)
        Me.lblSoftAppUpdate_0.TabIndex = 0
        Me.lblSoftAppUpdate_0.Tag = "0"
        Me.lblSoftAppUpdate_0.Text = "lblSoftAppUpdate_0"
        '
        'txtSoftAppUpdate_0
        '
        Me.txtSoftAppUpdate_0.Location = New System.Drawing.Point(168, 12)
        Me.txtSoftAppUpdate_0.Name = "txtSoftAppUpdate_0"
        Me.txtSoftAppUpdate_0.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAppUpdate_0.TabIndex = 1
        Me.txtSoftAppUpdate_0.Tag = "0"
        '
        'txtSoftAppUpdate_1
        '
        Me.txtSoftAppUpdate_1.Location = New System.Drawing.Point(12, 42)
        Me.txtSoftAppUpdate_1.Name = "txtSoftAppUpdate_1"
        Me.txtSoftAppUpdate_1.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAppUpdate_1.TabIndex = 2
        Me.txtSoftAppUpdate_1.Tag = "1"
        '
        'lblSoftAppUpdate_3
        '
        Me.lblSoftAppUpdate_3.Location = New System.Drawing.Point(12, 75)
        Me.lblSoftAppUpdate_3.Name = "lblSoftAppUpdate_3"
        Me.lblSoftAppUpdate_3.Size = New System.Drawing.Size(310, 20)
        Me.lblSoftAppUpdate_3.TabIndex = 3
        Me.lblSoftAppUpdate_3.Tag = "3"
        Me.lblSoftAppUpdate_3.Text = "lblSoftAppUpdate_3"
        '
        'lblSoftAppUpdate_4
        '
        Me.lblSoftAppUpdate_4.Location = New System.Drawing.Point(12, 105)
        Me.lblSoftAppUpdate_4.Name = "lblSoftAppUpdate_4"
        Me.lblSoftAppUpdate_4.Size = New System.Drawing.Size(310, 20)
        Me.lblSoftAppUpdate_4.TabIndex = 4
        Me.lblSoftAppUpdate_4.Tag = "4"
        Me.lblSoftAppUpdate_4.Text = "lblSoftAppUpdate_4"
        '
        'btnSoftAppUpdate_0
        '
        Me.btnSoftAppUpdate_0.Location = New System.Drawing.Point(12, 132)
        Me.btnSoftAppUpdate_0.Name = "btnSoftAppUpdate_0"
        Me.btnSoftAppUpdate_0.Size = New System.Drawing.Size(150, 28)
        Me.btnSoftAppUpdate_0.TabIndex = 5
        Me.btnSoftAppUpdate_0.Tag = "0"
        Me.btnSoftAppUpdate_0.Text = "btnSoftAppUpdate_0"
        Me.btnSoftAppUpdate_0.UseVisualStyleBackColor = True
        '
        'btnSoftAppUpdate_1
        '
        Me.btnSoftAppUpdate_1.Location = New System.Drawing.Point(12, 162)
        Me.btnSoftAppUpdate_1.Name = "btnSoftAppUpdate_1"
        Me.btnSoftAppUpdate_1.Size = New System.Drawing.Size(150, 28)
        Me.btnSoftAppUpdate_1.TabIndex = 6
        Me.btnSoftAppUpdate_1.Tag = "1"
        Me.btnSoftAppUpdate_1.Text = "btnSoftAppUpdate_1"
        Me.btnSoftAppUpdate_1.UseVisualStyleBackColor = True
        '
        'frmSoftAppUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 204)
        Me.Controls.Add(Me.btnSoftAppUpdate_1)
        Me.Controls.Add(Me.btnSoftAppUpdate_0)
        Me.Controls.Add(Me.lblSoftAppUpdate_4)
        Me.Controls.Add(Me.lblSoftAppUpdate_3)
        Me.Controls.Add(Me.txtSoftAppUpdate_1)
        Me.Controls.Add(Me.txtSoftAppUpdate_0)
        Me.Controls.Add(Me.lblSoftAppUpdate_0)
        Me.Name = "frmSoftAppUpdate"
        Me.Text = "frmSoftAppUpdate"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSoftAppUpdate_0 As System.Windows.Forms.Label
    Friend WithEvents txtSoftAppUpdate_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftAppUpdate_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSoftAppUpdate_3 As System.Windows.Forms.Label
    Friend WithEvents lblSoftAppUpdate_4 As System.Windows.Forms.Label
    Friend WithEvents btnSoftAppUpdate_0 As System.Windows.Forms.Button
    Friend WithEvents btnSoftAppUpdate_1 As System.Windows.Forms.Button
End Class
