<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRwCom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRwCom))
        Me.lblRwCom_0 = New System.Windows.Forms.Label()
        Me.prgRwCom_0 = New System.Windows.Forms.ProgressBar()
        Me.btnRwCom_0 = New System.Windows.Forms.Button()
        Me.btnRwCom_1 = New System.Windows.Forms.Button()
        Me.chkRwCom_0 = New System.Windows.Forms.CheckBox()
        Me.chkRwCom_1 = New System.Windows.Forms.CheckBox()
        Me.chkRwCom_2 = New System.Windows.Forms.CheckBox()
        Me.lstRwCom_0 = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.picRwCom_0 = New System.Windows.Forms.PictureBox()
        Me.tmrRwCom_0 = New System.Windows.Forms.Timer(Me.components)
        Me.btnRwCom_2 = New System.Windows.Forms.Button()
        Me.lblRwCom_1 = New System.Windows.Forms.Label()
        Me.lblRwCom_2 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picRwCom_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRwCom_0
        '
        Me.lblRwCom_0.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblRwCom_0.Location = New System.Drawing.Point(9, 14)
        Me.lblRwCom_0.Name = "lblRwCom_0"
        Me.lblRwCom_0.Size = New System.Drawing.Size(408, 30)
        Me.lblRwCom_0.TabIndex = 0
        Me.lblRwCom_0.Tag = "0"
        Me.lblRwCom_0.Text = "请单击[确定]继续......"
        '
        'prgRwCom_0
        '
        Me.prgRwCom_0.Location = New System.Drawing.Point(6, 53)
        Me.prgRwCom_0.MarqueeAnimationSpeed = 90
        Me.prgRwCom_0.Name = "prgRwCom_0"
        Me.prgRwCom_0.Size = New System.Drawing.Size(455, 32)
        Me.prgRwCom_0.Step = 1
        Me.prgRwCom_0.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgRwCom_0.TabIndex = 1
        Me.prgRwCom_0.Tag = "0"
        '
        'btnRwCom_0
        '
        Me.btnRwCom_0.Location = New System.Drawing.Point(190, 110)
        Me.btnRwCom_0.Name = "btnRwCom_0"
        Me.btnRwCom_0.Size = New System.Drawing.Size(89, 36)
        Me.btnRwCom_0.TabIndex = 2
        Me.btnRwCom_0.Tag = "0"
        Me.btnRwCom_0.Text = "确定"
        Me.btnRwCom_0.UseVisualStyleBackColor = True
        '
        'btnRwCom_1
        '
        Me.btnRwCom_1.Location = New System.Drawing.Point(398, 211)
        Me.btnRwCom_1.Name = "btnRwCom_1"
        Me.btnRwCom_1.Size = New System.Drawing.Size(89, 36)
        Me.btnRwCom_1.TabIndex = 3
        Me.btnRwCom_1.Tag = "1"
        Me.btnRwCom_1.Text = "取消"
        Me.btnRwCom_1.UseVisualStyleBackColor = True
        Me.btnRwCom_1.Visible = False
        '
        'chkRwCom_0
        '
        Me.chkRwCom_0.AutoSize = True
        Me.chkRwCom_0.Checked = True
        Me.chkRwCom_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRwCom_0.Location = New System.Drawing.Point(398, 189)
        Me.chkRwCom_0.Name = "chkRwCom_0"
        Me.chkRwCom_0.Size = New System.Drawing.Size(60, 16)
        Me.chkRwCom_0.TabIndex = 7
        Me.chkRwCom_0.Tag = "0"
        Me.chkRwCom_0.Text = "Update"
        Me.chkRwCom_0.UseVisualStyleBackColor = True
        Me.chkRwCom_0.Visible = False
        '
        'chkRwCom_1
        '
        Me.chkRwCom_1.AutoSize = True
        Me.chkRwCom_1.Location = New System.Drawing.Point(398, 167)
        Me.chkRwCom_1.Name = "chkRwCom_1"
        Me.chkRwCom_1.Size = New System.Drawing.Size(42, 16)
        Me.chkRwCom_1.TabIndex = 8
        Me.chkRwCom_1.Tag = "1"
        Me.chkRwCom_1.Text = "Now"
        Me.chkRwCom_1.UseVisualStyleBackColor = True
        Me.chkRwCom_1.Visible = False
        '
        'chkRwCom_2
        '
        Me.chkRwCom_2.Location = New System.Drawing.Point(13, 130)
        Me.chkRwCom_2.Name = "chkRwCom_2"
        Me.chkRwCom_2.Size = New System.Drawing.Size(146, 16)
        Me.chkRwCom_2.TabIndex = 26
        Me.chkRwCom_2.Tag = "2"
        Me.chkRwCom_2.Text = "退出通信"
        Me.chkRwCom_2.UseVisualStyleBackColor = True
        '
        'lstRwCom_0
        '
        Me.lstRwCom_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstRwCom_0.FormattingEnabled = True
        Me.lstRwCom_0.ItemHeight = 12
        Me.lstRwCom_0.Location = New System.Drawing.Point(2, 16)
        Me.lstRwCom_0.Margin = New System.Windows.Forms.Padding(2)
        Me.lstRwCom_0.Name = "lstRwCom_0"
        Me.lstRwCom_0.Size = New System.Drawing.Size(388, 527)
        Me.lstRwCom_0.TabIndex = 27
        Me.lstRwCom_0.Tag = "0"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstRwCom_0)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 151)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(392, 545)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        '
        'picRwCom_0
        '
        Me.picRwCom_0.Image = CType(resources.GetObject("picRwCom_0.Image"), System.Drawing.Image)
        Me.picRwCom_0.Location = New System.Drawing.Point(423, 12)
        Me.picRwCom_0.Name = "picRwCom_0"
        Me.picRwCom_0.Size = New System.Drawing.Size(34, 33)
        Me.picRwCom_0.TabIndex = 65
        Me.picRwCom_0.TabStop = False
        Me.picRwCom_0.Tag = "0"
        Me.picRwCom_0.Visible = False
        '
        'tmrRwCom_0
        '
        Me.tmrRwCom_0.Interval = 350
        Me.tmrRwCom_0.Tag = "0"
        '
        'btnRwCom_2
        '
        Me.btnRwCom_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRwCom_2.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.btnRwCom_2.Location = New System.Drawing.Point(452, 135)
        Me.btnRwCom_2.Name = "btnRwCom_2"
        Me.btnRwCom_2.Size = New System.Drawing.Size(15, 20)
        Me.btnRwCom_2.TabIndex = 66
        Me.btnRwCom_2.Tag = "2"
        Me.btnRwCom_2.Text = "U"
        Me.btnRwCom_2.UseVisualStyleBackColor = True
        Me.btnRwCom_2.Visible = False
        '
        'lblRwCom_1
        '
        Me.lblRwCom_1.ForeColor = System.Drawing.Color.Violet
        Me.lblRwCom_1.Location = New System.Drawing.Point(320, 97)
        Me.lblRwCom_1.Name = "lblRwCom_1"
        Me.lblRwCom_1.Size = New System.Drawing.Size(137, 20)
        Me.lblRwCom_1.TabIndex = 67
        Me.lblRwCom_1.Tag = "1"
        Me.lblRwCom_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRwCom_1.Visible = False
        '
        'lblRwCom_2
        '
        Me.lblRwCom_2.ForeColor = System.Drawing.Color.Violet
        Me.lblRwCom_2.Location = New System.Drawing.Point(304, 131)
        Me.lblRwCom_2.Name = "lblRwCom_2"
        Me.lblRwCom_2.Size = New System.Drawing.Size(140, 20)
        Me.lblRwCom_2.TabIndex = 68
        Me.lblRwCom_2.Tag = "2"
        Me.lblRwCom_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRwCom_2.Visible = False
        '
        'frmRwCom
        '
        Me.AcceptButton = Me.btnRwCom_0
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(469, 156)
        Me.Controls.Add(Me.lblRwCom_2)
        Me.Controls.Add(Me.lblRwCom_1)
        Me.Controls.Add(Me.btnRwCom_2)
        Me.Controls.Add(Me.picRwCom_0)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkRwCom_2)
        Me.Controls.Add(Me.chkRwCom_1)
        Me.Controls.Add(Me.chkRwCom_0)
        Me.Controls.Add(Me.btnRwCom_1)
        Me.Controls.Add(Me.btnRwCom_0)
        Me.Controls.Add(Me.prgRwCom_0)
        Me.Controls.Add(Me.lblRwCom_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRwCom"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "从对讲机读取数据"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.picRwCom_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRwCom_0 As System.Windows.Forms.Label
    Friend WithEvents prgRwCom_0 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnRwCom_0 As System.Windows.Forms.Button
    Friend WithEvents btnRwCom_1 As System.Windows.Forms.Button
    Friend WithEvents chkRwCom_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRwCom_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRwCom_2 As System.Windows.Forms.CheckBox
    Friend WithEvents lstRwCom_0 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents picRwCom_0 As System.Windows.Forms.PictureBox
    Friend WithEvents tmrRwCom_0 As System.Windows.Forms.Timer
    Friend WithEvents btnRwCom_2 As System.Windows.Forms.Button
    Friend WithEvents lblRwCom_1 As System.Windows.Forms.Label
    Friend WithEvents lblRwCom_2 As System.Windows.Forms.Label
End Class
