<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModifyFrePwrAdjust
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
        Me.lblModifyFrePwrAdjust_0 = New System.Windows.Forms.Label()
        Me.cboModifyFrePwrAdjust_0 = New System.Windows.Forms.ComboBox()
        Me.chkModifyFrePwrAdjust_0 = New System.Windows.Forms.CheckBox()
        Me.btnModifyFrePwrAdjust_0 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblModifyFrePwrAdjust_0
        '
        Me.lblModifyFrePwrAdjust_0.Location = New System.Drawing.Point(12, 15)
        Me.lblModifyFrePwrAdjust_0.Name = "lblModifyFrePwrAdjust_0"
        Me.lblModifyFrePwrAdjust_0.Size = New System.Drawing.Size(150, 20)
        Me.lblModifyFrePwrAdjust_0.TabIndex = 0
        Me.lblModifyFrePwrAdjust_0.Tag = "0"
        Me.lblModifyFrePwrAdjust_0.Text = "lblModifyFrePwrAdjust_0"
        '
        'cboModifyFrePwrAdjust_0
        '
        Me.cboModifyFrePwrAdjust_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboModifyFrePwrAdjust_0.FormattingEnabled = True
        Me.cboModifyFrePwrAdjust_0.Location = New System.Drawing.Point(168, 12)
        Me.cboModifyFrePwrAdjust_0.Name = "cboModifyFrePwrAdjust_0"
        Me.cboModifyFrePwrAdjust_0.Size = New System.Drawing.Size(160, 20)
        Me.cboModifyFrePwrAdjust_0.TabIndex = 1
        Me.cboModifyFrePwrAdjust_0.Tag = "0"
        '
        'chkModifyFrePwrAdjust_0
        '
        Me.chkModifyFrePwrAdjust_0.Location = New System.Drawing.Point(12, 45)
        Me.chkModifyFrePwrAdjust_0.Name = "chkModifyFrePwrAdjust_0"
        Me.chkModifyFrePwrAdjust_0.Size = New System.Drawing.Size(310, 20)
        Me.chkModifyFrePwrAdjust_0.TabIndex = 2
        Me.chkModifyFrePwrAdjust_0.Tag = "0"
        Me.chkModifyFrePwrAdjust_0.Text = "chkModifyFrePwrAdjust_0"
        Me.chkModifyFrePwrAdjust_0.UseVisualStyleBackColor = True
        '
        'btnModifyFrePwrAdjust_0
        '
        Me.btnModifyFrePwrAdjust_0.Location = New System.Drawing.Point(12, 75)
        Me.btnModifyFrePwrAdjust_0.Name = "btnModifyFrePwrAdjust_0"
        Me.btnModifyFrePwrAdjust_0.Size = New System.Drawing.Size(150, 28)
        Me.btnModifyFrePwrAdjust_0.TabIndex = 3
        Me.btnModifyFrePwrAdjust_0.Tag = "0"
        Me.btnModifyFrePwrAdjust_0.Text = "btnModifyFrePwrAdjust_0"
        Me.btnModifyFrePwrAdjust_0.UseVisualStyleBackColor = True
        '
        'frmModifyFrePwrAdjust
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 120)
        Me.Controls.Add(Me.btnModifyFrePwrAdjust_0)
        Me.Controls.Add(Me.chkModifyFrePwrAdjust_0)
        Me.Controls.Add(Me.cboModifyFrePwrAdjust_0)
        Me.Controls.Add(Me.lblModifyFrePwrAdjust_0)
        Me.Name = "frmModifyFrePwrAdjust"
        Me.Text = "frmModifyFrePwrAdjust"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblModifyFrePwrAdjust_0 As System.Windows.Forms.Label
    Friend WithEvents cboModifyFrePwrAdjust_0 As System.Windows.Forms.ComboBox
    Friend WithEvents chkModifyFrePwrAdjust_0 As System.Windows.Forms.CheckBox
    Friend WithEvents btnModifyFrePwrAdjust_0 As System.Windows.Forms.Button
End Class
