<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCfgFile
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
        Me.lstCfgFile_0 = New System.Windows.Forms.ListBox()
        Me.tmrCfgFile_0 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lstCfgFile_0
        '
        Me.lstCfgFile_0.FormattingEnabled = True
        Me.lstCfgFile_0.ItemHeight = 12
        Me.lstCfgFile_0.Location = New System.Drawing.Point(12, 12)
        Me.lstCfgFile_0.Name = "lstCfgFile_0"
        Me.lstCfgFile_0.Size = New System.Drawing.Size(460, 160)
        Me.lstCfgFile_0.TabIndex = 0
        Me.lstCfgFile_0.Tag = "0"
        '
        'tmrCfgFile_0
        '
        Me.tmrCfgFile_0.Tag = "0"
        '
        'frmCfgFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 186)
        Me.Controls.Add(Me.lstCfgFile_0)
        Me.Name = "frmCfgFile"
        Me.Text = "frmCfgFile"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstCfgFile_0 As System.Windows.Forms.ListBox
    Friend WithEvents tmrCfgFile_0 As System.Windows.Forms.Timer
End Class
