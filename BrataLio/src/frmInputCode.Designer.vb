<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputCode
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
        Me.txtInputCode_0 = New System.Windows.Forms.TextBox()
        Me.btnInputCode_0 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtInputCode_0
        '
        Me.txtInputCode_0.Location = New System.Drawing.Point(12, 20)
        Me.txtInputCode_0.Name = "txtInputCode_0"
        Me.txtInputCode_0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtInputCode_0.Size = New System.Drawing.Size(336, 21)
        '
        'btnInputCode_0
        '
        Me.btnInputCode_0.Location = New System.Drawing.Point(273, 60)
        Me.btnInputCode_0.Name = "btnInputCode_0"
        Me.btnInputCode_0.Size = New System.Drawing.Size(75, 25)
        Me.btnInputCode_0.Text = "OK"
        '
        'frmInputCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 120)
        Me.Name = "frmInputCode"
        Me.Text = "frmInputCode"
        Me.AcceptButton = Me.btnInputCode_0
        Me.Controls.Add(Me.txtInputCode_0)
        Me.Controls.Add(Me.btnInputCode_0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtInputCode_0 As System.Windows.Forms.TextBox
    Friend WithEvents btnInputCode_0 As System.Windows.Forms.Button
End Class
