<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFetchExtDatToFile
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
        Me.lblFetchExtDatToFile_0 = New System.Windows.Forms.Label()
        Me.tmrFetchExtDatToFile_0 = New System.Windows.Forms.Timer(Me.components)
        Me.lblFetchExtDatToFile_1 = New System.Windows.Forms.Label()
        Me.lstFetchExtDatToFile_0 = New System.Windows.Forms.ListBox()
        Me.chkFetchExtDatToFile_0 = New System.Windows.Forms.CheckBox()
        Me.tmrFetchExtDatToFile_1 = New System.Windows.Forms.Timer(Me.components)
        Me.chkFetchExtDatToFile_1 = New System.Windows.Forms.CheckBox()
        Me.lstFetchExtDatToFile_1 = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lblFetchExtDatToFile_0
        '
        Me.lblFetchExtDatToFile_0.Font = New System.Drawing.Font("宋体", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblFetchExtDatToFile_0.ForeColor = System.Drawing.Color.Red
        Me.lblFetchExtDatToFile_0.Location = New System.Drawing.Point(14, 20)
        Me.lblFetchExtDatToFile_0.Name = "lblFetchExtDatToFile_0"
        Me.lblFetchExtDatToFile_0.Size = New System.Drawing.Size(1409, 93)
        Me.lblFetchExtDatToFile_0.TabIndex = 0
        Me.lblFetchExtDatToFile_0.Tag = "0"
        Me.lblFetchExtDatToFile_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrFetchExtDatToFile_0
        '
        Me.tmrFetchExtDatToFile_0.Tag = "0"
        '
        'lblFetchExtDatToFile_1
        '
        Me.lblFetchExtDatToFile_1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblFetchExtDatToFile_1.ForeColor = System.Drawing.Color.Red
        Me.lblFetchExtDatToFile_1.Location = New System.Drawing.Point(14, 131)
        Me.lblFetchExtDatToFile_1.Name = "lblFetchExtDatToFile_1"
        Me.lblFetchExtDatToFile_1.Size = New System.Drawing.Size(1409, 33)
        Me.lblFetchExtDatToFile_1.TabIndex = 1
        Me.lblFetchExtDatToFile_1.Tag = "1"
        Me.lblFetchExtDatToFile_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstFetchExtDatToFile_0
        '
        Me.lstFetchExtDatToFile_0.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lstFetchExtDatToFile_0.FormattingEnabled = True
        Me.lstFetchExtDatToFile_0.ItemHeight = 16
        Me.lstFetchExtDatToFile_0.Location = New System.Drawing.Point(0, 532)
        Me.lstFetchExtDatToFile_0.Name = "lstFetchExtDatToFile_0"
        Me.lstFetchExtDatToFile_0.Size = New System.Drawing.Size(1435, 244)
        Me.lstFetchExtDatToFile_0.TabIndex = 20
        Me.lstFetchExtDatToFile_0.Tag = "0"
        '
        'chkFetchExtDatToFile_0
        '
        Me.chkFetchExtDatToFile_0.AutoSize = True
        Me.chkFetchExtDatToFile_0.Checked = True
        Me.chkFetchExtDatToFile_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFetchExtDatToFile_0.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkFetchExtDatToFile_0.Location = New System.Drawing.Point(32, 189)
        Me.chkFetchExtDatToFile_0.Name = "chkFetchExtDatToFile_0"
        Me.chkFetchExtDatToFile_0.Size = New System.Drawing.Size(104, 23)
        Me.chkFetchExtDatToFile_0.TabIndex = 21
        Me.chkFetchExtDatToFile_0.Tag = "0"
        Me.chkFetchExtDatToFile_0.Text = "自动退出"
        Me.chkFetchExtDatToFile_0.UseVisualStyleBackColor = True
        '
        'tmrFetchExtDatToFile_1
        '
        Me.tmrFetchExtDatToFile_1.Interval = 1000
        Me.tmrFetchExtDatToFile_1.Tag = "1"
        '
        'chkFetchExtDatToFile_1
        '
        Me.chkFetchExtDatToFile_1.AutoSize = True
        Me.chkFetchExtDatToFile_1.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkFetchExtDatToFile_1.Location = New System.Drawing.Point(269, 189)
        Me.chkFetchExtDatToFile_1.Name = "chkFetchExtDatToFile_1"
        Me.chkFetchExtDatToFile_1.Size = New System.Drawing.Size(663, 23)
        Me.chkFetchExtDatToFile_1.TabIndex = 22
        Me.chkFetchExtDatToFile_1.Tag = "1"
        Me.chkFetchExtDatToFile_1.Text = "打勾:全部转化, 不打勾:根据文件转化(ExtDat_SingleConvFlagFile.txt)"
        Me.chkFetchExtDatToFile_1.UseVisualStyleBackColor = True
        '
        'lstFetchExtDatToFile_1
        '
        Me.lstFetchExtDatToFile_1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lstFetchExtDatToFile_1.FormattingEnabled = True
        Me.lstFetchExtDatToFile_1.ItemHeight = 16
        Me.lstFetchExtDatToFile_1.Location = New System.Drawing.Point(0, 231)
        Me.lstFetchExtDatToFile_1.Name = "lstFetchExtDatToFile_1"
        Me.lstFetchExtDatToFile_1.Size = New System.Drawing.Size(1435, 292)
        Me.lstFetchExtDatToFile_1.TabIndex = 23
        Me.lstFetchExtDatToFile_1.Tag = "1"
        '
        'frmFetchExtDatToFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1435, 778)
        Me.Controls.Add(Me.lstFetchExtDatToFile_1)
        Me.Controls.Add(Me.chkFetchExtDatToFile_1)
        Me.Controls.Add(Me.chkFetchExtDatToFile_0)
        Me.Controls.Add(Me.lstFetchExtDatToFile_0)
        Me.Controls.Add(Me.lblFetchExtDatToFile_1)
        Me.Controls.Add(Me.lblFetchExtDatToFile_0)
        Me.Name = "frmFetchExtDatToFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "提取外部数据到文件  2026.07.25   V1.0"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFetchExtDatToFile_0 As System.Windows.Forms.Label
    Friend WithEvents tmrFetchExtDatToFile_0 As System.Windows.Forms.Timer
    Friend WithEvents lblFetchExtDatToFile_1 As System.Windows.Forms.Label
    Friend WithEvents lstFetchExtDatToFile_0 As System.Windows.Forms.ListBox
    Friend WithEvents chkFetchExtDatToFile_0 As System.Windows.Forms.CheckBox
    Friend WithEvents tmrFetchExtDatToFile_1 As System.Windows.Forms.Timer
    Friend WithEvents chkFetchExtDatToFile_1 As System.Windows.Forms.CheckBox
    Friend WithEvents lstFetchExtDatToFile_1 As System.Windows.Forms.ListBox
End Class
