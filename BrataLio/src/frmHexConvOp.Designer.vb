<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHexConvOp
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
        Me.listboxHexConvOp_0 = New System.Windows.Forms.ListBox()
        Me.btnHexConvOp_0 = New System.Windows.Forms.Button()
        Me.btnHexConvOp_1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'listboxHexConvOp_0
        '
        Me.listboxHexConvOp_0.FormattingEnabled = True
        Me.listboxHexConvOp_0.ItemHeight = 12
        Me.listboxHexConvOp_0.Location = New System.Drawing.Point(12, 12)
        Me.listboxHexConvOp_0.Name = "listboxHexConvOp_0"
        Me.listboxHexConvOp_0.Size = New System.Drawing.Size(460, 160)
        Me.listboxHexConvOp_0.TabIndex = 0
        Me.listboxHexConvOp_0.Tag = "0"
        '
        'btnHexConvOp_0
        '
        Me.btnHexConvOp_0.Location = New System.Drawing.Point(12, 180)
        Me.btnHexConvOp_0.Name = "btnHexConvOp_0"
        Me.btnHexConvOp_0.Size = New System.Drawing.Size(150, 28)
        Me.btnHexConvOp_0.TabIndex = 1
        Me.btnHexConvOp_0.Tag = "0"
        Me.btnHexConvOp_0.Text = "HEX -> BIN"
        Me.btnHexConvOp_0.UseVisualStyleBackColor = True
        '
        'btnHexConvOp_1
        '
        Me.btnHexConvOp_1.Location = New System.Drawing.Point(168, 180)
        Me.btnHexConvOp_1.Name = "btnHexConvOp_1"
        Me.btnHexConvOp_1.Size = New System.Drawing.Size(150, 28)
        Me.btnHexConvOp_1.TabIndex = 2
        Me.btnHexConvOp_1.Tag = "1"
        Me.btnHexConvOp_1.Text = "HEX -> 93LCQ"
        Me.btnHexConvOp_1.UseVisualStyleBackColor = True
        '
        'frmHexConvOp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 220)
        Me.Controls.Add(Me.btnHexConvOp_1)
        Me.Controls.Add(Me.btnHexConvOp_0)
        Me.Controls.Add(Me.listboxHexConvOp_0)
        Me.Name = "frmHexConvOp"
        Me.Text = "frmHexConvOp"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents listboxHexConvOp_0 As System.Windows.Forms.ListBox
    Friend WithEvents btnHexConvOp_0 As System.Windows.Forms.Button
    Friend WithEvents btnHexConvOp_1 As System.Windows.Forms.Button
End Class
