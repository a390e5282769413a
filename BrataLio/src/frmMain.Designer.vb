<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.toolbarMain = New System.Windows.Forms.ToolStrip()
        Me.toolReadRadio = New System.Windows.Forms.ToolStripButton()
        Me.toolWriteRadio = New System.Windows.Forms.ToolStripButton()
        Me.toolprgMain = New System.Windows.Forms.ToolStripProgressBar()
        Me.toollblPercent = New System.Windows.Forms.ToolStripLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tstatusReady = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tstatusFilePath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tstatusComPort = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtMain_0 = New System.Windows.Forms.TextBox()
        Me.txtMain_1 = New System.Windows.Forms.TextBox()
        Me.txtMain_5 = New System.Windows.Forms.TextBox()
        Me.txtMain_6 = New System.Windows.Forms.TextBox()
        Me.txtMain_7 = New System.Windows.Forms.TextBox()
        Me.txtMain_8 = New System.Windows.Forms.TextBox()
        Me.txtMain_9 = New System.Windows.Forms.TextBox()
        Me.txtMain_10 = New System.Windows.Forms.TextBox()
        Me.txtMain_11 = New System.Windows.Forms.TextBox()
        Me.txtMain_12 = New System.Windows.Forms.TextBox()
        Me.cboMain_22 = New System.Windows.Forms.ComboBox()
        Me.cboMain_23 = New System.Windows.Forms.ComboBox()
        Me.cboMain_24 = New System.Windows.Forms.ComboBox()
        Me.cboMain_25 = New System.Windows.Forms.ComboBox()
        Me.cboMain_26 = New System.Windows.Forms.ComboBox()
        Me.cboMain_27 = New System.Windows.Forms.ComboBox()
        Me.cboMain_28 = New System.Windows.Forms.ComboBox()
        Me.cboMain_29 = New System.Windows.Forms.ComboBox()
        Me.cboMain_30 = New System.Windows.Forms.ComboBox()
        Me.cboMain_31 = New System.Windows.Forms.ComboBox()
        Me.txtMain_59 = New System.Windows.Forms.TextBox()
        Me.txtMain_60 = New System.Windows.Forms.TextBox()
        Me.chkMain_30 = New System.Windows.Forms.CheckBox()
        Me.tmrMain_0 = New System.Windows.Forms.Timer(Me.components)
        Me.toolbarMain.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolbarMain
        '
        Me.toolbarMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolReadRadio, Me.toolWriteRadio, Me.toolprgMain, Me.toollblPercent})
        Me.toolbarMain.Location = New System.Drawing.Point(0, 0)
        Me.toolbarMain.Name = "toolbarMain"
        Me.toolbarMain.Size = New System.Drawing.Size(1024, 25)
        Me.toolbarMain.TabIndex = 23
        Me.toolbarMain.Text = "toolbarMain"
        '
        'toolReadRadio
        '
        Me.toolReadRadio.Name = "toolReadRadio"
        Me.toolReadRadio.Size = New System.Drawing.Size(104, 22)
        Me.toolReadRadio.Text = "toolReadRadio"
        '
        'toolWriteRadio
        '
        Me.toolWriteRadio.Name = "toolWriteRadio"
        Me.toolWriteRadio.Size = New System.Drawing.Size(112, 22)
        Me.toolWriteRadio.Text = "toolWriteRadio"
        '
        'toolprgMain
        '
        Me.toolprgMain.Name = "toolprgMain"
        Me.toolprgMain.Size = New System.Drawing.Size(200, 22)
        '
        'toollblPercent
        '
        Me.toollblPercent.Name = "toollblPercent"
        Me.toollblPercent.Size = New System.Drawing.Size(112, 22)
        Me.toollblPercent.Text = "toollblPercent"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstatusReady, Me.tstatusFilePath, Me.tstatusComPort})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 409)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1024, 22)
        Me.StatusStrip1.TabIndex = 24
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
        'txtMain_0
        '
        Me.txtMain_0.Location = New System.Drawing.Point(12, 37)
        Me.txtMain_0.Name = "txtMain_0"
        Me.txtMain_0.Size = New System.Drawing.Size(160, 21)
        Me.txtMain_0.TabIndex = 0
        Me.txtMain_0.Tag = "0"
        '
        'txtMain_1
        '
        Me.txtMain_1.Location = New System.Drawing.Point(342, 37)
        Me.txtMain_1.Name = "txtMain_1"
        Me.txtMain_1.Size = New System.Drawing.Size(160, 21)
        Me.txtMain_1.TabIndex = 1
        Me.txtMain_1.Tag = "1"
        '
        'txtMain_5
        '
        Me.txtMain_5.Location = New System.Drawing.Point(12, 67)
        Me.txtMain_5.Name = "txtMain_5"
        Me.txtMain_5.Size = New System.Drawing.Size(160, 21)
        Me.txtMain_5.TabIndex = 2
        Me.txtMain_5.Tag = "5"
        '
        'txtMain_6
        '
        Me.txtMain_6.Location = New System.Drawing.Point(342, 67)
        Me.txtMain_6.Name = "txtMain_6"
        Me.txtMain_6.Size = New System.Drawing.Size(160, 21)
        Me.txtMain_6.TabIndex = 3
        Me.txtMain_6.Tag = "6"
        '
        'txtMain_7
        '
        Me.txtMain_7.Location = New System.Drawing.Point(12, 97)
        Me.txtMain_7.Name = "txtMain_7"
        Me.txtMain_7.Size = New System.Drawing.Size(160, 21)
        Me.txtMain_7.TabIndex = 4
        Me.txtMain_7.Tag = "7"
        '
        'txtMain_8
        '
        Me.txtMain_8.Location = New System.Drawing.Point(342, 97)
        Me.txtMain_8.Name = "txtMain_8"
        Me.txtMain_8.Size = New System.Drawing.Size(160, 21)
        Me.txtMain_8.TabIndex = 5
        Me.txtMain_8.Tag = "8"
        '
        'txtMain_9
        '
        Me.txtMain_9.Location = New System.Drawing.Point(12, 127)
        Me.txtMain_9.Name = "txtMain_9"
        Me.txtMain_9.Size = New System.Drawing.Size(160, 21)
        Me.txtMain_9.TabIndex = 6
        Me.txtMain_9.Tag = "9"
        '
        'txtMain_10
        '
        Me.txtMain_10.Location = New System.Drawing.Point(342, 127)
        Me.txtMain_10.Name = "txtMain_10"
        Me.txtMain_10.Size = New System.Drawing.Size(160, 21)
        Me.txtMain_10.TabIndex = 7
        Me.txtMain_10.Tag = "10"
        '
        'txtMain_11
        '
        Me.txtMain_11.Location = New System.Drawing.Point(12, 157)
        Me.txtMain_11.Name = "txtMain_11"
        Me.txtMain_11.Size = New System.Drawing.Size(160, 21)
        Me.txtMain_11.TabIndex = 8
        Me.txtMain_11.Tag = "11"
        '
        'txtMain_12
        '
        Me.txtMain_12.Location = New System.Drawing.Point(342, 157)
        Me.txtMain_12.Name = "txtMain_12"
        Me.txtMain_12.Size = New System.Drawing.Size(160, 21)
        Me.txtMain_12.TabIndex = 9
        Me.txtMain_12.Tag = "12"
        '
        'cboMain_22
        '
        Me.cboMain_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMain_22.FormattingEnabled = True
        Me.cboMain_22.Location = New System.Drawing.Point(12, 187)
        Me.cboMain_22.Name = "cboMain_22"
        Me.cboMain_22.Size = New System.Drawing.Size(160, 20)
        Me.cboMain_22.TabIndex = 10
        Me.cboMain_22.Tag = "22"
        '
        'cboMain_23
        '
        Me.cboMain_23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMain_23.FormattingEnabled = True
        Me.cboMain_23.Location = New System.Drawing.Point(342, 187)
        Me.cboMain_23.Name = "cboMain_23"
        Me.cboMain_23.Size = New System.Drawing.Size(160, 20)
        Me.cboMain_23.TabIndex = 11
        Me.cboMain_23.Tag = "23"
        '
        'cboMain_24
        '
        Me.cboMain_24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMain_24.FormattingEnabled = True
        Me.cboMain_24.Location = New System.Drawing.Point(12, 217)
        Me.cboMain_24.Name = "cboMain_24"
        Me.cboMain_24.Size = New System.Drawing.Size(160, 20)
        Me.cboMain_24.TabIndex = 12
        Me.cboMain_24.Tag = "24"
        '
        'cboMain_25
        '
        Me.cboMain_25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMain_25.FormattingEnabled = True
        Me.cboMain_25.Location = New System.Drawing.Point(342, 217)
        Me.cboMain_25.Name = "cboMain_25"
        Me.cboMain_25.Size = New System.Drawing.Size(160, 20)
        Me.cboMain_25.TabIndex = 13
        Me.cboMain_25.Tag = "25"
        '
        'cboMain_26
        '
        Me.cboMain_26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMain_26.FormattingEnabled = True
        Me.cboMain_26.Location = New System.Drawing.Point(12, 247)
        Me.cboMain_26.Name = "cboMain_26"
        Me.cboMain_26.Size = New System.Drawing.Size(160, 20)
        Me.cboMain_26.TabIndex = 14
        Me.cboMain_26.Tag = "26"
        '
        'cboMain_27
        '
        Me.cboMain_27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMain_27.FormattingEnabled = True
        Me.cboMain_27.Location = New System.Drawing.Point(342, 247)
        Me.cboMain_27.Name = "cboMain_27"
        Me.cboMain_27.Size = New System.Drawing.Size(160, 20)
        Me.cboMain_27.TabIndex = 15
        Me.cboMain_27.Tag = "27"
        '
        'cboMain_28
        '
        Me.cboMain_28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMain_28.FormattingEnabled = True
        Me.cboMain_28.Location = New System.Drawing.Point(12, 277)
        Me.cboMain_28.Name = "cboMain_28"
        Me.cboMain_28.Size = New System.Drawing.Size(160, 20)
        Me.cboMain_28.TabIndex = 16
        Me.cboMain_28.Tag = "28"
        '
        'cboMain_29
        '
        Me.cboMain_29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMain_29.FormattingEnabled = True
        Me.cboMain_29.Location = New System.Drawing.Point(342, 277)
        Me.cboMain_29.Name = "cboMain_29"
        Me.cboMain_29.Size = New System.Drawing.Size(160, 20)
        Me.cboMain_29.TabIndex = 17
        Me.cboMain_29.Tag = "29"
        '
        'cboMain_30
        '
        Me.cboMain_30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMain_30.FormattingEnabled = True
        Me.cboMain_30.Location = New System.Drawing.Point(12, 307)
        Me.cboMain_30.Name = "cboMain_30"
        Me.cboMain_30.Size = New System.Drawing.Size(160, 20)
        Me.cboMain_30.TabIndex = 18
        Me.cboMain_30.Tag = "30"
        '
        'cboMain_31
        '
        Me.cboMain_31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMain_31.FormattingEnabled = True
        Me.cboMain_31.Location = New System.Drawing.Point(342, 307)
        Me.cboMain_31.Name = "cboMain_31"
        Me.cboMain_31.Size = New System.Drawing.Size(160, 20)
        Me.cboMain_31.TabIndex = 19
        Me.cboMain_31.Tag = "31"
        '
        'txtMain_59
        '
        Me.txtMain_59.Location = New System.Drawing.Point(12, 337)
        Me.txtMain_59.Name = "txtMain_59"
        Me.txtMain_59.Size = New System.Drawing.Size(160, 21)
        Me.txtMain_59.TabIndex = 20
        Me.txtMain_59.Tag = "59"
        '
        'txtMain_60
        '
        Me.txtMain_60.Location = New System.Drawing.Point(342, 337)
        Me.txtMain_60.Name = "txtMain_60"
        Me.txtMain_60.Size = New System.Drawing.Size(160, 21)
        Me.txtMain_60.TabIndex = 21
        Me.txtMain_60.Tag = "60"
        '
        'chkMain_30
        '
        Me.chkMain_30.Location = New System.Drawing.Point(12, 370)
        Me.chkMain_30.Name = "chkMain_30"
        Me.chkMain_30.Size = New System.Drawing.Size(310, 20)
        Me.chkMain_30.TabIndex = 22
        Me.chkMain_30.Tag = "30"
        Me.chkMain_30.Text = "chkMain_30"
        Me.chkMain_30.UseVisualStyleBackColor = True
        '
        'tmrMain_0
        '
        Me.tmrMain_0.Tag = "0"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 431)
        Me.Controls.Add(Me.chkMain_30)
        Me.Controls.Add(Me.txtMain_60)
        Me.Controls.Add(Me.txtMain_59)
        Me.Controls.Add(Me.cboMain_31)
        Me.Controls.Add(Me.cboMain_30)
        Me.Controls.Add(Me.cboMain_29)
        Me.Controls.Add(Me.cboMain_28)
        Me.Controls.Add(Me.cboMain_27)
        Me.Controls.Add(Me.cboMain_26)
        Me.Controls.Add(Me.cboMain_25)
        Me.Controls.Add(Me.cboMain_24)
        Me.Controls.Add(Me.cboMain_23)
        Me.Controls.Add(Me.cboMain_22)
        Me.Controls.Add(Me.txtMain_12)
        Me.Controls.Add(Me.txtMain_11)
        Me.Controls.Add(Me.txtMain_10)
        Me.Controls.Add(Me.txtMain_9)
        Me.Controls.Add(Me.txtMain_8)
        Me.Controls.Add(Me.txtMain_7)
        Me.Controls.Add(Me.txtMain_6)
        Me.Controls.Add(Me.txtMain_5)
        Me.Controls.Add(Me.txtMain_1)
        Me.Controls.Add(Me.txtMain_0)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.toolbarMain)
        Me.Name = "frmMain"
        Me.Text = "frmMain"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.toolbarMain.ResumeLayout(False)
        Me.toolbarMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolbarMain As System.Windows.Forms.ToolStrip
    Friend WithEvents toolReadRadio As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolWriteRadio As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolprgMain As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents toollblPercent As System.Windows.Forms.ToolStripLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tstatusReady As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tstatusFilePath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tstatusComPort As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtMain_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtMain_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMain_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtMain_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtMain_7 As System.Windows.Forms.TextBox
    Friend WithEvents txtMain_8 As System.Windows.Forms.TextBox
    Friend WithEvents txtMain_9 As System.Windows.Forms.TextBox
    Friend WithEvents txtMain_10 As System.Windows.Forms.TextBox
    Friend WithEvents txtMain_11 As System.Windows.Forms.TextBox
    Friend WithEvents txtMain_12 As System.Windows.Forms.TextBox
    Friend WithEvents cboMain_22 As System.Windows.Forms.ComboBox
    Friend WithEvents cboMain_23 As System.Windows.Forms.ComboBox
    Friend WithEvents cboMain_24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboMain_25 As System.Windows.Forms.ComboBox
    Friend WithEvents cboMain_26 As System.Windows.Forms.ComboBox
    Friend WithEvents cboMain_27 As System.Windows.Forms.ComboBox
    Friend WithEvents cboMain_28 As System.Windows.Forms.ComboBox
    Friend WithEvents cboMain_29 As System.Windows.Forms.ComboBox
    Friend WithEvents cboMain_30 As System.Windows.Forms.ComboBox
    Friend WithEvents cboMain_31 As System.Windows.Forms.ComboBox
    Friend WithEvents txtMain_59 As System.Windows.Forms.TextBox
    Friend WithEvents txtMain_60 As System.Windows.Forms.TextBox
    Friend WithEvents chkMain_30 As System.Windows.Forms.CheckBox
    Friend WithEvents tmrMain_0 As System.Windows.Forms.Timer
End Class
