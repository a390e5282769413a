<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowHint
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
        Me.panelShowHint_0 = New System.Windows.Forms.Panel()
        Me.lstShowErr = New System.Windows.Forms.ListBox()
        Me.tmrShowHint_0 = New System.Windows.Forms.Timer(Me.components)
        Me.panelShowHint_0.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelShowHint_0
        '
        Me.panelShowHint_0.Controls.Add(Me.lstShowErr)
        Me.panelShowHint_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelShowHint_0.Location = New System.Drawing.Point(0, 0)
        Me.panelShowHint_0.Name = "panelShowHint_0"
        Me.panelShowHint_0.Size = New System.Drawing.Size(1270, 289)
        Me.panelShowHint_0.TabIndex = 2
        '
        'lstShowErr
        '
        Me.lstShowErr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstShowErr.FormattingEnabled = True
        Me.lstShowErr.ItemHeight = 12
        Me.lstShowErr.Location = New System.Drawing.Point(0, 0)
        Me.lstShowErr.Name = "lstShowErr"
        Me.lstShowErr.ScrollAlwaysVisible = True
        Me.lstShowErr.Size = New System.Drawing.Size(1270, 289)
        Me.lstShowErr.TabIndex = 2
        '
        'frmShowHint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1270, 289)
        Me.Controls.Add(Me.panelShowHint_0)
        Me.Name = "frmShowHint"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmShowHint"
        Me.TopMost = True
        Me.panelShowHint_0.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelShowHint_0 As System.Windows.Forms.Panel
    Friend WithEvents lstShowErr As System.Windows.Forms.ListBox
    Friend WithEvents tmrShowHint_0 As System.Windows.Forms.Timer
End Class
