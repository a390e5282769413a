<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdjMode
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
        Me.lblAdjMode_6 = New System.Windows.Forms.Label()
        Me.lblAdjMode_7 = New System.Windows.Forms.Label()
        Me.lblAdjMode_8 = New System.Windows.Forms.Label()
        Me.chkAdjMode_0 = New System.Windows.Forms.CheckBox()
        Me.chkAdjMode_23 = New System.Windows.Forms.CheckBox()
        Me.btnAdjMode_4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblAdjMode_6
        '
        Me.lblAdjMode_6.Location = New System.Drawing.Point(12, 15)
        Me.lblAdjMode_6.Name = "lblAdjMode_6"
        Me.lblAdjMode_6.Size = New System.Drawing.Size(310, 20)
        Me.lblAdjMode_6.TabIndex = 0
        Me.lblAdjMode_6.Tag = "6"
        Me.lblAdjMode_6.Text = "lblAdjMode_6"
        '
        'lblAdjMode_7
        '
        Me.lblAdjMode_7.Location = New System.Drawing.Point(12, 45)
        Me.lblAdjMode_7.Name = "lblAdjMode_7"
        Me.lblAdjMode_7.Size = New System.Drawing.Size(310, 20)
        Me.lblAdjMode_7.TabIndex = 1
        Me.lblAdjMode_7.Tag = "7"
        Me.lblAdjMode_7.Text = "lblAdjMode_7"
        '
        'lblAdjMode_8
        '
        Me.lblAdjMode_8.Location = New System.Drawing.Point(12, 75)
        Me.lblAdjMode_8.Name = "lblAdjMode_8"
        Me.lblAdjMode_8.Size = New System.Drawing.Size(310, 20)
        Me.lblAdjMode_8.TabIndex = 2
        Me.lblAdjMode_8.Tag = "8"
        Me.lblAdjMode_8.Text = "lblAdjMode_8"
        '
        'chkAdjMode_0
        '
        Me.chkAdjMode_0.Location = New System.Drawing.Point(12, 105)
        Me.chkAdjMode_0.Name = "chkAdjMode_0"
        Me.chkAdjMode_0.Size = New System.Drawing.Size(310, 20)
        Me.chkAdjMode_0.TabIndex = 3
        Me.chkAdjMode_0.Tag = "0"
        Me.chkAdjMode_0.Text = "chkAdjMode_0"
        Me.chkAdjMode_0.UseVisualStyleBackColor = True
        '
        'chkAdjMode_23
        '
        Me.chkAdjMode_23.Location = New System.Drawing.Point(12, 135)
        Me.chkAdjMode_23.Name = "chkAdjMode_23"
        Me.chkAdjMode_23.Size = New System.Drawing.Size(310, 20)
        Me.chkAdjMode_23.TabIndex = 4
        Me.chkAdjMode_23.Tag = "23"
        Me.chkAdjMode_23.Text = "chkAdjMode_23"
        Me.chkAdjMode_23.UseVisualStyleBackColor = True
        '
        'btnAdjMode_4
        '
        Me.btnAdjMode_4.Location = New System.Drawing.Point(12, 162)
        Me.btnAdjMode_4.Name = "btnAdjMode_4"
        Me.btnAdjMode_4.Size = New System.Drawing.Size(150, 28)
        Me.btnAdjMode_4.TabIndex = 5
        Me.btnAdjMode_4.Tag = "4"
        Me.btnAdjMode_4.Text = "btnAdjMode_4"
        Me.btnAdjMode_4.UseVisualStyleBackColor = True
        '
        'frmAdjMode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 204)
        Me.Controls.Add(Me.btnAdjMode_4)
        Me.Controls.Add(Me.chkAdjMode_23)
        Me.Controls.Add(Me.chkAdjMode_0)
        Me.Controls.Add(Me.lblAdjMode_8)
        Me.Controls.Add(Me.lblAdjMode_7)
        Me.Controls.Add(Me.lblAdjMode_6)
        Me.Name = "frmAdjMode"
        Me.Text = "frmAdjMode"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAdjMode_6 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_7 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_8 As System.Windows.Forms.Label
    Friend WithEvents chkAdjMode_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdjMode_23 As System.Windows.Forms.CheckBox
    Friend WithEvents btnAdjMode_4 As System.Windows.Forms.Button
End Class
