<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSmTot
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
        Me.lblSmTot_0 = New System.Windows.Forms.Label()
        Me.cboSmTot_0 = New System.Windows.Forms.ComboBox()
        Me.lblSmTot_1 = New System.Windows.Forms.Label()
        Me.cboSmTot_1 = New System.Windows.Forms.ComboBox()
        Me.lblSmTot_2 = New System.Windows.Forms.Label()
        Me.cboSmTot_2 = New System.Windows.Forms.ComboBox()
        Me.lblSmTot_3 = New System.Windows.Forms.Label()
        Me.cboSmTot_3 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'lblSmTot_0
        '
        Me.lblSmTot_0.Location = New System.Drawing.Point(12, 15)
        Me.lblSmTot_0.Name = "lblSmTot_0"
        Me.lblSmTot_0.Size = New System.Drawing.Size(150, 20)
        Me.lblSmTot_0.TabIndex = 0
        Me.lblSmTot_0.Tag = "0"
        Me.lblSmTot_0.Text = "lblSmTot_0"
        '
        'cboSmTot_0
        '
        Me.cboSmTot_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmTot_0.FormattingEnabled = True
        Me.cboSmTot_0.Location = New System.Drawing.Point(168, 12)
        Me.cboSmTot_0.Name = "cboSmTot_0"
        Me.cboSmTot_0.Size = New System.Drawing.Size(160, 20)
        Me.cboSmTot_0.TabIndex = 1
        Me.cboSmTot_0.Tag = "0"
        '
        'lblSmTot_1
        '
        Me.lblSmTot_1.Location = New System.Drawing.Point(12, 45)
        Me.lblSmTot_1.Name = "lblSmTot_1"
        Me.lblSmTot_1.Size = New System.Drawing.Size(150, 20)
        Me.lblSmTot_1.TabIndex = 2
        Me.lblSmTot_1.Tag = "1"
        Me.lblSmTot_1.Text = "lblSmTot_1"
        '
        'cboSmTot_1
        '
        Me.cboSmTot_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmTot_1.FormattingEnabled = True
        Me.cboSmTot_1.Location = New System.Drawing.Point(168, 42)
        Me.cboSmTot_1.Name = "cboSmTot_1"
        Me.cboSmTot_1.Size = New System.Drawing.Size(160, 20)
        Me.cboSmTot_1.TabIndex = 3
        Me.cboSmTot_1.Tag = "1"
        '
        'lblSmTot_2
        '
        Me.lblSmTot_2.Location = New System.Drawing.Point(12, 75)
        Me.lblSmTot_2.Name = "lblSmTot_2"
        Me.lblSmTot_2.Size = New System.Drawing.Size(150, 20)
        Me.lblSmTot_2.TabIndex = 4
        Me.lblSmTot_2.Tag = "2"
        Me.lblSmTot_2.Text = "lblSmTot_2"
        '
        'cboSmTot_2
        '
        Me.cboSmTot_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmTot_2.FormattingEnabled = True
        Me.cboSmTot_2.Location = New System.Drawing.Point(168, 72)
        Me.cboSmTot_2.Name = "cboSmTot_2"
        Me.cboSmTot_2.Size = New System.Drawing.Size(160, 20)
        Me.cboSmTot_2.TabIndex = 5
        Me.cboSmTot_2.Tag = "2"
        '
        'lblSmTot_3
        '
        Me.lblSmTot_3.Location = New System.Drawing.Point(12, 105)
        Me.lblSmTot_3.Name = "lblSmTot_3"
        Me.lblSmTot_3.Size = New System.Drawing.Size(150, 20)
        Me.lblSmTot_3.TabIndex = 6
        Me.lblSmTot_3.Tag = "3"
        Me.lblSmTot_3.Text = "lblSmTot_3"
        '
        'cboSmTot_3
        '
        Me.cboSmTot_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmTot_3.FormattingEnabled = True
        Me.cboSmTot_3.Location = New System.Drawing.Point(168, 102)
        Me.cboSmTot_3.Name = "cboSmTot_3"
        Me.cboSmTot_3.Size = New System.Drawing.Size(160, 20)
        Me.cboSmTot_3.TabIndex = 7
        Me.cboSmTot_3.Tag = "3"
        '
        'frmSmTot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 144)
        Me.Controls.Add(Me.cboSmTot_3)
        Me.Controls.Add(Me.lblSmTot_3)
        Me.Controls.Add(Me.cboSmTot_2)
        Me.Controls.Add(Me.lblSmTot_2)
        Me.Controls.Add(Me.cboSmTot_1)
        Me.Controls.Add(Me.lblSmTot_1)
        Me.Controls.Add(Me.cboSmTot_0)
        Me.Controls.Add(Me.lblSmTot_0)
        Me.Name = "frmSmTot"
        Me.Text = "frmSmTot"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSmTot_0 As System.Windows.Forms.Label
    Friend WithEvents cboSmTot_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmTot_1 As System.Windows.Forms.Label
    Friend WithEvents cboSmTot_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmTot_2 As System.Windows.Forms.Label
    Friend WithEvents cboSmTot_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmTot_3 As System.Windows.Forms.Label
    Friend WithEvents cboSmTot_3 As System.Windows.Forms.ComboBox
End Class
