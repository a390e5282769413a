<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAboutSoft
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
        Me.panelAboutSoft_0 = New System.Windows.Forms.Panel()
        Me.grpAboutSoft_0 = New System.Windows.Forms.GroupBox()
        Me.lblAboutSoft_3 = New System.Windows.Forms.Label()
        Me.btnAboutSoft_0 = New System.Windows.Forms.Button()
        Me.lblAboutSoft_2 = New System.Windows.Forms.Label()
        Me.lblAboutSoft_1 = New System.Windows.Forms.Label()
        Me.panelAboutSoft_0.SuspendLayout()
        Me.grpAboutSoft_0.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelAboutSoft_0
        '
        Me.panelAboutSoft_0.Controls.Add(Me.grpAboutSoft_0)
        Me.panelAboutSoft_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelAboutSoft_0.Location = New System.Drawing.Point(0, 0)
        Me.panelAboutSoft_0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panelAboutSoft_0.Name = "panelAboutSoft_0"
        Me.panelAboutSoft_0.Size = New System.Drawing.Size(469, 190)
        Me.panelAboutSoft_0.TabIndex = 1
        '
        'grpAboutSoft_0
        '
        Me.grpAboutSoft_0.Controls.Add(Me.lblAboutSoft_3)
        Me.grpAboutSoft_0.Controls.Add(Me.btnAboutSoft_0)
        Me.grpAboutSoft_0.Controls.Add(Me.lblAboutSoft_2)
        Me.grpAboutSoft_0.Controls.Add(Me.lblAboutSoft_1)
        Me.grpAboutSoft_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpAboutSoft_0.Location = New System.Drawing.Point(0, -2)
        Me.grpAboutSoft_0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpAboutSoft_0.Name = "grpAboutSoft_0"
        Me.grpAboutSoft_0.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpAboutSoft_0.Size = New System.Drawing.Size(466, 192)
        Me.grpAboutSoft_0.TabIndex = 1
        Me.grpAboutSoft_0.TabStop = False
        '
        'lblAboutSoft_3
        '
        Me.lblAboutSoft_3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblAboutSoft_3.Location = New System.Drawing.Point(75, 96)
        Me.lblAboutSoft_3.Name = "lblAboutSoft_3"
        Me.lblAboutSoft_3.Size = New System.Drawing.Size(370, 24)
        Me.lblAboutSoft_3.TabIndex = 3
        Me.lblAboutSoft_3.Tag = "3"
        Me.lblAboutSoft_3.Text = "版权所有 (C) 2015-2019"
        Me.lblAboutSoft_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAboutSoft_0
        '
        Me.btnAboutSoft_0.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnAboutSoft_0.Location = New System.Drawing.Point(166, 144)
        Me.btnAboutSoft_0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnAboutSoft_0.Name = "btnAboutSoft_0"
        Me.btnAboutSoft_0.Size = New System.Drawing.Size(108, 28)
        Me.btnAboutSoft_0.TabIndex = 2
        Me.btnAboutSoft_0.Tag = "0"
        Me.btnAboutSoft_0.Text = "OK"
        Me.btnAboutSoft_0.UseVisualStyleBackColor = True
        '
        'lblAboutSoft_2
        '
        Me.lblAboutSoft_2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblAboutSoft_2.Location = New System.Drawing.Point(75, 59)
        Me.lblAboutSoft_2.Name = "lblAboutSoft_2"
        Me.lblAboutSoft_2.Size = New System.Drawing.Size(370, 24)
        Me.lblAboutSoft_2.TabIndex = 2
        Me.lblAboutSoft_2.Tag = "2"
        Me.lblAboutSoft_2.Text = "发布时间: 2017.07.15"
        Me.lblAboutSoft_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAboutSoft_1
        '
        Me.lblAboutSoft_1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblAboutSoft_1.Location = New System.Drawing.Point(75, 22)
        Me.lblAboutSoft_1.Name = "lblAboutSoft_1"
        Me.lblAboutSoft_1.Size = New System.Drawing.Size(370, 24)
        Me.lblAboutSoft_1.TabIndex = 1
        Me.lblAboutSoft_1.Tag = "1"
        Me.lblAboutSoft_1.Text = "中英文版: V1.0"
        Me.lblAboutSoft_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmAboutSoft
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(469, 190)
        Me.Controls.Add(Me.panelAboutSoft_0)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAboutSoft"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.panelAboutSoft_0.ResumeLayout(False)
        Me.grpAboutSoft_0.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelAboutSoft_0 As System.Windows.Forms.Panel
    Friend WithEvents grpAboutSoft_0 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAboutSoft_0 As System.Windows.Forms.Button
    Friend WithEvents lblAboutSoft_2 As System.Windows.Forms.Label
    Friend WithEvents lblAboutSoft_1 As System.Windows.Forms.Label
    Friend WithEvents lblAboutSoft_3 As System.Windows.Forms.Label
End Class
