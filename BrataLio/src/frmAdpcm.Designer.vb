<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdpcm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdpcm))
        Me.btnAdpcm_0 = New System.Windows.Forms.Button
        Me.lblAdpcm_0 = New System.Windows.Forms.Label
        Me.listAdpcm_0 = New System.Windows.Forms.ListBox
        Me.lblAdpcm_1 = New System.Windows.Forms.Label
        Me.btnAdpcm_1 = New System.Windows.Forms.Button
        Me.lblAdpcm_3 = New System.Windows.Forms.Label
        Me.lblAdpcm_4 = New System.Windows.Forms.Label
        Me.lblAdpcm_5 = New System.Windows.Forms.Label
        Me.lblAdpcm_6 = New System.Windows.Forms.Label
        Me.lblAdpcm_2 = New System.Windows.Forms.Label
        Me.lblAdpcm_7 = New System.Windows.Forms.Label
        Me.lblAdpcm_8 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnAdpcm_0
        '
        Me.btnAdpcm_0.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnAdpcm_0.Location = New System.Drawing.Point(38, 161)
        Me.btnAdpcm_0.Name = "btnAdpcm_0"
        Me.btnAdpcm_0.Size = New System.Drawing.Size(226, 38)
        Me.btnAdpcm_0.TabIndex = 0
        Me.btnAdpcm_0.Tag = "0"
        Me.btnAdpcm_0.Text = "打开录音文件夹"
        Me.btnAdpcm_0.UseVisualStyleBackColor = True
        '
        'lblAdpcm_0
        '
        Me.lblAdpcm_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdpcm_0.Location = New System.Drawing.Point(12, 235)
        Me.lblAdpcm_0.Name = "lblAdpcm_0"
        Me.lblAdpcm_0.Size = New System.Drawing.Size(516, 20)
        Me.lblAdpcm_0.TabIndex = 103
        Me.lblAdpcm_0.Tag = "0"
        Me.lblAdpcm_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'listAdpcm_0
        '
        Me.listAdpcm_0.FormattingEnabled = True
        Me.listAdpcm_0.ItemHeight = 12
        Me.listAdpcm_0.Location = New System.Drawing.Point(4, 292)
        Me.listAdpcm_0.Name = "listAdpcm_0"
        Me.listAdpcm_0.Size = New System.Drawing.Size(524, 280)
        Me.listAdpcm_0.TabIndex = 104
        Me.listAdpcm_0.Tag = "0"
        '
        'lblAdpcm_1
        '
        Me.lblAdpcm_1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblAdpcm_1.ForeColor = System.Drawing.Color.Blue
        Me.lblAdpcm_1.Location = New System.Drawing.Point(120, 208)
        Me.lblAdpcm_1.Name = "lblAdpcm_1"
        Me.lblAdpcm_1.Size = New System.Drawing.Size(661, 20)
        Me.lblAdpcm_1.TabIndex = 105
        Me.lblAdpcm_1.Tag = "1"
        Me.lblAdpcm_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAdpcm_1
        '
        Me.btnAdpcm_1.Enabled = False
        Me.btnAdpcm_1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnAdpcm_1.Location = New System.Drawing.Point(302, 161)
        Me.btnAdpcm_1.Name = "btnAdpcm_1"
        Me.btnAdpcm_1.Size = New System.Drawing.Size(226, 38)
        Me.btnAdpcm_1.TabIndex = 106
        Me.btnAdpcm_1.Tag = "1"
        Me.btnAdpcm_1.Text = "录音导出"
        Me.btnAdpcm_1.UseVisualStyleBackColor = True
        '
        'lblAdpcm_3
        '
        Me.lblAdpcm_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdpcm_3.Location = New System.Drawing.Point(12, 31)
        Me.lblAdpcm_3.Name = "lblAdpcm_3"
        Me.lblAdpcm_3.Size = New System.Drawing.Size(769, 28)
        Me.lblAdpcm_3.TabIndex = 107
        Me.lblAdpcm_3.Tag = "3"
        Me.lblAdpcm_3.Text = "    1: 按住9键, 然后打开对讲机电源进入读SD卡模式"
        Me.lblAdpcm_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAdpcm_4
        '
        Me.lblAdpcm_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdpcm_4.Location = New System.Drawing.Point(12, 59)
        Me.lblAdpcm_4.Name = "lblAdpcm_4"
        Me.lblAdpcm_4.Size = New System.Drawing.Size(769, 28)
        Me.lblAdpcm_4.TabIndex = 108
        Me.lblAdpcm_4.Tag = "4"
        Me.lblAdpcm_4.Text = "    2: 插入USB线, 将SD卡的数据拷到电脑的文件夹中"
        Me.lblAdpcm_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAdpcm_5
        '
        Me.lblAdpcm_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdpcm_5.Location = New System.Drawing.Point(12, 87)
        Me.lblAdpcm_5.Name = "lblAdpcm_5"
        Me.lblAdpcm_5.Size = New System.Drawing.Size(769, 28)
        Me.lblAdpcm_5.TabIndex = 109
        Me.lblAdpcm_5.Tag = "5"
        Me.lblAdpcm_5.Text = "    3: 点击下面按钮""打开录音文件夹"", 选择步骤2中的文件夹"
        Me.lblAdpcm_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAdpcm_6
        '
        Me.lblAdpcm_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdpcm_6.Location = New System.Drawing.Point(12, 115)
        Me.lblAdpcm_6.Name = "lblAdpcm_6"
        Me.lblAdpcm_6.Size = New System.Drawing.Size(769, 28)
        Me.lblAdpcm_6.TabIndex = 110
        Me.lblAdpcm_6.Tag = "6"
        Me.lblAdpcm_6.Text = "    4: 最后点击""录音导出"", 等待导出完成"
        Me.lblAdpcm_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAdpcm_2
        '
        Me.lblAdpcm_2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblAdpcm_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdpcm_2.Location = New System.Drawing.Point(12, 3)
        Me.lblAdpcm_2.Name = "lblAdpcm_2"
        Me.lblAdpcm_2.Size = New System.Drawing.Size(478, 28)
        Me.lblAdpcm_2.TabIndex = 111
        Me.lblAdpcm_2.Tag = "2"
        Me.lblAdpcm_2.Text = "操作说明:"
        Me.lblAdpcm_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAdpcm_7
        '
        Me.lblAdpcm_7.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblAdpcm_7.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblAdpcm_7.Location = New System.Drawing.Point(12, 265)
        Me.lblAdpcm_7.Name = "lblAdpcm_7"
        Me.lblAdpcm_7.Size = New System.Drawing.Size(516, 20)
        Me.lblAdpcm_7.TabIndex = 112
        Me.lblAdpcm_7.Tag = "7"
        Me.lblAdpcm_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAdpcm_8
        '
        Me.lblAdpcm_8.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblAdpcm_8.ForeColor = System.Drawing.Color.Blue
        Me.lblAdpcm_8.Location = New System.Drawing.Point(12, 208)
        Me.lblAdpcm_8.Name = "lblAdpcm_8"
        Me.lblAdpcm_8.Size = New System.Drawing.Size(106, 20)
        Me.lblAdpcm_8.TabIndex = 113
        Me.lblAdpcm_8.Tag = "8"
        Me.lblAdpcm_8.Text = "文件夹路径:"
        Me.lblAdpcm_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmAdpcm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(810, 634)
        Me.Controls.Add(Me.lblAdpcm_8)
        Me.Controls.Add(Me.lblAdpcm_7)
        Me.Controls.Add(Me.lblAdpcm_2)
        Me.Controls.Add(Me.lblAdpcm_6)
        Me.Controls.Add(Me.lblAdpcm_5)
        Me.Controls.Add(Me.lblAdpcm_4)
        Me.Controls.Add(Me.lblAdpcm_3)
        Me.Controls.Add(Me.btnAdpcm_1)
        Me.Controls.Add(Me.lblAdpcm_1)
        Me.Controls.Add(Me.listAdpcm_0)
        Me.Controls.Add(Me.lblAdpcm_0)
        Me.Controls.Add(Me.btnAdpcm_0)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAdpcm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "录音导出"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAdpcm_0 As System.Windows.Forms.Button
    Friend WithEvents lblAdpcm_0 As System.Windows.Forms.Label
    Friend WithEvents listAdpcm_0 As System.Windows.Forms.ListBox
    Friend WithEvents lblAdpcm_1 As System.Windows.Forms.Label
    Friend WithEvents btnAdpcm_1 As System.Windows.Forms.Button
    Friend WithEvents lblAdpcm_3 As System.Windows.Forms.Label
    Friend WithEvents lblAdpcm_4 As System.Windows.Forms.Label
    Friend WithEvents lblAdpcm_5 As System.Windows.Forms.Label
    Friend WithEvents lblAdpcm_6 As System.Windows.Forms.Label
    Friend WithEvents lblAdpcm_2 As System.Windows.Forms.Label
    Friend WithEvents lblAdpcm_7 As System.Windows.Forms.Label
    Friend WithEvents lblAdpcm_8 As System.Windows.Forms.Label
End Class
