<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecord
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
        Me.lblCard = New System.Windows.Forms.Label()
        Me.btnScan = New System.Windows.Forms.Button()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.btnOutDir = New System.Windows.Forms.Button()
        Me.txtOutDir = New System.Windows.Forms.TextBox()
        Me.btnConvert = New System.Windows.Forms.Button()
        Me.pbConvert = New System.Windows.Forms.ProgressBar()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.grpDev = New System.Windows.Forms.GroupBox()
        Me.cboPort = New System.Windows.Forms.ComboBox()
        Me.cboBaud = New System.Windows.Forms.ComboBox()
        Me.btnOpenPort = New System.Windows.Forms.Button()
        Me.btnDevStatus = New System.Windows.Forms.Button()
        Me.btnPlayDev = New System.Windows.Forms.Button()
        Me.btnStopDev = New System.Windows.Forms.Button()
        Me.lblDev = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SuspendLayout()
        '
        'lblCard
        '
        Me.lblCard.AutoSize = True
        Me.lblCard.Location = New System.Drawing.Point(12, 15)
        Me.lblCard.Name = "lblCard"
        Me.lblCard.Size = New System.Drawing.Size(67, 12)
        Me.lblCard.TabIndex = 0
        Me.lblCard.Text = "SD卡目录:"
        '
        'btnScan
        '
        Me.btnScan.Location = New System.Drawing.Point(150, 10)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(75, 23)
        Me.btnScan.TabIndex = 1
        Me.btnScan.Text = "扫描SD卡..."
        Me.btnScan.UseVisualStyleBackColor = True
        '
        'lstFiles
        '
        Me.lstFiles.FormattingEnabled = True
        Me.lstFiles.ItemHeight = 12
        Me.lstFiles.Location = New System.Drawing.Point(12, 40)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstFiles.Size = New System.Drawing.Size(560, 316)
        Me.lstFiles.TabIndex = 2
        '
        'btnOutDir
        '
        Me.btnOutDir.Location = New System.Drawing.Point(760, 63)
        Me.btnOutDir.Name = "btnOutDir"
        Me.btnOutDir.Size = New System.Drawing.Size(75, 23)
        Me.btnOutDir.TabIndex = 3
        Me.btnOutDir.Text = "选择输出..."
        Me.btnOutDir.UseVisualStyleBackColor = True
        '
        'txtOutDir
        '
        Me.txtOutDir.Location = New System.Drawing.Point(590, 66)
        Me.txtOutDir.Name = "txtOutDir"
        Me.txtOutDir.Size = New System.Drawing.Size(164, 21)
        Me.txtOutDir.TabIndex = 4
        '
        'btnConvert
        '
        Me.btnConvert.Location = New System.Drawing.Point(590, 10)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(140, 23)
        Me.btnConvert.TabIndex = 5
        Me.btnConvert.Text = "转换选中 -> WAV"
        Me.btnConvert.UseVisualStyleBackColor = True
        '
        'pbConvert
        '
        Me.pbConvert.Location = New System.Drawing.Point(12, 363)
        Me.pbConvert.Name = "pbConvert"
        Me.pbConvert.Size = New System.Drawing.Size(823, 23)
        Me.pbConvert.TabIndex = 6
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(12, 392)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(65, 12)
        Me.lblInfo.TabIndex = 7
        Me.lblInfo.Text = "就绪(未扫描)"
        '
        'grpDev
        '
        Me.grpDev.Controls.Add(Me.cboPort)
        Me.grpDev.Controls.Add(Me.cboBaud)
        Me.grpDev.Controls.Add(Me.btnOpenPort)
        Me.grpDev.Controls.Add(Me.btnDevStatus)
        Me.grpDev.Controls.Add(Me.btnPlayDev)
        Me.grpDev.Controls.Add(Me.btnStopDev)
        Me.grpDev.Controls.Add(Me.lblDev)
        Me.grpDev.Location = New System.Drawing.Point(590, 95)
        Me.grpDev.Name = "grpDev"
        Me.grpDev.Size = New System.Drawing.Size(245, 261)
        Me.grpDev.TabIndex = 8
        Me.grpDev.TabStop = False
        Me.grpDev.Text = "机器串口控制(写频口)"
        '
        'cboPort
        '
        Me.cboPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPort.FormattingEnabled = True
        Me.cboPort.Location = New System.Drawing.Point(12, 22)
        Me.cboPort.Name = "cboPort"
        Me.cboPort.Size = New System.Drawing.Size(100, 20)
        Me.cboPort.TabIndex = 0
        '
        'cboBaud
        '
        Me.cboBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaud.FormattingEnabled = True
        Me.cboBaud.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.cboBaud.Location = New System.Drawing.Point(120, 22)
        Me.cboBaud.Name = "cboBaud"
        Me.cboBaud.Size = New System.Drawing.Size(70, 20)
        Me.cboBaud.TabIndex = 1
        '
        'btnOpenPort
        '
        Me.btnOpenPort.Location = New System.Drawing.Point(12, 50)
        Me.btnOpenPort.Name = "btnOpenPort"
        Me.btnOpenPort.Size = New System.Drawing.Size(178, 23)
        Me.btnOpenPort.TabIndex = 2
        Me.btnOpenPort.Text = "打开串口"
        Me.btnOpenPort.UseVisualStyleBackColor = True
        '
        'btnDevStatus
        '
        Me.btnDevStatus.Location = New System.Drawing.Point(12, 79)
        Me.btnDevStatus.Name = "btnDevStatus"
        Me.btnDevStatus.Size = New System.Drawing.Size(178, 23)
        Me.btnDevStatus.TabIndex = 3
        Me.btnDevStatus.Text = "读取机器状态"
        Me.btnDevStatus.UseVisualStyleBackColor = True
        '
        'btnPlayDev
        '
        Me.btnPlayDev.Location = New System.Drawing.Point(12, 108)
        Me.btnPlayDev.Name = "btnPlayDev"
        Me.btnPlayDev.Size = New System.Drawing.Size(178, 23)
        Me.btnPlayDev.TabIndex = 4
        Me.btnPlayDev.Text = "机器播放选中录音"
        Me.btnPlayDev.UseVisualStyleBackColor = True
        '
        'btnStopDev
        '
        Me.btnStopDev.Location = New System.Drawing.Point(12, 137)
        Me.btnStopDev.Name = "btnStopDev"
        Me.btnStopDev.Size = New System.Drawing.Size(178, 23)
        Me.btnStopDev.TabIndex = 5
        Me.btnStopDev.Text = "停止机器播放"
        Me.btnStopDev.UseVisualStyleBackColor = True
        '
        'lblDev
        '
        Me.lblDev.Location = New System.Drawing.Point(12, 164)
        Me.lblDev.Name = "lblDev"
        Me.lblDev.Size = New System.Drawing.Size(220, 90)
        Me.lblDev.TabIndex = 6
        Me.lblDev.Text = "未连接"
        '
        'frmRecord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(847, 421)
        Me.Controls.Add(Me.grpDev)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.pbConvert)
        Me.Controls.Add(Me.btnConvert)
        Me.Controls.Add(Me.txtOutDir)
        Me.Controls.Add(Me.btnOutDir)
        Me.Controls.Add(Me.lstFiles)
        Me.Controls.Add(Me.btnScan)
        Me.Controls.Add(Me.lblCard)
        Me.Name = "frmRecord"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "T700 SD卡录音转换工具(.SPX/.ADP -> WAV + 串口控制)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCard As System.Windows.Forms.Label
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents btnOutDir As System.Windows.Forms.Button
    Friend WithEvents txtOutDir As System.Windows.Forms.TextBox
    Friend WithEvents btnConvert As System.Windows.Forms.Button
    Friend WithEvents pbConvert As System.Windows.Forms.ProgressBar
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents grpDev As System.Windows.Forms.GroupBox
    Friend WithEvents cboPort As System.Windows.Forms.ComboBox
    Friend WithEvents cboBaud As System.Windows.Forms.ComboBox
    Friend WithEvents btnOpenPort As System.Windows.Forms.Button
    Friend WithEvents btnDevStatus As System.Windows.Forms.Button
    Friend WithEvents btnPlayDev As System.Windows.Forms.Button
    Friend WithEvents btnStopDev As System.Windows.Forms.Button
    Friend WithEvents lblDev As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
End Class
