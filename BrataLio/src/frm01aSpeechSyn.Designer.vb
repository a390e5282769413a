<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm01aSpeechSyn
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
        Me.txt01aSpeechSyn_0 = New System.Windows.Forms.TextBox()
        Me.txt01aSpeechSyn_1 = New System.Windows.Forms.TextBox()
        Me.lbl01aSpeechSyn_1 = New System.Windows.Forms.Label()
        Me.lbl01aSpeechSyn_0 = New System.Windows.Forms.Label()
        Me.lst01aSpeechSyn_0 = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'txt01aSpeechSyn_0
        '
        Me.txt01aSpeechSyn_0.Location = New System.Drawing.Point(12, 12)
        Me.txt01aSpeechSyn_0.Name = "txt01aSpeechSyn_0"
        Me.txt01aSpeechSyn_0.Size = New System.Drawing.Size(600, 21)
        Me.txt01aSpeechSyn_0.TabIndex = 0
        Me.txt01aSpeechSyn_0.Tag = "0"
        '
        'txt01aSpeechSyn_1
        '
        Me.txt01aSpeechSyn_1.Location = New System.Drawing.Point(12, 42)
        Me.txt01aSpeechSyn_1.Name = "txt01aSpeechSyn_1"
        Me.txt01aSpeechSyn_1.Size = New System.Drawing.Size(600, 21)
        Me.txt01aSpeechSyn_1.TabIndex = 1
        Me.txt01aSpeechSyn_1.Tag = "1"
        '
        'lbl01aSpeechSyn_1
        '
        Me.lbl01aSpeechSyn_1.Location = New System.Drawing.Point(12, 72)
        Me.lbl01aSpeechSyn_1.Name = "lbl01aSpeechSyn_1"
        Me.lbl01aSpeechSyn_1.Size = New System.Drawing.Size(600, 20)
        Me.lbl01aSpeechSyn_1.TabIndex = 2
        Me.lbl01aSpeechSyn_1.Tag = "1"
        Me.lbl01aSpeechSyn_1.Text = "lbl01aSpeechSyn_1"
        '
        'lbl01aSpeechSyn_0
        '
        Me.lbl01aSpeechSyn_0.Location = New System.Drawing.Point(12, 102)
        Me.lbl01aSpeechSyn_0.Name = "lbl01aSpeechSyn_0"
        Me.lbl01aSpeechSyn_0.Size = New System.Drawing.Size(600, 20)
        Me.lbl01aSpeechSyn_0.TabIndex = 3
        Me.lbl01aSpeechSyn_0.Tag = "0"
        Me.lbl01aSpeechSyn_0.Text = "lbl01aSpeechSyn_0"
        '
        'lst01aSpeechSyn_0
        '
        Me.lst01aSpeechSyn_0.FormattingEnabled = True
        Me.lst01aSpeechSyn_0.HorizontalScrollbar = True
        Me.lst01aSpeechSyn_0.ItemHeight = 12
        Me.lst01aSpeechSyn_0.Location = New System.Drawing.Point(12, 132)
        Me.lst01aSpeechSyn_0.Name = "lst01aSpeechSyn_0"
        Me.lst01aSpeechSyn_0.Size = New System.Drawing.Size(600, 304)
        Me.lst01aSpeechSyn_0.TabIndex = 4
        Me.lst01aSpeechSyn_0.Tag = "0"
        '
        'frm01aSpeechSyn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 448)
        Me.Controls.Add(Me.lst01aSpeechSyn_0)
        Me.Controls.Add(Me.lbl01aSpeechSyn_0)
        Me.Controls.Add(Me.lbl01aSpeechSyn_1)
        Me.Controls.Add(Me.txt01aSpeechSyn_1)
        Me.Controls.Add(Me.txt01aSpeechSyn_0)
        Me.Name = "frm01aSpeechSyn"
        Me.Text = "frm01aSpeechSyn"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt01aSpeechSyn_0 As System.Windows.Forms.TextBox
    Friend WithEvents txt01aSpeechSyn_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl01aSpeechSyn_1 As System.Windows.Forms.Label
    Friend WithEvents lbl01aSpeechSyn_0 As System.Windows.Forms.Label
    Friend WithEvents lst01aSpeechSyn_0 As System.Windows.Forms.ListBox
End Class
