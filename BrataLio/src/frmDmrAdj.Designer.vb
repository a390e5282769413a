<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrAdj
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。它使用以下格式。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NavPanel = New System.Windows.Forms.Panel()
        Me.btnDmrAdj_RptEn = New System.Windows.Forms.Button()
        Me.btnDmrAdj_Nav05 = New System.Windows.Forms.Button()
        Me.btnDmrAdj_Nav04 = New System.Windows.Forms.Button()
        Me.btnDmrAdj_Nav03 = New System.Windows.Forms.Button()
        Me.btnDmrAdj_Nav02 = New System.Windows.Forms.Button()
        Me.btnDmrAdj_Nav01 = New System.Windows.Forms.Button()
        Me.btnDmrAdj_Nav00 = New System.Windows.Forms.Button()
        Me.tabDmrAdj = New System.Windows.Forms.TabControl()
        Me.tabDmrAdj_p0 = New System.Windows.Forms.TabPage()
        Me.QuickDebugGroup = New System.Windows.Forms.GroupBox()
        Me.QuickInfoLabel3 = New System.Windows.Forms.Label()
        Me.QuickInfoLabel2 = New System.Windows.Forms.Label()
        Me.QuickInfoLabel1 = New System.Windows.Forms.Label()
        Me.StopPlayButton = New System.Windows.Forms.Button()
        Me.PlayButton = New System.Windows.Forms.Button()
        Me.SingleToneCombo = New System.Windows.Forms.ComboBox()
        Me.SingleToneLabel = New System.Windows.Forms.Label()
        Me.ToneCombo = New System.Windows.Forms.ComboBox()
        Me.ToneLabel = New System.Windows.Forms.Label()
        Me.CompandCombo = New System.Windows.Forms.ComboBox()
        Me.CompandLabel = New System.Windows.Forms.Label()
        Me.SquelchCombo = New System.Windows.Forms.ComboBox()
        Me.SquelchLabel = New System.Windows.Forms.Label()
        Me.NoiseReductionCombo = New System.Windows.Forms.ComboBox()
        Me.NoiseReductionLabel = New System.Windows.Forms.Label()
        Me.MicGainSendButton = New System.Windows.Forms.Button()
        Me.MicGainUpDown = New System.Windows.Forms.NumericUpDown()
        Me.MicGainLabel = New System.Windows.Forms.Label()
        Me.VolumeSendButton = New System.Windows.Forms.Button()
        Me.VolumeUpDown = New System.Windows.Forms.NumericUpDown()
        Me.VolumeLabel = New System.Windows.Forms.Label()
        Me.ModulePowerGroup = New System.Windows.Forms.GroupBox()
        Me.ModulePowerErrorLabel = New System.Windows.Forms.Label()
        Me.RfOutputNoteLabel = New System.Windows.Forms.Label()
        Me.RfOutputSendButton = New System.Windows.Forms.Button()
        Me.RfOutputCombo = New System.Windows.Forms.ComboBox()
        Me.RfOutputLabel = New System.Windows.Forms.Label()
        Me.TxPowerNoteLabel = New System.Windows.Forms.Label()
        Me.TxPowerSendButton = New System.Windows.Forms.Button()
        Me.TxPowerCombo = New System.Windows.Forms.ComboBox()
        Me.TxPowerLabel = New System.Windows.Forms.Label()
        Me.TuningGroup = New System.Windows.Forms.GroupBox()
        Me.ReadBackErrorLabel = New System.Windows.Forms.Label()
        Me.ReadBackValueLabel = New System.Windows.Forms.Label()
        Me.ReadBackButton = New System.Windows.Forms.Button()
        Me.ReadBackLabel = New System.Windows.Forms.Label()
        Me.TuningInfoLabel2 = New System.Windows.Forms.Label()
        Me.TuningInfoLabel1 = New System.Windows.Forms.Label()
        Me.SaveTuningButton = New System.Windows.Forms.Button()
        Me.ExitTransmitButton = New System.Windows.Forms.Button()
        Me.PowerSetButton = New System.Windows.Forms.Button()
        Me.GearCombo = New System.Windows.Forms.ComboBox()
        Me.GearLabel = New System.Windows.Forms.Label()
        Me.PowerValueUpDown = New System.Windows.Forms.NumericUpDown()
        Me.PowerValueLabel = New System.Windows.Forms.Label()
        Me.NextChannelButton = New System.Windows.Forms.Button()
        Me.PrevChannelButton = New System.Windows.Forms.Button()
        Me.MHzLabel = New System.Windows.Forms.Label()
        Me.FrequencyBox = New System.Windows.Forms.TextBox()
        Me.FrequencyLabel = New System.Windows.Forms.Label()
        Me.tabDmrAdj_p1 = New System.Windows.Forms.TabPage()
        Me.tabDmrAdj_p2 = New System.Windows.Forms.TabPage()
        Me.tabDmrAdj_p3 = New System.Windows.Forms.TabPage()
        Me.tabDmrAdj_p4 = New System.Windows.Forms.TabPage()
        Me.tabDmrAdj_p5 = New System.Windows.Forms.TabPage()
        Me.UpgradeFileGroup = New System.Windows.Forms.GroupBox()
        Me.UpgradeFileLabel = New System.Windows.Forms.Label()
        Me.UpgradeFilePathBox = New System.Windows.Forms.TextBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.ReadBasebandVersionButton = New System.Windows.Forms.Button()
        Me.UpgradeInfoLine1 = New System.Windows.Forms.Label()
        Me.UpgradeInfoLine2 = New System.Windows.Forms.Label()
        Me.UpgradeChannelGroup = New System.Windows.Forms.GroupBox()
        Me.ModeLabel = New System.Windows.Forms.Label()
        Me.ModePanel = New System.Windows.Forms.Panel()
        Me.DirectModeRadio = New System.Windows.Forms.RadioButton()
        Me.PassThroughModeRadio = New System.Windows.Forms.RadioButton()
        Me.PortLabel = New System.Windows.Forms.Label()
        Me.PortValueLabel = New System.Windows.Forms.Label()
        Me.BaudRateLabel = New System.Windows.Forms.Label()
        Me.BaudRatePanel = New System.Windows.Forms.Panel()
        Me.Baud115200Radio = New System.Windows.Forms.RadioButton()
        Me.Baud1000000Radio = New System.Windows.Forms.RadioButton()
        Me.PowerSequenceLabel = New System.Windows.Forms.Label()
        Me.PowerSequenceValueLabel = New System.Windows.Forms.Label()
        Me.HandshakeLabel = New System.Windows.Forms.Label()
        Me.HandshakeValueLabel = New System.Windows.Forms.Label()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.InfoValueLabel = New System.Windows.Forms.Label()
        Me.ProgressGroup = New System.Windows.Forms.GroupBox()
        Me.FlowLabel = New System.Windows.Forms.Label()
        Me.FlowValueLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.VersionValueLabel = New System.Windows.Forms.Label()
        Me.BlocksSentLabel = New System.Windows.Forms.Label()
        Me.BlocksSentValueLabel = New System.Windows.Forms.Label()
        Me.ElapsedLabel = New System.Windows.Forms.Label()
        Me.ElapsedValueLabel = New System.Windows.Forms.Label()
        Me.UpgradeProgressBar = New System.Windows.Forms.ProgressBar()
        Me.ResultLabel = New System.Windows.Forms.Label()
        Me.ResultValueLabel = New System.Windows.Forms.Label()
        Me.BurnSuccessCheck = New System.Windows.Forms.CheckBox()
        Me.EnterDirectButton = New System.Windows.Forms.Button()
        Me.StartUpgradeButton = New System.Windows.Forms.Button()
        Me.StopUpgradeButton = New System.Windows.Forms.Button()
        Me.ExitDirectButton = New System.Windows.Forms.Button()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.LogGroup = New System.Windows.Forms.GroupBox()
        Me.LogList = New System.Windows.Forms.ListBox()
        Me.ClearLogButton = New System.Windows.Forms.Button()
        Me.HiddenTagLabel = New System.Windows.Forms.Label()
        Me.NavPanel.SuspendLayout()
        Me.tabDmrAdj.SuspendLayout()
        Me.tabDmrAdj_p0.SuspendLayout()
        Me.QuickDebugGroup.SuspendLayout()
        CType(Me.MicGainUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VolumeUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ModulePowerGroup.SuspendLayout()
        Me.TuningGroup.SuspendLayout()
        CType(Me.PowerValueUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDmrAdj_p5.SuspendLayout()
        Me.UpgradeFileGroup.SuspendLayout()
        Me.UpgradeChannelGroup.SuspendLayout()
        Me.ModePanel.SuspendLayout()
        Me.BaudRatePanel.SuspendLayout()
        Me.ProgressGroup.SuspendLayout()
        Me.LogGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'NavPanel
        '
        Me.NavPanel.Controls.Add(Me.btnDmrAdj_Nav05)
        Me.NavPanel.Controls.Add(Me.btnDmrAdj_Nav04)
        Me.NavPanel.Controls.Add(Me.btnDmrAdj_Nav03)
        Me.NavPanel.Controls.Add(Me.btnDmrAdj_Nav02)
        Me.NavPanel.Controls.Add(Me.btnDmrAdj_Nav01)
        Me.NavPanel.Controls.Add(Me.btnDmrAdj_Nav00)
        Me.NavPanel.Location = New System.Drawing.Point(36, 63)
        Me.NavPanel.Name = "pnlDmrAdj_Nav"
        Me.NavPanel.Size = New System.Drawing.Size(140, 606)
        Me.NavPanel.TabIndex = 0
        '
        'btnDmrAdj_RptEn
        '
        Me.btnDmrAdj_RptEn.Location = New System.Drawing.Point(12, 12)
        Me.btnDmrAdj_RptEn.Name = "btnDmrAdj_RptEn"
        Me.btnDmrAdj_RptEn.Size = New System.Drawing.Size(110, 30)
        Me.btnDmrAdj_RptEn.TabIndex = 0
        Me.btnDmrAdj_RptEn.Text = "开启上报"
        Me.btnDmrAdj_RptEn.UseVisualStyleBackColor = True
        '
        'btnDmrAdj_Nav05
        '
        Me.btnDmrAdj_Nav05.BackColor = System.Drawing.SystemColors.Control
        Me.btnDmrAdj_Nav05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDmrAdj_Nav05.Location = New System.Drawing.Point(6, 216)
        Me.btnDmrAdj_Nav05.Name = "btnDmrAdj_Nav05"
        Me.btnDmrAdj_Nav05.Size = New System.Drawing.Size(128, 36)
        Me.btnDmrAdj_Nav05.TabIndex = 5
        Me.btnDmrAdj_Nav05.Tag = 5
        Me.btnDmrAdj_Nav05.Text = "基带升级"
        Me.btnDmrAdj_Nav05.UseVisualStyleBackColor = False
        '
        'btnDmrAdj_Nav04
        '
        Me.btnDmrAdj_Nav04.BackColor = System.Drawing.SystemColors.Control
        Me.btnDmrAdj_Nav04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDmrAdj_Nav04.Location = New System.Drawing.Point(6, 174)
        Me.btnDmrAdj_Nav04.Name = "btnDmrAdj_Nav04"
        Me.btnDmrAdj_Nav04.Size = New System.Drawing.Size(128, 36)
        Me.btnDmrAdj_Nav04.TabIndex = 4
        Me.btnDmrAdj_Nav04.Tag = 4
        Me.btnDmrAdj_Nav04.Text = "事件监视"
        Me.btnDmrAdj_Nav04.UseVisualStyleBackColor = False
        '
        'btnDmrAdj_Nav03
        '
        Me.btnDmrAdj_Nav03.BackColor = System.Drawing.SystemColors.Control
        Me.btnDmrAdj_Nav03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDmrAdj_Nav03.Location = New System.Drawing.Point(6, 132)
        Me.btnDmrAdj_Nav03.Name = "btnDmrAdj_Nav03"
        Me.btnDmrAdj_Nav03.Size = New System.Drawing.Size(128, 36)
        Me.btnDmrAdj_Nav03.TabIndex = 3
        Me.btnDmrAdj_Nav03.Tag = 3
        Me.btnDmrAdj_Nav03.Text = "校准"
        Me.btnDmrAdj_Nav03.UseVisualStyleBackColor = False
        '
        'btnDmrAdj_Nav02
        '
        Me.btnDmrAdj_Nav02.BackColor = System.Drawing.SystemColors.Control
        Me.btnDmrAdj_Nav02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDmrAdj_Nav02.Location = New System.Drawing.Point(6, 90)
        Me.btnDmrAdj_Nav02.Name = "btnDmrAdj_Nav02"
        Me.btnDmrAdj_Nav02.Size = New System.Drawing.Size(128, 36)
        Me.btnDmrAdj_Nav02.TabIndex = 2
        Me.btnDmrAdj_Nav02.Tag = 2
        Me.btnDmrAdj_Nav02.Text = "状态监测"
        Me.btnDmrAdj_Nav02.UseVisualStyleBackColor = False
        '
        'btnDmrAdj_Nav01
        '
        Me.btnDmrAdj_Nav01.BackColor = System.Drawing.SystemColors.Control
        Me.btnDmrAdj_Nav01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDmrAdj_Nav01.Location = New System.Drawing.Point(6, 48)
        Me.btnDmrAdj_Nav01.Name = "btnDmrAdj_Nav01"
        Me.btnDmrAdj_Nav01.Size = New System.Drawing.Size(128, 36)
        Me.btnDmrAdj_Nav01.TabIndex = 1
        Me.btnDmrAdj_Nav01.Tag = 1
        Me.btnDmrAdj_Nav01.Text = "模块命令"
        Me.btnDmrAdj_Nav01.UseVisualStyleBackColor = False
        '
        'btnDmrAdj_Nav00
        '
        Me.btnDmrAdj_Nav00.BackColor = System.Drawing.SystemColors.Control
        Me.btnDmrAdj_Nav00.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDmrAdj_Nav00.Location = New System.Drawing.Point(6, 6)
        Me.btnDmrAdj_Nav00.Name = "btnDmrAdj_Nav00"
        Me.btnDmrAdj_Nav00.Size = New System.Drawing.Size(128, 36)
        Me.btnDmrAdj_Nav00.TabIndex = 0
        Me.btnDmrAdj_Nav00.Tag = 0
        Me.btnDmrAdj_Nav00.Text = "调机"
        Me.btnDmrAdj_Nav00.UseVisualStyleBackColor = False
        '
        'tabDmrAdj
        '
        Me.tabDmrAdj.Controls.Add(Me.tabDmrAdj_p0)
        Me.tabDmrAdj.Controls.Add(Me.tabDmrAdj_p1)
        Me.tabDmrAdj.Controls.Add(Me.tabDmrAdj_p2)
        Me.tabDmrAdj.Controls.Add(Me.tabDmrAdj_p3)
        Me.tabDmrAdj.Controls.Add(Me.tabDmrAdj_p4)
        Me.tabDmrAdj.Controls.Add(Me.tabDmrAdj_p5)
        Me.tabDmrAdj.ItemSize = New System.Drawing.Size(92, 26)
        Me.tabDmrAdj.Location = New System.Drawing.Point(187, 63)
        Me.tabDmrAdj.Name = "tabDmrAdj"
        Me.tabDmrAdj.SelectedIndex = 0
        Me.tabDmrAdj.Size = New System.Drawing.Size(960, 610)
        Me.tabDmrAdj.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabDmrAdj.TabIndex = 1
        '
        'tabDmrAdj_p0
        '
        Me.tabDmrAdj_p0.BackColor = System.Drawing.SystemColors.Window
        Me.tabDmrAdj_p0.Controls.Add(Me.QuickDebugGroup)
        Me.tabDmrAdj_p0.Controls.Add(Me.ModulePowerGroup)
        Me.tabDmrAdj_p0.Controls.Add(Me.TuningGroup)
        Me.tabDmrAdj_p0.Location = New System.Drawing.Point(4, 30)
        Me.tabDmrAdj_p0.Name = "tabDmrAdj_p0"
        Me.tabDmrAdj_p0.Size = New System.Drawing.Size(947, 546)
        Me.tabDmrAdj_p0.TabIndex = 0
        Me.tabDmrAdj_p0.Text = "调机"
        '
        'QuickDebugGroup
        '
        Me.QuickDebugGroup.Controls.Add(Me.QuickInfoLabel3)
        Me.QuickDebugGroup.Controls.Add(Me.QuickInfoLabel2)
        Me.QuickDebugGroup.Controls.Add(Me.QuickInfoLabel1)
        Me.QuickDebugGroup.Controls.Add(Me.StopPlayButton)
        Me.QuickDebugGroup.Controls.Add(Me.PlayButton)
        Me.QuickDebugGroup.Controls.Add(Me.SingleToneCombo)
        Me.QuickDebugGroup.Controls.Add(Me.SingleToneLabel)
        Me.QuickDebugGroup.Controls.Add(Me.ToneCombo)
        Me.QuickDebugGroup.Controls.Add(Me.ToneLabel)
        Me.QuickDebugGroup.Controls.Add(Me.CompandCombo)
        Me.QuickDebugGroup.Controls.Add(Me.CompandLabel)
        Me.QuickDebugGroup.Controls.Add(Me.SquelchCombo)
        Me.QuickDebugGroup.Controls.Add(Me.SquelchLabel)
        Me.QuickDebugGroup.Controls.Add(Me.NoiseReductionCombo)
        Me.QuickDebugGroup.Controls.Add(Me.NoiseReductionLabel)
        Me.QuickDebugGroup.Controls.Add(Me.MicGainSendButton)
        Me.QuickDebugGroup.Controls.Add(Me.MicGainUpDown)
        Me.QuickDebugGroup.Controls.Add(Me.MicGainLabel)
        Me.QuickDebugGroup.Controls.Add(Me.VolumeSendButton)
        Me.QuickDebugGroup.Controls.Add(Me.VolumeUpDown)
        Me.QuickDebugGroup.Controls.Add(Me.VolumeLabel)
        Me.QuickDebugGroup.Location = New System.Drawing.Point(8, 298)
        Me.QuickDebugGroup.Name = "grbDmrAdj_2"
        Me.QuickDebugGroup.Size = New System.Drawing.Size(940, 140)
        Me.QuickDebugGroup.TabIndex = 2
        Me.QuickDebugGroup.TabStop = False
        Me.QuickDebugGroup.Text = "快捷调试(V5.5 常用项 · 需 MCU 中继)"
        '
        'QuickInfoLabel3
        '
        Me.QuickInfoLabel3.Location = New System.Drawing.Point(22, 116)
        Me.QuickInfoLabel3.Name = "lblDmrAdj_0029"
        Me.QuickInfoLabel3.Size = New System.Drawing.Size(900, 17)
        Me.QuickInfoLabel3.TabIndex = 57
        Me.QuickInfoLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'QuickInfoLabel2
        '
        Me.QuickInfoLabel2.Location = New System.Drawing.Point(22, 96)
        Me.QuickInfoLabel2.Name = "lblDmrAdj_0028"
        Me.QuickInfoLabel2.Size = New System.Drawing.Size(900, 17)
        Me.QuickInfoLabel2.TabIndex = 56
        Me.QuickInfoLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'QuickInfoLabel1
        '
        Me.QuickInfoLabel1.Location = New System.Drawing.Point(386, 62)
        Me.QuickInfoLabel1.Name = "lblDmrAdj_0027"
        Me.QuickInfoLabel1.Size = New System.Drawing.Size(520, 17)
        Me.QuickInfoLabel1.TabIndex = 55
        Me.QuickInfoLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StopPlayButton
        '
        Me.StopPlayButton.Location = New System.Drawing.Point(302, 56)
        Me.StopPlayButton.Name = "btnDmrAdj_0023"
        Me.StopPlayButton.Size = New System.Drawing.Size(70, 26)
        Me.StopPlayButton.TabIndex = 54
        Me.StopPlayButton.Text = "停止"
        Me.StopPlayButton.UseVisualStyleBackColor = True
        '
        'PlayButton
        '
        Me.PlayButton.Location = New System.Drawing.Point(224, 56)
        Me.PlayButton.Name = "btnDmrAdj_0022"
        Me.PlayButton.Size = New System.Drawing.Size(70, 26)
        Me.PlayButton.TabIndex = 53
        Me.PlayButton.Text = "播放"
        Me.PlayButton.UseVisualStyleBackColor = True
        '
        'SingleToneCombo
        '
        Me.SingleToneCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SingleToneCombo.FormattingEnabled = True
        Me.SingleToneCombo.Items.AddRange(New Object() {"04 (第4种)"})
        Me.SingleToneCombo.Location = New System.Drawing.Point(86, 58)
        Me.SingleToneCombo.Name = "cboDmrAdj_0007"
        Me.SingleToneCombo.Size = New System.Drawing.Size(130, 21)
        Me.SingleToneCombo.TabIndex = 52
        '
        'SingleToneLabel
        '
        Me.SingleToneLabel.Location = New System.Drawing.Point(22, 62)
        Me.SingleToneLabel.Name = "lblDmrAdj_0026"
        Me.SingleToneLabel.Size = New System.Drawing.Size(60, 17)
        Me.SingleToneLabel.TabIndex = 51
        Me.SingleToneLabel.Text = "播放单音"
        Me.SingleToneLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo
        '
        Me.ToneCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToneCombo.FormattingEnabled = True
        Me.ToneCombo.Items.AddRange(New Object() {"开"})
        Me.ToneCombo.Location = New System.Drawing.Point(820, 20)
        Me.ToneCombo.Name = "cboDmrAdj_0006"
        Me.ToneCombo.Size = New System.Drawing.Size(60, 21)
        Me.ToneCombo.TabIndex = 50
        '
        'ToneLabel
        '
        Me.ToneLabel.Location = New System.Drawing.Point(758, 24)
        Me.ToneLabel.Name = "lblDmrAdj_0025"
        Me.ToneLabel.Size = New System.Drawing.Size(58, 17)
        Me.ToneLabel.TabIndex = 49
        Me.ToneLabel.Text = "提示音"
        Me.ToneLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CompandCombo
        '
        Me.CompandCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CompandCombo.FormattingEnabled = True
        Me.CompandCombo.Items.AddRange(New Object() {"开"})
        Me.CompandCombo.Location = New System.Drawing.Point(690, 20)
        Me.CompandCombo.Name = "cboDmrAdj_0005"
        Me.CompandCombo.Size = New System.Drawing.Size(60, 21)
        Me.CompandCombo.TabIndex = 48
        '
        'CompandLabel
        '
        Me.CompandLabel.Location = New System.Drawing.Point(652, 24)
        Me.CompandLabel.Name = "lblDmrAdj_0024"
        Me.CompandLabel.Size = New System.Drawing.Size(34, 17)
        Me.CompandLabel.TabIndex = 47
        Me.CompandLabel.Text = "压扩"
        Me.CompandLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SquelchCombo
        '
        Me.SquelchCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SquelchCombo.FormattingEnabled = True
        Me.SquelchCombo.Items.AddRange(New Object() {"5"})
        Me.SquelchCombo.Location = New System.Drawing.Point(580, 20)
        Me.SquelchCombo.Name = "cboDmrAdj_0004"
        Me.SquelchCombo.Size = New System.Drawing.Size(60, 21)
        Me.SquelchCombo.TabIndex = 46
        '
        'SquelchLabel
        '
        Me.SquelchLabel.Location = New System.Drawing.Point(516, 24)
        Me.SquelchLabel.Name = "lblDmrAdj_0023"
        Me.SquelchLabel.Size = New System.Drawing.Size(60, 17)
        Me.SquelchLabel.TabIndex = 45
        Me.SquelchLabel.Text = "静噪等级"
        Me.SquelchLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NoiseReductionCombo
        '
        Me.NoiseReductionCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NoiseReductionCombo.FormattingEnabled = True
        Me.NoiseReductionCombo.Items.AddRange(New Object() {"3"})
        Me.NoiseReductionCombo.Location = New System.Drawing.Point(444, 20)
        Me.NoiseReductionCombo.Name = "cboDmrAdj_0003"
        Me.NoiseReductionCombo.Size = New System.Drawing.Size(60, 21)
        Me.NoiseReductionCombo.TabIndex = 44
        '
        'NoiseReductionLabel
        '
        Me.NoiseReductionLabel.Location = New System.Drawing.Point(406, 24)
        Me.NoiseReductionLabel.Name = "lblDmrAdj_0022"
        Me.NoiseReductionLabel.Size = New System.Drawing.Size(34, 17)
        Me.NoiseReductionLabel.TabIndex = 43
        Me.NoiseReductionLabel.Text = "降噪"
        Me.NoiseReductionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MicGainSendButton
        '
        Me.MicGainSendButton.Location = New System.Drawing.Point(334, 18)
        Me.MicGainSendButton.Name = "btnDmrAdj_0021"
        Me.MicGainSendButton.Size = New System.Drawing.Size(60, 26)
        Me.MicGainSendButton.TabIndex = 42
        Me.MicGainSendButton.Text = "下发"
        Me.MicGainSendButton.UseVisualStyleBackColor = True
        '
        'MicGainUpDown
        '
        Me.MicGainUpDown.Location = New System.Drawing.Point(266, 20)
        Me.MicGainUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.MicGainUpDown.Name = "nudDmrAdj_0002"
        Me.MicGainUpDown.Size = New System.Drawing.Size(60, 20)
        Me.MicGainUpDown.TabIndex = 41
        Me.MicGainUpDown.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'MicGainLabel
        '
        Me.MicGainLabel.Location = New System.Drawing.Point(210, 24)
        Me.MicGainLabel.Name = "lblDmrAdj_0021"
        Me.MicGainLabel.Size = New System.Drawing.Size(52, 17)
        Me.MicGainLabel.TabIndex = 40
        Me.MicGainLabel.Text = "MIC增益"
        Me.MicGainLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VolumeSendButton
        '
        Me.VolumeSendButton.Location = New System.Drawing.Point(138, 18)
        Me.VolumeSendButton.Name = "btnDmrAdj_0020"
        Me.VolumeSendButton.Size = New System.Drawing.Size(60, 26)
        Me.VolumeSendButton.TabIndex = 39
        Me.VolumeSendButton.Text = "下发"
        Me.VolumeSendButton.UseVisualStyleBackColor = True
        '
        'VolumeUpDown
        '
        Me.VolumeUpDown.Location = New System.Drawing.Point(66, 20)
        Me.VolumeUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.VolumeUpDown.Name = "nudDmrAdj_0001"
        Me.VolumeUpDown.Size = New System.Drawing.Size(64, 20)
        Me.VolumeUpDown.TabIndex = 38
        Me.VolumeUpDown.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'VolumeLabel
        '
        Me.VolumeLabel.Location = New System.Drawing.Point(18, 24)
        Me.VolumeLabel.Name = "lblDmrAdj_0020"
        Me.VolumeLabel.Size = New System.Drawing.Size(44, 17)
        Me.VolumeLabel.TabIndex = 37
        Me.VolumeLabel.Text = "音量"
        Me.VolumeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ModulePowerGroup
        '
        Me.ModulePowerGroup.Controls.Add(Me.ModulePowerErrorLabel)
        Me.ModulePowerGroup.Controls.Add(Me.RfOutputNoteLabel)
        Me.ModulePowerGroup.Controls.Add(Me.RfOutputSendButton)
        Me.ModulePowerGroup.Controls.Add(Me.RfOutputCombo)
        Me.ModulePowerGroup.Controls.Add(Me.RfOutputLabel)
        Me.ModulePowerGroup.Controls.Add(Me.TxPowerNoteLabel)
        Me.ModulePowerGroup.Controls.Add(Me.TxPowerSendButton)
        Me.ModulePowerGroup.Controls.Add(Me.TxPowerCombo)
        Me.ModulePowerGroup.Controls.Add(Me.TxPowerLabel)
        Me.ModulePowerGroup.Location = New System.Drawing.Point(8, 170)
        Me.ModulePowerGroup.Name = "grbDmrAdj_1"
        Me.ModulePowerGroup.Size = New System.Drawing.Size(940, 118)
        Me.ModulePowerGroup.TabIndex = 1
        Me.ModulePowerGroup.TabStop = False
        Me.ModulePowerGroup.Text = "模块侧功率(V5.5 0x17 / 0x4E · 需 MCU 中继)"
        '
        'ModulePowerErrorLabel
        '
        Me.ModulePowerErrorLabel.ForeColor = System.Drawing.Color.Red
        Me.ModulePowerErrorLabel.Location = New System.Drawing.Point(22, 88)
        Me.ModulePowerErrorLabel.Name = "lblDmrAdj_0014"
        Me.ModulePowerErrorLabel.Size = New System.Drawing.Size(900, 17)
        Me.ModulePowerErrorLabel.TabIndex = 36
        Me.ModulePowerErrorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RfOutputNoteLabel
        '
        Me.RfOutputNoteLabel.Location = New System.Drawing.Point(316, 58)
        Me.RfOutputNoteLabel.Name = "lblDmrAdj_0013"
        Me.RfOutputNoteLabel.Size = New System.Drawing.Size(480, 17)
        Me.RfOutputNoteLabel.TabIndex = 35
        Me.RfOutputNoteLabel.Text = "(0x4E: 0~9 档, 0档最高 7.26dBm, 9档最低 -20.5dBm)"
        Me.RfOutputNoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RfOutputSendButton
        '
        Me.RfOutputSendButton.Location = New System.Drawing.Point(236, 52)
        Me.RfOutputSendButton.Name = "btnDmrAdj_0011"
        Me.RfOutputSendButton.Size = New System.Drawing.Size(70, 26)
        Me.RfOutputSendButton.TabIndex = 34
        Me.RfOutputSendButton.Text = "下发"
        Me.RfOutputSendButton.UseVisualStyleBackColor = True
        '
        'RfOutputCombo
        '
        Me.RfOutputCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RfOutputCombo.FormattingEnabled = True
        Me.RfOutputCombo.Items.AddRange(New Object() {"3 : -1.48 dBm"})
        Me.RfOutputCombo.Location = New System.Drawing.Point(78, 54)
        Me.RfOutputCombo.Name = "cboDmrAdj_0002"
        Me.RfOutputCombo.Size = New System.Drawing.Size(150, 21)
        Me.RfOutputCombo.TabIndex = 33
        '
        'RfOutputLabel
        '
        Me.RfOutputLabel.Location = New System.Drawing.Point(6, 58)
        Me.RfOutputLabel.Name = "lblDmrAdj_0012"
        Me.RfOutputLabel.Size = New System.Drawing.Size(68, 17)
        Me.RfOutputLabel.TabIndex = 32
        Me.RfOutputLabel.Text = "射频输出档"
        Me.RfOutputLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxPowerNoteLabel
        '
        Me.TxPowerNoteLabel.Location = New System.Drawing.Point(262, 24)
        Me.TxPowerNoteLabel.Name = "lblDmrAdj_0011"
        Me.TxPowerNoteLabel.Size = New System.Drawing.Size(300, 17)
        Me.TxPowerNoteLabel.TabIndex = 31
        Me.TxPowerNoteLabel.Text = "(0x17: 高 / 中 / 低)"
        Me.TxPowerNoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxPowerSendButton
        '
        Me.TxPowerSendButton.Location = New System.Drawing.Point(182, 18)
        Me.TxPowerSendButton.Name = "btnDmrAdj_0010"
        Me.TxPowerSendButton.Size = New System.Drawing.Size(70, 26)
        Me.TxPowerSendButton.TabIndex = 30
        Me.TxPowerSendButton.Text = "下发"
        Me.TxPowerSendButton.UseVisualStyleBackColor = True
        '
        'TxPowerCombo
        '
        Me.TxPowerCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TxPowerCombo.FormattingEnabled = True
        Me.TxPowerCombo.Items.AddRange(New Object() {"中"})
        Me.TxPowerCombo.Location = New System.Drawing.Point(78, 20)
        Me.TxPowerCombo.Name = "cboDmrAdj_0001"
        Me.TxPowerCombo.Size = New System.Drawing.Size(96, 21)
        Me.TxPowerCombo.TabIndex = 29
        '
        'TxPowerLabel
        '
        Me.TxPowerLabel.Location = New System.Drawing.Point(18, 24)
        Me.TxPowerLabel.Name = "lblDmrAdj_0010"
        Me.TxPowerLabel.Size = New System.Drawing.Size(56, 17)
        Me.TxPowerLabel.TabIndex = 28
        Me.TxPowerLabel.Text = "发射功率"
        Me.TxPowerLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TuningGroup
        '
        Me.TuningGroup.Controls.Add(Me.ReadBackErrorLabel)
        Me.TuningGroup.Controls.Add(Me.ReadBackValueLabel)
        Me.TuningGroup.Controls.Add(Me.ReadBackButton)
        Me.TuningGroup.Controls.Add(Me.ReadBackLabel)
        Me.TuningGroup.Controls.Add(Me.TuningInfoLabel2)
        Me.TuningGroup.Controls.Add(Me.TuningInfoLabel1)
        Me.TuningGroup.Controls.Add(Me.SaveTuningButton)
        Me.TuningGroup.Controls.Add(Me.ExitTransmitButton)
        Me.TuningGroup.Controls.Add(Me.PowerSetButton)
        Me.TuningGroup.Controls.Add(Me.GearCombo)
        Me.TuningGroup.Controls.Add(Me.GearLabel)
        Me.TuningGroup.Controls.Add(Me.PowerValueUpDown)
        Me.TuningGroup.Controls.Add(Me.PowerValueLabel)
        Me.TuningGroup.Controls.Add(Me.NextChannelButton)
        Me.TuningGroup.Controls.Add(Me.PrevChannelButton)
        Me.TuningGroup.Controls.Add(Me.MHzLabel)
        Me.TuningGroup.Controls.Add(Me.FrequencyBox)
        Me.TuningGroup.Controls.Add(Me.FrequencyLabel)
        Me.TuningGroup.Location = New System.Drawing.Point(8, 8)
        Me.TuningGroup.Name = "grbDmrAdj_0"
        Me.TuningGroup.Size = New System.Drawing.Size(940, 152)
        Me.TuningGroup.TabIndex = 0
        Me.TuningGroup.TabStop = False
        Me.TuningGroup.Text = "调机(MCU侧 · 已实装)"
        '
        'ReadBackErrorLabel
        '
        Me.ReadBackErrorLabel.ForeColor = System.Drawing.Color.Red
        Me.ReadBackErrorLabel.Location = New System.Drawing.Point(22, 126)
        Me.ReadBackErrorLabel.Name = "lblDmrAdj_0008"
        Me.ReadBackErrorLabel.Size = New System.Drawing.Size(900, 17)
        Me.ReadBackErrorLabel.TabIndex = 27
        Me.ReadBackErrorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ReadBackValueLabel
        '
        Me.ReadBackValueLabel.Location = New System.Drawing.Point(204, 102)
        Me.ReadBackValueLabel.Name = "lblDmrAdj_0007"
        Me.ReadBackValueLabel.Size = New System.Drawing.Size(720, 17)
        Me.ReadBackValueLabel.TabIndex = 26
        Me.ReadBackValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ReadBackButton
        '
        Me.ReadBackButton.Location = New System.Drawing.Point(74, 98)
        Me.ReadBackButton.Name = "btnDmrAdj_0005"
        Me.ReadBackButton.Size = New System.Drawing.Size(120, 25)
        Me.ReadBackButton.TabIndex = 25
        Me.ReadBackButton.Text = "读回调机参数"
        Me.ReadBackButton.UseVisualStyleBackColor = True
        '
        'ReadBackLabel
        '
        Me.ReadBackLabel.Location = New System.Drawing.Point(6, 102)
        Me.ReadBackLabel.Name = "lblDmrAdj_0006"
        Me.ReadBackLabel.Size = New System.Drawing.Size(62, 17)
        Me.ReadBackLabel.TabIndex = 24
        Me.ReadBackLabel.Text = "读回"
        Me.ReadBackLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TuningInfoLabel2
        '
        Me.TuningInfoLabel2.Location = New System.Drawing.Point(22, 80)
        Me.TuningInfoLabel2.Name = "lblDmrAdj_0005"
        Me.TuningInfoLabel2.Size = New System.Drawing.Size(900, 17)
        Me.TuningInfoLabel2.TabIndex = 23
        Me.TuningInfoLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TuningInfoLabel1
        '
        Me.TuningInfoLabel1.Location = New System.Drawing.Point(22, 54)
        Me.TuningInfoLabel1.Name = "lblDmrAdj_0004"
        Me.TuningInfoLabel1.Size = New System.Drawing.Size(900, 17)
        Me.TuningInfoLabel1.TabIndex = 22
        Me.TuningInfoLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SaveTuningButton
        '
        Me.SaveTuningButton.Location = New System.Drawing.Point(788, 14)
        Me.SaveTuningButton.Name = "btnDmrAdj_0004"
        Me.SaveTuningButton.Size = New System.Drawing.Size(132, 26)
        Me.SaveTuningButton.TabIndex = 21
        Me.SaveTuningButton.Text = "保存调机参数"
        Me.SaveTuningButton.UseVisualStyleBackColor = True
        '
        'ExitTransmitButton
        '
        Me.ExitTransmitButton.Location = New System.Drawing.Point(684, 14)
        Me.ExitTransmitButton.Name = "btnDmrAdj_0003"
        Me.ExitTransmitButton.Size = New System.Drawing.Size(96, 26)
        Me.ExitTransmitButton.TabIndex = 20
        Me.ExitTransmitButton.Text = "退出发射"
        Me.ExitTransmitButton.UseVisualStyleBackColor = True
        '
        'PowerSetButton
        '
        Me.PowerSetButton.Location = New System.Drawing.Point(580, 14)
        Me.PowerSetButton.Name = "btnDmrAdj_0002"
        Me.PowerSetButton.Size = New System.Drawing.Size(96, 26)
        Me.PowerSetButton.TabIndex = 19
        Me.PowerSetButton.Text = "功率设置"
        Me.PowerSetButton.UseVisualStyleBackColor = True
        '
        'GearCombo
        '
        Me.GearCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GearCombo.FormattingEnabled = True
        Me.GearCombo.Items.AddRange(New Object() {"低"})
        Me.GearCombo.Location = New System.Drawing.Point(478, 16)
        Me.GearCombo.Name = "cboDmrAdj_0000"
        Me.GearCombo.Size = New System.Drawing.Size(82, 21)
        Me.GearCombo.TabIndex = 18
        '
        'GearLabel
        '
        Me.GearLabel.Location = New System.Drawing.Point(440, 20)
        Me.GearLabel.Name = "lblDmrAdj_0003"
        Me.GearLabel.Size = New System.Drawing.Size(34, 17)
        Me.GearLabel.TabIndex = 17
        Me.GearLabel.Text = "档位"
        Me.GearLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PowerValueUpDown
        '
        Me.PowerValueUpDown.Location = New System.Drawing.Point(348, 16)
        Me.PowerValueUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.PowerValueUpDown.Name = "nudDmrAdj_0000"
        Me.PowerValueUpDown.Size = New System.Drawing.Size(78, 20)
        Me.PowerValueUpDown.TabIndex = 16
        Me.PowerValueUpDown.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'PowerValueLabel
        '
        Me.PowerValueLabel.Location = New System.Drawing.Point(276, 20)
        Me.PowerValueLabel.Name = "lblDmrAdj_0002"
        Me.PowerValueLabel.Size = New System.Drawing.Size(68, 17)
        Me.PowerValueLabel.TabIndex = 15
        Me.PowerValueLabel.Text = "功率值"
        Me.PowerValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NextChannelButton
        '
        Me.NextChannelButton.Location = New System.Drawing.Point(246, 16)
        Me.NextChannelButton.Name = "btnDmrAdj_0001"
        Me.NextChannelButton.Size = New System.Drawing.Size(26, 23)
        Me.NextChannelButton.TabIndex = 14
        Me.NextChannelButton.Text = ">"
        Me.NextChannelButton.UseVisualStyleBackColor = True
        '
        'PrevChannelButton
        '
        Me.PrevChannelButton.Location = New System.Drawing.Point(216, 16)
        Me.PrevChannelButton.Name = "btnDmrAdj_0000"
        Me.PrevChannelButton.Size = New System.Drawing.Size(26, 23)
        Me.PrevChannelButton.TabIndex = 13
        Me.PrevChannelButton.Text = "<"
        Me.PrevChannelButton.UseVisualStyleBackColor = True
        '
        'MHzLabel
        '
        Me.MHzLabel.Location = New System.Drawing.Point(178, 20)
        Me.MHzLabel.Name = "lblDmrAdj_0001"
        Me.MHzLabel.Size = New System.Drawing.Size(34, 17)
        Me.MHzLabel.TabIndex = 12
        Me.MHzLabel.Text = "MHz"
        Me.MHzLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrequencyBox
        '
        Me.FrequencyBox.Location = New System.Drawing.Point(68, 16)
        Me.FrequencyBox.Name = "txtDmrAdj_0000"
        Me.FrequencyBox.Size = New System.Drawing.Size(104, 20)
        Me.FrequencyBox.TabIndex = 11
        Me.FrequencyBox.Text = "456.78900"
        '
        'FrequencyLabel
        '
        Me.FrequencyLabel.Location = New System.Drawing.Point(4, 20)
        Me.FrequencyLabel.Name = "lblDmrAdj_0000"
        Me.FrequencyLabel.Size = New System.Drawing.Size(58, 17)
        Me.FrequencyLabel.TabIndex = 10
        Me.FrequencyLabel.Text = "频率"
        Me.FrequencyLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabDmrAdj_p1
        '
        Me.tabDmrAdj_p1.BackColor = System.Drawing.SystemColors.Window
        Me.tabDmrAdj_p1.Location = New System.Drawing.Point(4, 30)
        Me.tabDmrAdj_p1.Name = "tabDmrAdj_p1"
        Me.tabDmrAdj_p1.Size = New System.Drawing.Size(947, 546)
        Me.tabDmrAdj_p1.TabIndex = 1
        Me.tabDmrAdj_p1.Text = "模块命令"
        '
        'tabDmrAdj_p2
        '
        Me.tabDmrAdj_p2.BackColor = System.Drawing.SystemColors.Window
        Me.tabDmrAdj_p2.Location = New System.Drawing.Point(4, 30)
        Me.tabDmrAdj_p2.Name = "tabDmrAdj_p2"
        Me.tabDmrAdj_p2.Size = New System.Drawing.Size(947, 546)
        Me.tabDmrAdj_p2.TabIndex = 2
        Me.tabDmrAdj_p2.Text = "状态监测"
        '
        'tabDmrAdj_p3
        '
        Me.tabDmrAdj_p3.BackColor = System.Drawing.SystemColors.Window
        Me.tabDmrAdj_p3.Location = New System.Drawing.Point(4, 30)
        Me.tabDmrAdj_p3.Name = "tabDmrAdj_p3"
        Me.tabDmrAdj_p3.Size = New System.Drawing.Size(947, 546)
        Me.tabDmrAdj_p3.TabIndex = 3
        Me.tabDmrAdj_p3.Text = "校准"
        '
        'tabDmrAdj_p4
        '
        Me.tabDmrAdj_p4.BackColor = System.Drawing.SystemColors.Window
        Me.tabDmrAdj_p4.Controls.Add(Me.btnDmrAdj_RptEn)
        Me.tabDmrAdj_p4.Location = New System.Drawing.Point(4, 30)
        Me.tabDmrAdj_p4.Name = "tabDmrAdj_p4"
        Me.tabDmrAdj_p4.Size = New System.Drawing.Size(947, 546)
        Me.tabDmrAdj_p4.TabIndex = 4
        Me.tabDmrAdj_p4.Text = "事件监视"
        '
        'tabDmrAdj_p5
        '
        Me.tabDmrAdj_p5.BackColor = System.Drawing.SystemColors.Window
        Me.tabDmrAdj_p5.Controls.Add(Me.UpgradeFileGroup)
        Me.tabDmrAdj_p5.Controls.Add(Me.UpgradeChannelGroup)
        Me.tabDmrAdj_p5.Controls.Add(Me.ProgressGroup)
        Me.tabDmrAdj_p5.Controls.Add(Me.EnterDirectButton)
        Me.tabDmrAdj_p5.Controls.Add(Me.StartUpgradeButton)
        Me.tabDmrAdj_p5.Controls.Add(Me.StopUpgradeButton)
        Me.tabDmrAdj_p5.Controls.Add(Me.ExitDirectButton)
        Me.tabDmrAdj_p5.Controls.Add(Me.StatusLabel)
        Me.tabDmrAdj_p5.Controls.Add(Me.LogGroup)
        Me.tabDmrAdj_p5.Location = New System.Drawing.Point(4, 30)
        Me.tabDmrAdj_p5.Name = "tabDmrAdj_p5"
        Me.tabDmrAdj_p5.Size = New System.Drawing.Size(952, 576)
        Me.tabDmrAdj_p5.TabIndex = 5
        Me.tabDmrAdj_p5.Text = "基带升级"
        '
        'UpgradeFileGroup
        '
        Me.UpgradeFileGroup.Controls.Add(Me.UpgradeFileLabel)
        Me.UpgradeFileGroup.Controls.Add(Me.UpgradeFilePathBox)
        Me.UpgradeFileGroup.Controls.Add(Me.BrowseButton)
        Me.UpgradeFileGroup.Controls.Add(Me.ReadBasebandVersionButton)
        Me.UpgradeFileGroup.Controls.Add(Me.UpgradeInfoLine1)
        Me.UpgradeFileGroup.Controls.Add(Me.UpgradeInfoLine2)
        Me.UpgradeFileGroup.Location = New System.Drawing.Point(8, 8)
        Me.UpgradeFileGroup.Name = "grbDmrAdj_0500"
        Me.UpgradeFileGroup.Size = New System.Drawing.Size(939, 87)
        Me.UpgradeFileGroup.TabIndex = 0
        Me.UpgradeFileGroup.TabStop = False
        Me.UpgradeFileGroup.Text = "升级文件"
        '
        'UpgradeFileLabel
        '
        Me.UpgradeFileLabel.Location = New System.Drawing.Point(8, 22)
        Me.UpgradeFileLabel.Name = "lblDmrAdj_0520"
        Me.UpgradeFileLabel.Size = New System.Drawing.Size(68, 17)
        Me.UpgradeFileLabel.TabIndex = 0
        Me.UpgradeFileLabel.Text = "升级文件"
        Me.UpgradeFileLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UpgradeFilePathBox
        '
        Me.UpgradeFilePathBox.Location = New System.Drawing.Point(78, 19)
        Me.UpgradeFilePathBox.Name = "txtDmrAdj_0500"
        Me.UpgradeFilePathBox.Size = New System.Drawing.Size(620, 20)
        Me.UpgradeFilePathBox.TabIndex = 1
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(706, 18)
        Me.BrowseButton.Name = "btnDmrAdj_0500"
        Me.BrowseButton.Size = New System.Drawing.Size(90, 24)
        Me.BrowseButton.TabIndex = 2
        Me.BrowseButton.Text = "浏览"
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'ReadBasebandVersionButton
        '
        Me.ReadBasebandVersionButton.Location = New System.Drawing.Point(804, 18)
        Me.ReadBasebandVersionButton.Name = "btnDmrAdj_0501"
        Me.ReadBasebandVersionButton.Size = New System.Drawing.Size(118, 24)
        Me.ReadBasebandVersionButton.TabIndex = 3
        Me.ReadBasebandVersionButton.Text = "读基带版本"
        Me.ReadBasebandVersionButton.UseVisualStyleBackColor = True
        '
        'UpgradeInfoLine1
        '
        Me.UpgradeInfoLine1.Location = New System.Drawing.Point(8, 47)
        Me.UpgradeInfoLine1.Name = "lblDmrAdj_0501"
        Me.UpgradeInfoLine1.Size = New System.Drawing.Size(920, 17)
        Me.UpgradeInfoLine1.TabIndex = 4
        Me.UpgradeInfoLine1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UpgradeInfoLine2
        '
        Me.UpgradeInfoLine2.Location = New System.Drawing.Point(8, 65)
        Me.UpgradeInfoLine2.Name = "lblDmrAdj_0502"
        Me.UpgradeInfoLine2.Size = New System.Drawing.Size(920, 17)
        Me.UpgradeInfoLine2.TabIndex = 5
        Me.UpgradeInfoLine2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UpgradeChannelGroup
        '
        Me.UpgradeChannelGroup.Controls.Add(Me.ModeLabel)
        Me.UpgradeChannelGroup.Controls.Add(Me.ModePanel)
        Me.UpgradeChannelGroup.Controls.Add(Me.PortLabel)
        Me.UpgradeChannelGroup.Controls.Add(Me.PortValueLabel)
        Me.UpgradeChannelGroup.Controls.Add(Me.BaudRateLabel)
        Me.UpgradeChannelGroup.Controls.Add(Me.BaudRatePanel)
        Me.UpgradeChannelGroup.Controls.Add(Me.PowerSequenceLabel)
        Me.UpgradeChannelGroup.Controls.Add(Me.PowerSequenceValueLabel)
        Me.UpgradeChannelGroup.Controls.Add(Me.HandshakeLabel)
        Me.UpgradeChannelGroup.Controls.Add(Me.HandshakeValueLabel)
        Me.UpgradeChannelGroup.Controls.Add(Me.InfoLabel)
        Me.UpgradeChannelGroup.Controls.Add(Me.InfoValueLabel)
        Me.UpgradeChannelGroup.Location = New System.Drawing.Point(8, 100)
        Me.UpgradeChannelGroup.Name = "grbDmrAdj_0501"
        Me.UpgradeChannelGroup.Size = New System.Drawing.Size(466, 200)
        Me.UpgradeChannelGroup.TabIndex = 1
        Me.UpgradeChannelGroup.TabStop = False
        Me.UpgradeChannelGroup.Text = "升级通道"
        '
        'ModeLabel
        '
        Me.ModeLabel.Location = New System.Drawing.Point(8, 26)
        Me.ModeLabel.Name = "lblDmrAdj_0521"
        Me.ModeLabel.Size = New System.Drawing.Size(54, 17)
        Me.ModeLabel.TabIndex = 0
        Me.ModeLabel.Text = "模式"
        Me.ModeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ModePanel
        '
        Me.ModePanel.BackColor = System.Drawing.SystemColors.Window
        Me.ModePanel.Controls.Add(Me.DirectModeRadio)
        Me.ModePanel.Controls.Add(Me.PassThroughModeRadio)
        Me.ModePanel.Location = New System.Drawing.Point(66, 24)
        Me.ModePanel.Name = "pnlDmrAdj_0500"
        Me.ModePanel.Size = New System.Drawing.Size(272, 20)
        Me.ModePanel.TabIndex = 1
        '
        'DirectModeRadio
        '
        Me.DirectModeRadio.AutoSize = True
        Me.DirectModeRadio.Location = New System.Drawing.Point(2, 2)
        Me.DirectModeRadio.Name = "rdoDmrAdj_0500"
        Me.DirectModeRadio.Size = New System.Drawing.Size(73, 17)
        Me.DirectModeRadio.TabIndex = 0
        Me.DirectModeRadio.Text = "直连模式"
        Me.DirectModeRadio.UseVisualStyleBackColor = True
        '
        'PassThroughModeRadio
        '
        Me.PassThroughModeRadio.AutoSize = True
        Me.PassThroughModeRadio.Location = New System.Drawing.Point(92, 2)
        Me.PassThroughModeRadio.Name = "rdoDmrAdj_0501"
        Me.PassThroughModeRadio.Size = New System.Drawing.Size(73, 17)
        Me.PassThroughModeRadio.TabIndex = 1
        Me.PassThroughModeRadio.Text = "透传模式"
        Me.PassThroughModeRadio.UseVisualStyleBackColor = True
        '
        'PortLabel
        '
        Me.PortLabel.Location = New System.Drawing.Point(8, 56)
        Me.PortLabel.Name = "lblDmrAdj_0522"
        Me.PortLabel.Size = New System.Drawing.Size(54, 17)
        Me.PortLabel.TabIndex = 2
        Me.PortLabel.Text = "通讯端口"
        Me.PortLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PortValueLabel
        '
        Me.PortValueLabel.Location = New System.Drawing.Point(68, 56)
        Me.PortValueLabel.Name = "lblDmrAdj_0503"
        Me.PortValueLabel.Size = New System.Drawing.Size(150, 17)
        Me.PortValueLabel.TabIndex = 3
        Me.PortValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BaudRateLabel
        '
        Me.BaudRateLabel.Location = New System.Drawing.Point(8, 86)
        Me.BaudRateLabel.Name = "lblDmrAdj_0523"
        Me.BaudRateLabel.Size = New System.Drawing.Size(54, 17)
        Me.BaudRateLabel.TabIndex = 4
        Me.BaudRateLabel.Text = "波特率"
        Me.BaudRateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BaudRatePanel
        '
        Me.BaudRatePanel.BackColor = System.Drawing.SystemColors.Window
        Me.BaudRatePanel.Controls.Add(Me.Baud115200Radio)
        Me.BaudRatePanel.Controls.Add(Me.Baud1000000Radio)
        Me.BaudRatePanel.Location = New System.Drawing.Point(66, 84)
        Me.BaudRatePanel.Name = "pnlDmrAdj_0501"
        Me.BaudRatePanel.Size = New System.Drawing.Size(272, 20)
        Me.BaudRatePanel.TabIndex = 5
        '
        'Baud115200Radio
        '
        Me.Baud115200Radio.AutoSize = True
        Me.Baud115200Radio.Location = New System.Drawing.Point(2, 2)
        Me.Baud115200Radio.Name = "rdoDmrAdj_0502"
        Me.Baud115200Radio.Size = New System.Drawing.Size(61, 17)
        Me.Baud115200Radio.TabIndex = 0
        Me.Baud115200Radio.Text = "115200"
        Me.Baud115200Radio.UseVisualStyleBackColor = True
        '
        'Baud1000000Radio
        '
        Me.Baud1000000Radio.AutoSize = True
        Me.Baud1000000Radio.Location = New System.Drawing.Point(92, 2)
        Me.Baud1000000Radio.Name = "rdoDmrAdj_0503"
        Me.Baud1000000Radio.Size = New System.Drawing.Size(67, 17)
        Me.Baud1000000Radio.TabIndex = 1
        Me.Baud1000000Radio.Text = "1000000"
        Me.Baud1000000Radio.UseVisualStyleBackColor = True
        '
        'PowerSequenceLabel
        '
        Me.PowerSequenceLabel.Location = New System.Drawing.Point(8, 116)
        Me.PowerSequenceLabel.Name = "lblDmrAdj_0524"
        Me.PowerSequenceLabel.Size = New System.Drawing.Size(54, 17)
        Me.PowerSequenceLabel.TabIndex = 6
        Me.PowerSequenceLabel.Text = "上电时序"
        Me.PowerSequenceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PowerSequenceValueLabel
        '
        Me.PowerSequenceValueLabel.Location = New System.Drawing.Point(68, 117)
        Me.PowerSequenceValueLabel.Name = "lblDmrAdj_0509"
        Me.PowerSequenceValueLabel.Size = New System.Drawing.Size(380, 15)
        Me.PowerSequenceValueLabel.TabIndex = 7
        Me.PowerSequenceValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HandshakeLabel
        '
        Me.HandshakeLabel.Location = New System.Drawing.Point(8, 142)
        Me.HandshakeLabel.Name = "lblDmrAdj_0525"
        Me.HandshakeLabel.Size = New System.Drawing.Size(54, 17)
        Me.HandshakeLabel.TabIndex = 8
        Me.HandshakeLabel.Text = "握手"
        Me.HandshakeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HandshakeValueLabel
        '
        Me.HandshakeValueLabel.Location = New System.Drawing.Point(68, 143)
        Me.HandshakeValueLabel.Name = "lblDmrAdj_0510"
        Me.HandshakeValueLabel.Size = New System.Drawing.Size(380, 15)
        Me.HandshakeValueLabel.TabIndex = 9
        Me.HandshakeValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel
        '
        Me.InfoLabel.Location = New System.Drawing.Point(8, 166)
        Me.InfoLabel.Name = "lblDmrAdj_0526"
        Me.InfoLabel.Size = New System.Drawing.Size(54, 17)
        Me.InfoLabel.TabIndex = 10
        Me.InfoLabel.Text = "提示信息"
        Me.InfoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoValueLabel
        '
        Me.InfoValueLabel.Location = New System.Drawing.Point(68, 167)
        Me.InfoValueLabel.Name = "lblDmrAdj_0511"
        Me.InfoValueLabel.Size = New System.Drawing.Size(380, 15)
        Me.InfoValueLabel.TabIndex = 11
        Me.InfoValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressGroup
        '
        Me.ProgressGroup.Controls.Add(Me.FlowLabel)
        Me.ProgressGroup.Controls.Add(Me.FlowValueLabel)
        Me.ProgressGroup.Controls.Add(Me.VersionLabel)
        Me.ProgressGroup.Controls.Add(Me.VersionValueLabel)
        Me.ProgressGroup.Controls.Add(Me.BlocksSentLabel)
        Me.ProgressGroup.Controls.Add(Me.BlocksSentValueLabel)
        Me.ProgressGroup.Controls.Add(Me.ElapsedLabel)
        Me.ProgressGroup.Controls.Add(Me.ElapsedValueLabel)
        Me.ProgressGroup.Controls.Add(Me.UpgradeProgressBar)
        Me.ProgressGroup.Controls.Add(Me.ResultLabel)
        Me.ProgressGroup.Controls.Add(Me.ResultValueLabel)
        Me.ProgressGroup.Controls.Add(Me.BurnSuccessCheck)
        Me.ProgressGroup.Location = New System.Drawing.Point(484, 100)
        Me.ProgressGroup.Name = "grbDmrAdj_0502"
        Me.ProgressGroup.Size = New System.Drawing.Size(463, 200)
        Me.ProgressGroup.TabIndex = 2
        Me.ProgressGroup.TabStop = False
        Me.ProgressGroup.Text = "进度与结果"
        '
        'FlowLabel
        '
        Me.FlowLabel.Location = New System.Drawing.Point(10, 26)
        Me.FlowLabel.Name = "lblDmrAdj_0527"
        Me.FlowLabel.Size = New System.Drawing.Size(60, 17)
        Me.FlowLabel.TabIndex = 0
        Me.FlowLabel.Text = "当前流程"
        Me.FlowLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowValueLabel
        '
        Me.FlowValueLabel.Location = New System.Drawing.Point(76, 24)
        Me.FlowValueLabel.Name = "lblDmrAdj_0504"
        Me.FlowValueLabel.Size = New System.Drawing.Size(90, 19)
        Me.FlowValueLabel.TabIndex = 1
        Me.FlowValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VersionLabel
        '
        Me.VersionLabel.Location = New System.Drawing.Point(10, 50)
        Me.VersionLabel.Name = "lblDmrAdj_0528"
        Me.VersionLabel.Size = New System.Drawing.Size(60, 17)
        Me.VersionLabel.TabIndex = 2
        Me.VersionLabel.Text = "版本"
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VersionValueLabel
        '
        Me.VersionValueLabel.Location = New System.Drawing.Point(76, 50)
        Me.VersionValueLabel.Name = "lblDmrAdj_0505"
        Me.VersionValueLabel.Size = New System.Drawing.Size(150, 17)
        Me.VersionValueLabel.TabIndex = 3
        Me.VersionValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BlocksSentLabel
        '
        Me.BlocksSentLabel.Location = New System.Drawing.Point(10, 74)
        Me.BlocksSentLabel.Name = "lblDmrAdj_0529"
        Me.BlocksSentLabel.Size = New System.Drawing.Size(60, 17)
        Me.BlocksSentLabel.TabIndex = 4
        Me.BlocksSentLabel.Text = "已发块数"
        Me.BlocksSentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BlocksSentValueLabel
        '
        Me.BlocksSentValueLabel.Location = New System.Drawing.Point(76, 74)
        Me.BlocksSentValueLabel.Name = "lblDmrAdj_0506"
        Me.BlocksSentValueLabel.Size = New System.Drawing.Size(120, 17)
        Me.BlocksSentValueLabel.TabIndex = 5
        Me.BlocksSentValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ElapsedLabel
        '
        Me.ElapsedLabel.Location = New System.Drawing.Point(10, 98)
        Me.ElapsedLabel.Name = "lblDmrAdj_0530"
        Me.ElapsedLabel.Size = New System.Drawing.Size(60, 17)
        Me.ElapsedLabel.TabIndex = 6
        Me.ElapsedLabel.Text = "耗时"
        Me.ElapsedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ElapsedValueLabel
        '
        Me.ElapsedValueLabel.Location = New System.Drawing.Point(76, 98)
        Me.ElapsedValueLabel.Name = "lblDmrAdj_0507"
        Me.ElapsedValueLabel.Size = New System.Drawing.Size(120, 17)
        Me.ElapsedValueLabel.TabIndex = 7
        Me.ElapsedValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UpgradeProgressBar
        '
        Me.UpgradeProgressBar.Location = New System.Drawing.Point(10, 122)
        Me.UpgradeProgressBar.Maximum = 1000
        Me.UpgradeProgressBar.Name = "barDmrAdj_0500"
        Me.UpgradeProgressBar.Size = New System.Drawing.Size(436, 22)
        Me.UpgradeProgressBar.TabIndex = 8
        '
        'ResultLabel
        '
        Me.ResultLabel.Location = New System.Drawing.Point(10, 150)
        Me.ResultLabel.Name = "lblDmrAdj_0531"
        Me.ResultLabel.Size = New System.Drawing.Size(60, 17)
        Me.ResultLabel.TabIndex = 9
        Me.ResultLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ResultValueLabel
        '
        Me.ResultValueLabel.Location = New System.Drawing.Point(76, 150)
        Me.ResultValueLabel.Name = "lblDmrAdj_0508"
        Me.ResultValueLabel.Size = New System.Drawing.Size(200, 17)
        Me.ResultValueLabel.TabIndex = 10
        Me.ResultValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BurnSuccessCheck
        '
        Me.BurnSuccessCheck.AutoSize = True
        Me.BurnSuccessCheck.Location = New System.Drawing.Point(292, 149)
        Me.BurnSuccessCheck.Name = "chkDmrAdj_0500"
        Me.BurnSuccessCheck.Size = New System.Drawing.Size(98, 17)
        Me.BurnSuccessCheck.TabIndex = 11
        Me.BurnSuccessCheck.Text = "烧录成功提示"
        Me.BurnSuccessCheck.UseVisualStyleBackColor = True
        '
        'EnterDirectButton
        '
        Me.EnterDirectButton.Location = New System.Drawing.Point(8, 312)
        Me.EnterDirectButton.Name = "btnDmrAdj_0510"
        Me.EnterDirectButton.Size = New System.Drawing.Size(118, 28)
        Me.EnterDirectButton.TabIndex = 3
        Me.EnterDirectButton.Text = "进入基带直连"
        Me.EnterDirectButton.UseVisualStyleBackColor = True
        '
        'StartUpgradeButton
        '
        Me.StartUpgradeButton.Location = New System.Drawing.Point(134, 312)
        Me.StartUpgradeButton.Name = "btnDmrAdj_0511"
        Me.StartUpgradeButton.Size = New System.Drawing.Size(118, 28)
        Me.StartUpgradeButton.TabIndex = 4
        Me.StartUpgradeButton.Text = "开始升级"
        Me.StartUpgradeButton.UseVisualStyleBackColor = True
        '
        'StopUpgradeButton
        '
        Me.StopUpgradeButton.Location = New System.Drawing.Point(260, 312)
        Me.StopUpgradeButton.Name = "btnDmrAdj_0512"
        Me.StopUpgradeButton.Size = New System.Drawing.Size(80, 28)
        Me.StopUpgradeButton.TabIndex = 5
        Me.StopUpgradeButton.Text = "停止"
        Me.StopUpgradeButton.UseVisualStyleBackColor = True
        '
        'ExitDirectButton
        '
        Me.ExitDirectButton.Location = New System.Drawing.Point(348, 312)
        Me.ExitDirectButton.Name = "btnDmrAdj_0514"
        Me.ExitDirectButton.Size = New System.Drawing.Size(150, 28)
        Me.ExitDirectButton.TabIndex = 7
        Me.ExitDirectButton.Text = "退出直连"
        Me.ExitDirectButton.UseVisualStyleBackColor = True
        '
        'StatusLabel
        '
        Me.StatusLabel.Location = New System.Drawing.Point(512, 317)
        Me.StatusLabel.Name = "lblDmrAdj_0512"
        Me.StatusLabel.Size = New System.Drawing.Size(330, 15)
        Me.StatusLabel.TabIndex = 8
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LogGroup
        '
        Me.LogGroup.Controls.Add(Me.LogList)
        Me.LogGroup.Controls.Add(Me.ClearLogButton)
        Me.LogGroup.Location = New System.Drawing.Point(8, 350)
        Me.LogGroup.Name = "grbDmrAdj_0503"
        Me.LogGroup.Size = New System.Drawing.Size(939, 222)
        Me.LogGroup.TabIndex = 9
        Me.LogGroup.TabStop = False
        Me.LogGroup.Text = "升级记录"
        '
        'LogList
        '
        Me.LogList.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.LogList.IntegralHeight = False
        Me.LogList.ItemHeight = 15
        Me.LogList.Location = New System.Drawing.Point(8, 24)
        Me.LogList.Name = "lstDmrAdj_0500"
        Me.LogList.Size = New System.Drawing.Size(920, 166)
        Me.LogList.TabIndex = 0
        '
        'ClearLogButton
        '
        Me.ClearLogButton.Location = New System.Drawing.Point(838, 196)
        Me.ClearLogButton.Name = "btnDmrAdj_0520"
        Me.ClearLogButton.Size = New System.Drawing.Size(90, 24)
        Me.ClearLogButton.TabIndex = 1
        Me.ClearLogButton.Text = "清空记录"
        Me.ClearLogButton.UseVisualStyleBackColor = True
        '
        'HiddenTagLabel
        '
        Me.HiddenTagLabel.Location = New System.Drawing.Point(36, 36)
        Me.HiddenTagLabel.Name = "lblDmrAdj_1000"
        Me.HiddenTagLabel.Size = New System.Drawing.Size(1099, 15)
        Me.HiddenTagLabel.TabIndex = 999
        Me.HiddenTagLabel.Tag = 1000
        Me.HiddenTagLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HiddenTagLabel.Visible = False
        '
        'frmDmrAdj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1872, 770)
        Me.Controls.Add(Me.HiddenTagLabel)
        Me.Controls.Add(Me.tabDmrAdj)
        Me.Controls.Add(Me.NavPanel)
        Me.Name = "frmDmrAdj"
        Me.Text = "frmDmrAdj"
        Me.NavPanel.ResumeLayout(False)
        Me.tabDmrAdj.ResumeLayout(False)
        Me.tabDmrAdj_p0.ResumeLayout(False)
        Me.QuickDebugGroup.ResumeLayout(False)
        CType(Me.MicGainUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VolumeUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ModulePowerGroup.ResumeLayout(False)
        Me.TuningGroup.ResumeLayout(False)
        Me.TuningGroup.PerformLayout()
        CType(Me.PowerValueUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDmrAdj_p5.ResumeLayout(False)
        Me.UpgradeFileGroup.ResumeLayout(False)
        Me.UpgradeFileGroup.PerformLayout()
        Me.UpgradeChannelGroup.ResumeLayout(False)
        Me.ModePanel.ResumeLayout(False)
        Me.ModePanel.PerformLayout()
        Me.BaudRatePanel.ResumeLayout(False)
        Me.BaudRatePanel.PerformLayout()
        Me.ProgressGroup.ResumeLayout(False)
        Me.ProgressGroup.PerformLayout()
        Me.LogGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NavPanel As System.Windows.Forms.Panel
    Friend WithEvents btnDmrAdj_Nav00 As System.Windows.Forms.Button
    Friend WithEvents btnDmrAdj_Nav01 As System.Windows.Forms.Button
    Friend WithEvents btnDmrAdj_Nav02 As System.Windows.Forms.Button
    Friend WithEvents btnDmrAdj_Nav03 As System.Windows.Forms.Button
    Friend WithEvents btnDmrAdj_Nav04 As System.Windows.Forms.Button
    Friend WithEvents btnDmrAdj_Nav05 As System.Windows.Forms.Button
    Friend WithEvents tabDmrAdj As System.Windows.Forms.TabControl
    Friend WithEvents tabDmrAdj_p0 As System.Windows.Forms.TabPage
    Friend WithEvents tabDmrAdj_p1 As System.Windows.Forms.TabPage
    Friend WithEvents tabDmrAdj_p2 As System.Windows.Forms.TabPage
    Friend WithEvents tabDmrAdj_p3 As System.Windows.Forms.TabPage
    Friend WithEvents btnDmrAdj_RptEn As System.Windows.Forms.Button
    Friend WithEvents tabDmrAdj_p4 As System.Windows.Forms.TabPage
    Friend WithEvents tabDmrAdj_p5 As System.Windows.Forms.TabPage
    Friend WithEvents UpgradeFileGroup As System.Windows.Forms.GroupBox
    Friend WithEvents UpgradeFileLabel As System.Windows.Forms.Label
    Friend WithEvents UpgradeFilePathBox As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents ReadBasebandVersionButton As System.Windows.Forms.Button
    Friend WithEvents UpgradeInfoLine1 As System.Windows.Forms.Label
    Friend WithEvents UpgradeInfoLine2 As System.Windows.Forms.Label
    Friend WithEvents UpgradeChannelGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ModeLabel As System.Windows.Forms.Label
    Friend WithEvents ModePanel As System.Windows.Forms.Panel
    Friend WithEvents DirectModeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PassThroughModeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PortLabel As System.Windows.Forms.Label
    Friend WithEvents PortValueLabel As System.Windows.Forms.Label
    Friend WithEvents BaudRateLabel As System.Windows.Forms.Label
    Friend WithEvents BaudRatePanel As System.Windows.Forms.Panel
    Friend WithEvents Baud115200Radio As System.Windows.Forms.RadioButton
    Friend WithEvents Baud1000000Radio As System.Windows.Forms.RadioButton
    Friend WithEvents PowerSequenceLabel As System.Windows.Forms.Label
    Friend WithEvents PowerSequenceValueLabel As System.Windows.Forms.Label
    Friend WithEvents HandshakeLabel As System.Windows.Forms.Label
    Friend WithEvents HandshakeValueLabel As System.Windows.Forms.Label
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents InfoValueLabel As System.Windows.Forms.Label
    Friend WithEvents ProgressGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLabel As System.Windows.Forms.Label
    Friend WithEvents FlowValueLabel As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents VersionValueLabel As System.Windows.Forms.Label
    Friend WithEvents BlocksSentLabel As System.Windows.Forms.Label
    Friend WithEvents BlocksSentValueLabel As System.Windows.Forms.Label
    Friend WithEvents ElapsedLabel As System.Windows.Forms.Label
    Friend WithEvents ElapsedValueLabel As System.Windows.Forms.Label
    Friend WithEvents UpgradeProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents ResultLabel As System.Windows.Forms.Label
    Friend WithEvents ResultValueLabel As System.Windows.Forms.Label
    Friend WithEvents BurnSuccessCheck As System.Windows.Forms.CheckBox
    Friend WithEvents EnterDirectButton As System.Windows.Forms.Button
    Friend WithEvents StartUpgradeButton As System.Windows.Forms.Button
    Friend WithEvents StopUpgradeButton As System.Windows.Forms.Button
    Friend WithEvents ExitDirectButton As System.Windows.Forms.Button
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents LogGroup As System.Windows.Forms.GroupBox
    Friend WithEvents LogList As System.Windows.Forms.ListBox
    Friend WithEvents ClearLogButton As System.Windows.Forms.Button
    Friend WithEvents TuningGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ModulePowerGroup As System.Windows.Forms.GroupBox
    Friend WithEvents QuickDebugGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FrequencyLabel As System.Windows.Forms.Label
    Friend WithEvents FrequencyBox As System.Windows.Forms.TextBox
    Friend WithEvents MHzLabel As System.Windows.Forms.Label
    Friend WithEvents PrevChannelButton As System.Windows.Forms.Button
    Friend WithEvents NextChannelButton As System.Windows.Forms.Button
    Friend WithEvents PowerValueLabel As System.Windows.Forms.Label
    Friend WithEvents PowerValueUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents GearLabel As System.Windows.Forms.Label
    Friend WithEvents GearCombo As System.Windows.Forms.ComboBox
    Friend WithEvents PowerSetButton As System.Windows.Forms.Button
    Friend WithEvents ExitTransmitButton As System.Windows.Forms.Button
    Friend WithEvents SaveTuningButton As System.Windows.Forms.Button
    Friend WithEvents TuningInfoLabel1 As System.Windows.Forms.Label
    Friend WithEvents TuningInfoLabel2 As System.Windows.Forms.Label
    Friend WithEvents ReadBackLabel As System.Windows.Forms.Label
    Friend WithEvents ReadBackButton As System.Windows.Forms.Button
    Friend WithEvents ReadBackValueLabel As System.Windows.Forms.Label
    Friend WithEvents ReadBackErrorLabel As System.Windows.Forms.Label
    Friend WithEvents TxPowerLabel As System.Windows.Forms.Label
    Friend WithEvents TxPowerCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TxPowerSendButton As System.Windows.Forms.Button
    Friend WithEvents TxPowerNoteLabel As System.Windows.Forms.Label
    Friend WithEvents RfOutputLabel As System.Windows.Forms.Label
    Friend WithEvents RfOutputCombo As System.Windows.Forms.ComboBox
    Friend WithEvents RfOutputSendButton As System.Windows.Forms.Button
    Friend WithEvents RfOutputNoteLabel As System.Windows.Forms.Label
    Friend WithEvents ModulePowerErrorLabel As System.Windows.Forms.Label
    Friend WithEvents VolumeLabel As System.Windows.Forms.Label
    Friend WithEvents VolumeUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents VolumeSendButton As System.Windows.Forms.Button
    Friend WithEvents MicGainLabel As System.Windows.Forms.Label
    Friend WithEvents MicGainUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents MicGainSendButton As System.Windows.Forms.Button
    Friend WithEvents NoiseReductionLabel As System.Windows.Forms.Label
    Friend WithEvents NoiseReductionCombo As System.Windows.Forms.ComboBox
    Friend WithEvents SquelchLabel As System.Windows.Forms.Label
    Friend WithEvents SquelchCombo As System.Windows.Forms.ComboBox
    Friend WithEvents CompandLabel As System.Windows.Forms.Label
    Friend WithEvents CompandCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel As System.Windows.Forms.Label
    Friend WithEvents ToneCombo As System.Windows.Forms.ComboBox
    Friend WithEvents SingleToneLabel As System.Windows.Forms.Label
    Friend WithEvents SingleToneCombo As System.Windows.Forms.ComboBox
    Friend WithEvents PlayButton As System.Windows.Forms.Button
    Friend WithEvents StopPlayButton As System.Windows.Forms.Button
    Friend WithEvents QuickInfoLabel1 As System.Windows.Forms.Label
    Friend WithEvents QuickInfoLabel2 As System.Windows.Forms.Label
    Friend WithEvents QuickInfoLabel3 As System.Windows.Forms.Label
    Friend WithEvents HiddenTagLabel As System.Windows.Forms.Label
End Class
