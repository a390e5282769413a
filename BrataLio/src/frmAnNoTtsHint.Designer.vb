<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnNoTtsHint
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
        Me.btnAnNoTtsHint_10 = New System.Windows.Forms.Button()
        Me.lstAnNoTtsHint_0 = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'btnAnNoTtsHint_10
        '
        Me.btnAnNoTtsHint_10.Location = New System.Drawing.Point(12, 12)
        Me.btnAnNoTtsHint_10.Name = "btnAnNoTtsHint_10"
        Me.btnAnNoTtsHint_10.Size = New System.Drawing.Size(150, 28)
        Me.btnAnNoTtsHint_10.TabIndex = 0
        Me.btnAnNoTtsHint_10.Tag = "10"
        Me.btnAnNoTtsHint_10.Text = "btnAnNoTtsHint_10"
        Me.btnAnNoTtsHint_10.UseVisualStyleBackColor = True
        '
        'lstAnNoTtsHint_0
        '
        Me.lstAnNoTtsHint_0.FormattingEnabled = True
        Me.lstAnNoTtsHint_0.ItemHeight = 12
        Me.lstAnNoTtsHint_0.Location = New System.Drawing.Point(12, 48)
        Me.lstAnNoTtsHint_0.Name = "lstAnNoTtsHint_0"
        Me.lstAnNoTtsHint_0.Size = New System.Drawing.Size(460, 160)
        Me.lstAnNoTtsHint_0.TabIndex = 1
        Me.lstAnNoTtsHint_0.Tag = "0"
        '
        'frmAnNoTtsHint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 222)
        Me.Controls.Add(Me.lstAnNoTtsHint_0)
        Me.Controls.Add(Me.btnAnNoTtsHint_10)
        Me.Name = "frmAnNoTtsHint"
        Me.Text = "frmAnNoTtsHint"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAnNoTtsHint_10 As System.Windows.Forms.Button
    Friend WithEvents lstAnNoTtsHint_0 As System.Windows.Forms.ListBox
End Class
