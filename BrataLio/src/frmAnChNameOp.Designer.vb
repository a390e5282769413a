<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnChNameOp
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
        Me.lstAnChNameOp_0 = New System.Windows.Forms.ListBox()
        Me.tmrAnChNameOp_0 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lstAnChNameOp_0
        '
        Me.lstAnChNameOp_0.FormattingEnabled = True
        Me.lstAnChNameOp_0.ItemHeight = 12
        Me.lstAnChNameOp_0.Location = New System.Drawing.Point(12, 12)
        Me.lstAnChNameOp_0.Name = "lstAnChNameOp_0"
        Me.lstAnChNameOp_0.Size = New System.Drawing.Size(460, 160)
        Me.lstAnChNameOp_0.TabIndex = 0
        Me.lstAnChNameOp_0.Tag = "0"
        '
        'tmrAnChNameOp_0
        '
        Me.tmrAnChNameOp_0.Tag = "0"
        '
        'frmAnChNameOp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 186)
        Me.Controls.Add(Me.lstAnChNameOp_0)
        Me.Name = "frmAnChNameOp"
        Me.Text = "frmAnChNameOp"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstAnChNameOp_0 As System.Windows.Forms.ListBox
    Friend WithEvents tmrAnChNameOp_0 As System.Windows.Forms.Timer
End Class
