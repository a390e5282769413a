<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJalnovexBurnerOp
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
        Me.lblJalnovexBurnerOp_10 = New System.Windows.Forms.Label()
        Me.lblJalnovexBurnerOp_11 = New System.Windows.Forms.Label()
        Me.lblJalnovexBurnerOp_12 = New System.Windows.Forms.Label()
        Me.lstJalnovexBurnerOp_0 = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lblJalnovexBurnerOp_10
        '
        Me.lblJalnovexBurnerOp_10.Location = New System.Drawing.Point(12, 15)
        Me.lblJalnovexBurnerOp_10.Name = "lblJalnovexBurnerOp_10"
        Me.lblJalnovexBurnerOp_10.Size = New System.Drawing.Size(310, 20)
        Me.lblJalnovexBurnerOp_10.TabIndex = 0
        Me.lblJalnovexBurnerOp_10.Tag = "10"
        Me.lblJalnovexBurnerOp_10.Text = "lblJalnovexBurnerOp_10"
        '
        'lblJalnovexBurnerOp_11
        '
        Me.lblJalnovexBurnerOp_11.Location = New System.Drawing.Point(12, 45)
        Me.lblJalnovexBurnerOp_11.Name = "lblJalnovexBurnerOp_11"
        Me.lblJalnovexBurnerOp_11.Size = New System.Drawing.Size(310, 20)
        Me.lblJalnovexBurnerOp_11.TabIndex = 1
        Me.lblJalnovexBurnerOp_11.Tag = "11"
        Me.lblJalnovexBurnerOp_11.Text = "lblJalnovexBurnerOp_11"
        '
        'lblJalnovexBurnerOp_12
        '
        Me.lblJalnovexBurnerOp_12.Location = New System.Drawing.Point(12, 75)
        Me.lblJalnovexBurnerOp_12.Name = "lblJalnovexBurnerOp_12"
        Me.lblJalnovexBurnerOp_12.Size = New System.Drawing.Size(310, 20)
        Me.lblJalnovexBurnerOp_12.TabIndex = 2
        Me.lblJalnovexBurnerOp_12.Tag = "12"
        Me.lblJalnovexBurnerOp_12.Text = "lblJalnovexBurnerOp_12"
        '
        'lstJalnovexBurnerOp_0
        '
        Me.lstJalnovexBurnerOp_0.FormattingEnabled = True
        Me.lstJalnovexBurnerOp_0.ItemHeight = 12
        Me.lstJalnovexBurnerOp_0.Location = New System.Drawing.Point(12, 108)
        Me.lstJalnovexBurnerOp_0.Name = "lstJalnovexBurnerOp_0"
        Me.lstJalnovexBurnerOp_0.Size = New System.Drawing.Size(460, 160)
        Me.lstJalnovexBurnerOp_0.TabIndex = 3
        Me.lstJalnovexBurnerOp_0.Tag = "0"
        '
        'frmJalnovexBurnerOp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 282)
        Me.Controls.Add(Me.lstJalnovexBurnerOp_0)
        Me.Controls.Add(Me.lblJalnovexBurnerOp_12)
        Me.Controls.Add(Me.lblJalnovexBurnerOp_11)
        Me.Controls.Add(Me.lblJalnovexBurnerOp_10)
        Me.Name = "frmJalnovexBurnerOp"
        Me.Text = "frmJalnovexBurnerOp"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblJalnovexBurnerOp_10 As System.Windows.Forms.Label
    Friend WithEvents lblJalnovexBurnerOp_11 As System.Windows.Forms.Label
    Friend WithEvents lblJalnovexBurnerOp_12 As System.Windows.Forms.Label
    Friend WithEvents lstJalnovexBurnerOp_0 As System.Windows.Forms.ListBox
End Class
