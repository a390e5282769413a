<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMultiMain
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.toolNew = New System.Windows.Forms.ToolStripButton()
        Me.toolOpen = New System.Windows.Forms.ToolStripButton()
        Me.toolSave = New System.Windows.Forms.ToolStripButton()
        Me.toolSs8 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolRead = New System.Windows.Forms.ToolStripButton()
        Me.toolWrite = New System.Windows.Forms.ToolStripButton()
        Me.toolSs9 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolWrSysTime = New System.Windows.Forms.ToolStripButton()
        Me.toolSs10 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolSet = New System.Windows.Forms.ToolStripButton()
        Me.toolSs11 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolAbout = New System.Windows.Forms.ToolStripButton()
        Me.toolSs12 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolExit = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tstatusReady = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tstatusFilePath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tstatusComPort = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tstatusModel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toollblPercent = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkMultiMain_AutoWr = New System.Windows.Forms.CheckBox()
        Me.lblMultiMain_0 = New System.Windows.Forms.Label()
        Me.tvMultiMain = New System.Windows.Forms.TreeView()
        Me.tmrMultiMain_4 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrMultiMain_6 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolNew, Me.toolOpen, Me.toolSave, Me.toolSs8, Me.toolRead, Me.toolWrite, Me.toolSs9, Me.toolWrSysTime, Me.toolSs10, Me.toolSet, Me.toolSs11, Me.toolAbout, Me.toolSs12, Me.toolExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1024, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'toolNew
        '
        Me.toolNew.Name = "toolNew"
        Me.toolNew.Size = New System.Drawing.Size(60, 22)
        Me.toolNew.Text = "toolNew"
        '
        'toolOpen
        '
        Me.toolOpen.Name = "toolOpen"
        Me.toolOpen.Size = New System.Drawing.Size(64, 22)
        Me.toolOpen.Text = "toolOpen"
        '
        'toolSave
        '
        Me.toolSave.Name = "toolSave"
        Me.toolSave.Size = New System.Drawing.Size(64, 22)
        Me.toolSave.Text = "toolSave"
        '
        'toolSs8
        '
        Me.toolSs8.Name = "toolSs8"
        Me.toolSs8.Size = New System.Drawing.Size(6, 25)
        '
        'toolRead
        '
        Me.toolRead.Name = "toolRead"
        Me.toolRead.Size = New System.Drawing.Size(64, 22)
        Me.toolRead.Text = "toolRead"
        '
        'toolWrite
        '
        Me.toolWrite.Name = "toolWrite"
        Me.toolWrite.Size = New System.Drawing.Size(72, 22)
        Me.toolWrite.Text = "toolWrite"
        '
        'toolSs9
        '
        Me.toolSs9.Name = "toolSs9"
        Me.toolSs9.Size = New System.Drawing.Size(6, 25)
        '
        'toolWrSysTime
        '
        Me.toolWrSysTime.Name = "toolWrSysTime"
        Me.toolWrSysTime.Size = New System.Drawing.Size(104, 22)
        Me.toolWrSysTime.Text = "toolWrSysTime"
        '
        'toolSs10
        '
        Me.toolSs10.Name = "toolSs10"
        Me.toolSs10.Size = New System.Drawing.Size(6, 25)
        '
        'toolSet
        '
        Me.toolSet.Name = "toolSet"
        Me.toolSet.Size = New System.Drawing.Size(60, 22)
        Me.toolSet.Text = "toolSet"
        '
        'toolSs11
        '
        Me.toolSs11.Name = "toolSs11"
        Me.toolSs11.Size = New System.Drawing.Size(6, 25)
        '
        'toolAbout
        '
        Me.toolAbout.Name = "toolAbout"
        Me.toolAbout.Size = New System.Drawing.Size(72, 22)
        Me.toolAbout.Text = "toolAbout"
        '
        'toolSs12
        '
        Me.toolSs12.Name = "toolSs12"
        Me.toolSs12.Size = New System.Drawing.Size(6, 25)
        '
        'toolExit
        '
        Me.toolExit.Name = "toolExit"
        Me.toolExit.Size = New System.Drawing.Size(64, 22)
        Me.toolExit.Text = "toolExit"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstatusReady, Me.tstatusFilePath, Me.tstatusComPort, Me.tstatusModel, Me.toollblPercent})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 678)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1024, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tstatusReady
        '
        Me.tstatusReady.Name = "tstatusReady"
        Me.tstatusReady.Size = New System.Drawing.Size(96, 17)
        Me.tstatusReady.Text = "tstatusReady"
        '
        'tstatusFilePath
        '
        Me.tstatusFilePath.Name = "tstatusFilePath"
        Me.tstatusFilePath.Size = New System.Drawing.Size(120, 17)
        Me.tstatusFilePath.Text = "tstatusFilePath"
        '
        'tstatusComPort
        '
        Me.tstatusComPort.Name = "tstatusComPort"
        Me.tstatusComPort.Size = New System.Drawing.Size(112, 17)
        Me.tstatusComPort.Text = "tstatusComPort"
        '
        'tstatusModel
        '
        Me.tstatusModel.Name = "tstatusModel"
        Me.tstatusModel.Size = New System.Drawing.Size(96, 17)
        Me.tstatusModel.Text = "tstatusModel"
        '
        'toollblPercent
        '
        Me.toollblPercent.Name = "toollblPercent"
        Me.toollblPercent.Size = New System.Drawing.Size(112, 17)
        Me.toollblPercent.Text = "toollblPercent"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblMultiMain_0)
        Me.Panel1.Controls.Add(Me.chkMultiMain_AutoWr)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 648)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1024, 30)
        Me.Panel1.TabIndex = 2
        '
        'chkMultiMain_AutoWr
        '
        Me.chkMultiMain_AutoWr.Location = New System.Drawing.Point(12, 6)
        Me.chkMultiMain_AutoWr.Name = "chkMultiMain_AutoWr"
        Me.chkMultiMain_AutoWr.Size = New System.Drawing.Size(310, 20)
        Me.chkMultiMain_AutoWr.TabIndex = 0
        Me.chkMultiMain_AutoWr.Text = "chkMultiMain_AutoWr"
        Me.chkMultiMain_AutoWr.UseVisualStyleBackColor = True
        '
        'lblMultiMain_0
        '
        Me.lblMultiMain_0.Location = New System.Drawing.Point(340, 9)
        Me.lblMultiMain_0.Name = "lblMultiMain_0"
        Me.lblMultiMain_0.Size = New System.Drawing.Size(310, 20)
        Me.lblMultiMain_0.TabIndex = 1
        Me.lblMultiMain_0.Tag = "0"
        Me.lblMultiMain_0.Text = "lblMultiMain_0"
        '
        'tvMultiMain
        '
        Me.tvMultiMain.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvMultiMain.Location = New System.Drawing.Point(0, 25)
        Me.tvMultiMain.Name = "tvMultiMain"
        Me.tvMultiMain.Size = New System.Drawing.Size(220, 623)
        Me.tvMultiMain.TabIndex = 1
        '
        'tmrMultiMain_4
        '
        Me.tmrMultiMain_4.Tag = "4"
        '
        'tmrMultiMain_6
        '
        Me.tmrMultiMain_6.Tag = "6"
        '
        'frmMultiMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.Controls.Add(Me.tvMultiMain)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.IsMdiContainer = True
        Me.Name = "frmMultiMain"
        Me.Text = "frmMultiMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents toolNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSs8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSs9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolWrSysTime As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSs10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolSet As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSs11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolAbout As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSs12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tstatusReady As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tstatusFilePath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tstatusComPort As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tstatusModel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents toollblPercent As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkMultiMain_AutoWr As System.Windows.Forms.CheckBox
    Friend WithEvents lblMultiMain_0 As System.Windows.Forms.Label
    Friend WithEvents tvMultiMain As System.Windows.Forms.TreeView
    Friend WithEvents tmrMultiMain_4 As System.Windows.Forms.Timer
    Friend WithEvents tmrMultiMain_6 As System.Windows.Forms.Timer
End Class
