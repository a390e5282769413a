<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWriteHzZm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWriteHzZm))
        Me.btnWriteHzZm_0 = New System.Windows.Forms.Button()
        Me.btnWriteHzZm_1 = New System.Windows.Forms.Button()
        Me.chkWriteHzZm_0 = New System.Windows.Forms.CheckBox()
        Me.lblWriteHzZm_0 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnWriteHzZm_0
        '
        Me.btnWriteHzZm_0.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnWriteHzZm_0.Location = New System.Drawing.Point(134, 28)
        Me.btnWriteHzZm_0.Name = "btnWriteHzZm_0"
        Me.btnWriteHzZm_0.Size = New System.Drawing.Size(349, 65)
        Me.btnWriteHzZm_0.TabIndex = 0
        Me.btnWriteHzZm_0.Tag = "0"
        Me.btnWriteHzZm_0.Text = "写入汉字16*16 字库"
        Me.btnWriteHzZm_0.UseVisualStyleBackColor = True
        '
        'btnWriteHzZm_1
        '
        Me.btnWriteHzZm_1.Location = New System.Drawing.Point(501, 61)
        Me.btnWriteHzZm_1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnWriteHzZm_1.Name = "btnWriteHzZm_1"
        Me.btnWriteHzZm_1.Size = New System.Drawing.Size(169, 32)
        Me.btnWriteHzZm_1.TabIndex = 62
        Me.btnWriteHzZm_1.Tag = "1"
        Me.btnWriteHzZm_1.Text = "串口"
        Me.btnWriteHzZm_1.UseVisualStyleBackColor = True
        '
        'chkWriteHzZm_0
        '
        Me.chkWriteHzZm_0.Location = New System.Drawing.Point(501, 29)
        Me.chkWriteHzZm_0.Margin = New System.Windows.Forms.Padding(4)
        Me.chkWriteHzZm_0.Name = "chkWriteHzZm_0"
        Me.chkWriteHzZm_0.Size = New System.Drawing.Size(169, 26)
        Me.chkWriteHzZm_0.TabIndex = 61
        Me.chkWriteHzZm_0.Tag = "0"
        Me.chkWriteHzZm_0.Text = "退出通信"
        Me.chkWriteHzZm_0.UseVisualStyleBackColor = True
        '
        'lblWriteHzZm_0
        '
        Me.lblWriteHzZm_0.ForeColor = System.Drawing.Color.Red
        Me.lblWriteHzZm_0.Location = New System.Drawing.Point(32, 118)
        Me.lblWriteHzZm_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWriteHzZm_0.Name = "lblWriteHzZm_0"
        Me.lblWriteHzZm_0.Size = New System.Drawing.Size(616, 61)
        Me.lblWriteHzZm_0.TabIndex = 60
        Me.lblWriteHzZm_0.Tag = "0"
        Me.lblWriteHzZm_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmWriteHzZm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(678, 192)
        Me.Controls.Add(Me.btnWriteHzZm_1)
        Me.Controls.Add(Me.chkWriteHzZm_0)
        Me.Controls.Add(Me.lblWriteHzZm_0)
        Me.Controls.Add(Me.btnWriteHzZm_0)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWriteHzZm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "写入字库"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnWriteHzZm_0 As System.Windows.Forms.Button
    Friend WithEvents btnWriteHzZm_1 As System.Windows.Forms.Button
    Friend WithEvents chkWriteHzZm_0 As CheckBox
    Friend WithEvents lblWriteHzZm_0 As System.Windows.Forms.Label
End Class
