<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGpib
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
        Me.lblGpib_0 = New System.Windows.Forms.Label()
        Me.txtGpib_0 = New System.Windows.Forms.TextBox()
        Me.txtGpib_2 = New System.Windows.Forms.TextBox()
        Me.txtGpib_3 = New System.Windows.Forms.TextBox()
        Me.lstGpib_0 = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lblGpib_0
        '
        Me.lblGpib_0.Location = New System.Drawing.Point(12, 15)
        Me.lblGpib_0.Name = "lblGpib_0"
        Me.lblGpib_0.Size = New System.Drawing.Size(150, 20)
        Me.lblGpib_0.TabIndex = 0
        Me.lblGpib_0.Tag = "0"
        Me.lblGpib_0.Text = "lblGpib_0"
        '
        'txtGpib_0
        '
        Me.txtGpib_0.Location = New System.Drawing.Point(168, 12)
        Me.txtGpib_0.Name = "txtGpib_0"
        Me.txtGpib_0.Size = New System.Drawing.Size(160, 21)
        Me.txtGpib_0.TabIndex = 1
        Me.txtGpib_0.Tag = "0"
        '
        'txtGpib_2
        '
        Me.txtGpib_2.Location = New System.Drawing.Point(12, 42)
        Me.txtGpib_2.Name = "txtGpib_2"
        Me.txtGpib_2.Size = New System.Drawing.Size(160, 21)
        Me.txtGpib_2.TabIndex = 2
        Me.txtGpib_2.Tag = "2"
        '
        'txtGpib_3
        '
        Me.txtGpib_3.Location = New System.Drawing.Point(12, 72)
        Me.txtGpib_3.Name = "txtGpib_3"
        Me.txtGpib_3.Size = New System.Drawing.Size(160, 21)
        Me.txtGpib_3.TabIndex = 3
        Me.txtGpib_3.Tag = "3"
        '
        'lstGpib_0
        '
        Me.lstGpib_0.FormattingEnabled = True
        Me.lstGpib_0.ItemHeight = 12
        Me.lstGpib_0.Location = New System.Drawing.Point(12, 108)
        Me.lstGpib_0.Name = "lstGpib_0"
        Me.lstGpib_0.Size = New System.Drawing.Size(460, 160)
        Me.lstGpib_0.TabIndex = 4
        Me.lstGpib_0.Tag = "0"
        '
        'frmGpib
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 282)
        Me.Controls.Add(Me.lstGpib_0)
        Me.Controls.Add(Me.txtGpib_3)
        Me.Controls.Add(Me.txtGpib_2)
        Me.Controls.Add(Me.txtGpib_0)
        Me.Controls.Add(Me.lblGpib_0)
        Me.Name = "frmGpib"
        Me.Text = "frmGpib"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblGpib_0 As System.Windows.Forms.Label
    Friend WithEvents txtGpib_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtGpib_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtGpib_3 As System.Windows.Forms.TextBox
    Friend WithEvents lstGpib_0 As System.Windows.Forms.ListBox
End Class
