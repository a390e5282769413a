<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPcCom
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
        Me.comCommun = New System.IO.Ports.SerialPort(Me.components)
        Me.grpComSet = New System.Windows.Forms.GroupBox()
        Me.chkPcCom_0 = New System.Windows.Forms.CheckBox()
        Me.grpComOperate = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.grpShowComStatus = New System.Windows.Forms.GroupBox()
        Me.lblComPercent = New System.Windows.Forms.Label()
        Me.prgComPercent = New System.Windows.Forms.ProgressBar()
        Me.lstShowComStatus = New System.Windows.Forms.ListBox()
        Me.lblPcComStatus = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkPcCom_10 = New System.Windows.Forms.CheckBox()
        Me.cboPcCom_13 = New System.Windows.Forms.ComboBox()
        Me.cboPcCom_12 = New System.Windows.Forms.ComboBox()
        Me.cboPcCom_11 = New System.Windows.Forms.ComboBox()
        Me.cboPcCom_10 = New System.Windows.Forms.ComboBox()
        Me.btnPcCom_11 = New System.Windows.Forms.Button()
        Me.btnPcCom_10 = New System.Windows.Forms.Button()
        Me.dgvInRam = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkPcCom_11 = New System.Windows.Forms.CheckBox()
        Me.cboPcCom_17 = New System.Windows.Forms.ComboBox()
        Me.cboPcCom_16 = New System.Windows.Forms.ComboBox()
        Me.cboPcCom_15 = New System.Windows.Forms.ComboBox()
        Me.cboPcCom_14 = New System.Windows.Forms.ComboBox()
        Me.btnPcCom_13 = New System.Windows.Forms.Button()
        Me.btnPcCom_12 = New System.Windows.Forms.Button()
        Me.dgvExtRam = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkPcCom_14 = New System.Windows.Forms.CheckBox()
        Me.chkPcCom_12 = New System.Windows.Forms.CheckBox()
        Me.cboPcCom_21 = New System.Windows.Forms.ComboBox()
        Me.cboPcCom_20 = New System.Windows.Forms.ComboBox()
        Me.cboPcCom_19 = New System.Windows.Forms.ComboBox()
        Me.cboPcCom_18 = New System.Windows.Forms.ComboBox()
        Me.btnPcCom_15 = New System.Windows.Forms.Button()
        Me.btnPcCom_14 = New System.Windows.Forms.Button()
        Me.dgvFlash = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.chkPcCom_13 = New System.Windows.Forms.CheckBox()
        Me.cboPcCom_25 = New System.Windows.Forms.ComboBox()
        Me.cboPcCom_24 = New System.Windows.Forms.ComboBox()
        Me.cboPcCom_23 = New System.Windows.Forms.ComboBox()
        Me.cboPcCom_22 = New System.Windows.Forms.ComboBox()
        Me.btnPcCom_17 = New System.Windows.Forms.Button()
        Me.btnPcCom_16 = New System.Windows.Forms.Button()
        Me.dgvBuffer = New System.Windows.Forms.DataGridView()
        Me.tmrPcCom_0 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPcCom_1 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPcCom_2 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPcCom_3 = New System.Windows.Forms.Timer(Me.components)
        Me.grpComSet.SuspendLayout()
        Me.grpComOperate.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.grpShowComStatus.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvInRam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvExtRam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgvFlash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgvBuffer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'comCommun
        '
        Me.comCommun.BaudRate = 38400
        Me.comCommun.DtrEnable = True
        ' ParityReplace (255) is left out: Mono doesn't implement it, and with no parity set it has no effect.
        Me.comCommun.ReadBufferSize = 5000
        Me.comCommun.ReadTimeout = 100
        Me.comCommun.RtsEnable = True
        Me.comCommun.WriteBufferSize = 2070
        Me.comCommun.WriteTimeout = 3500
        '
        'grpComSet
        '
        Me.grpComSet.Controls.Add(Me.chkPcCom_0)
        Me.grpComSet.Location = New System.Drawing.Point(5, 4)
        Me.grpComSet.Name = "grpComSet"
        Me.grpComSet.Size = New System.Drawing.Size(211, 55)
        Me.grpComSet.TabIndex = 2
        Me.grpComSet.TabStop = False
        Me.grpComSet.Text = "控制"
        '
        'chkPcCom_0
        '
        Me.chkPcCom_0.Location = New System.Drawing.Point(18, 20)
        Me.chkPcCom_0.Name = "chkPcCom_0"
        Me.chkPcCom_0.Size = New System.Drawing.Size(174, 28)
        Me.chkPcCom_0.TabIndex = 7
        Me.chkPcCom_0.Tag = "0"
        Me.chkPcCom_0.Text = "停止通信"
        Me.chkPcCom_0.UseVisualStyleBackColor = True
        '
        'grpComOperate
        '
        Me.grpComOperate.Controls.Add(Me.TabControl1)
        Me.grpComOperate.Location = New System.Drawing.Point(222, 5)
        Me.grpComOperate.Name = "grpComOperate"
        Me.grpComOperate.Size = New System.Drawing.Size(603, 560)
        Me.grpComOperate.TabIndex = 12
        Me.grpComOperate.TabStop = False
        Me.grpComOperate.Text = "通信操作"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(4, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(598, 537)
        Me.TabControl1.TabIndex = 12
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.grpShowComStatus)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(590, 511)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "通信状态提示"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'grpShowComStatus
        '
        Me.grpShowComStatus.Controls.Add(Me.lblComPercent)
        Me.grpShowComStatus.Controls.Add(Me.prgComPercent)
        Me.grpShowComStatus.Controls.Add(Me.lstShowComStatus)
        Me.grpShowComStatus.Controls.Add(Me.lblPcComStatus)
        Me.grpShowComStatus.Location = New System.Drawing.Point(3, 3)
        Me.grpShowComStatus.Name = "grpShowComStatus"
        Me.grpShowComStatus.Size = New System.Drawing.Size(584, 506)
        Me.grpShowComStatus.TabIndex = 14
        Me.grpShowComStatus.TabStop = False
        Me.grpShowComStatus.Text = "通信状态提示"
        '
        'lblComPercent
        '
        Me.lblComPercent.AutoSize = True
        Me.lblComPercent.Location = New System.Drawing.Point(560, 61)
        Me.lblComPercent.Name = "lblComPercent"
        Me.lblComPercent.Size = New System.Drawing.Size(0, 12)
        Me.lblComPercent.TabIndex = 17
        '
        'prgComPercent
        '
        Me.prgComPercent.Location = New System.Drawing.Point(8, 55)
        Me.prgComPercent.Name = "prgComPercent"
        Me.prgComPercent.Size = New System.Drawing.Size(545, 23)
        Me.prgComPercent.TabIndex = 16
        '
        'lstShowComStatus
        '
        Me.lstShowComStatus.FormattingEnabled = True
        Me.lstShowComStatus.ItemHeight = 12
        Me.lstShowComStatus.Location = New System.Drawing.Point(6, 84)
        Me.lstShowComStatus.Name = "lstShowComStatus"
        Me.lstShowComStatus.Size = New System.Drawing.Size(572, 412)
        Me.lstShowComStatus.TabIndex = 11
        '
        'lblPcComStatus
        '
        Me.lblPcComStatus.Location = New System.Drawing.Point(7, 17)
        Me.lblPcComStatus.Name = "lblPcComStatus"
        Me.lblPcComStatus.Size = New System.Drawing.Size(591, 32)
        Me.lblPcComStatus.TabIndex = 10
        Me.lblPcComStatus.Text = "通信状态提示"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkPcCom_10)
        Me.TabPage1.Controls.Add(Me.cboPcCom_13)
        Me.TabPage1.Controls.Add(Me.cboPcCom_12)
        Me.TabPage1.Controls.Add(Me.cboPcCom_11)
        Me.TabPage1.Controls.Add(Me.cboPcCom_10)
        Me.TabPage1.Controls.Add(Me.btnPcCom_11)
        Me.TabPage1.Controls.Add(Me.btnPcCom_10)
        Me.TabPage1.Controls.Add(Me.dgvInRam)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(590, 511)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "读写内部RAM"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chkPcCom_10
        '
        Me.chkPcCom_10.Location = New System.Drawing.Point(375, 479)
        Me.chkPcCom_10.Name = "chkPcCom_10"
        Me.chkPcCom_10.Size = New System.Drawing.Size(209, 24)
        Me.chkPcCom_10.TabIndex = 22
        Me.chkPcCom_10.Tag = "10"
        Me.chkPcCom_10.Text = "显示IN RAM内容_10"
        Me.chkPcCom_10.UseVisualStyleBackColor = True
        '
        'cboPcCom_13
        '
        Me.cboPcCom_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_13.FormattingEnabled = True
        Me.cboPcCom_13.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_13.Location = New System.Drawing.Point(250, 477)
        Me.cboPcCom_13.Name = "cboPcCom_13"
        Me.cboPcCom_13.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_13.TabIndex = 21
        Me.cboPcCom_13.Tag = "13"
        '
        'cboPcCom_12
        '
        Me.cboPcCom_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_12.FormattingEnabled = True
        Me.cboPcCom_12.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_12.Location = New System.Drawing.Point(141, 477)
        Me.cboPcCom_12.Name = "cboPcCom_12"
        Me.cboPcCom_12.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_12.TabIndex = 20
        Me.cboPcCom_12.Tag = "12"
        '
        'cboPcCom_11
        '
        Me.cboPcCom_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_11.FormattingEnabled = True
        Me.cboPcCom_11.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_11.Location = New System.Drawing.Point(250, 441)
        Me.cboPcCom_11.Name = "cboPcCom_11"
        Me.cboPcCom_11.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_11.TabIndex = 19
        Me.cboPcCom_11.Tag = "11"
        '
        'cboPcCom_10
        '
        Me.cboPcCom_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_10.FormattingEnabled = True
        Me.cboPcCom_10.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_10.Location = New System.Drawing.Point(141, 441)
        Me.cboPcCom_10.Name = "cboPcCom_10"
        Me.cboPcCom_10.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_10.TabIndex = 18
        Me.cboPcCom_10.Tag = "10"
        '
        'btnPcCom_11
        '
        Me.btnPcCom_11.Location = New System.Drawing.Point(6, 473)
        Me.btnPcCom_11.Name = "btnPcCom_11"
        Me.btnPcCom_11.Size = New System.Drawing.Size(119, 26)
        Me.btnPcCom_11.TabIndex = 17
        Me.btnPcCom_11.Tag = "11"
        Me.btnPcCom_11.Text = "写入_11"
        Me.btnPcCom_11.UseVisualStyleBackColor = True
        '
        'btnPcCom_10
        '
        Me.btnPcCom_10.Location = New System.Drawing.Point(6, 437)
        Me.btnPcCom_10.Name = "btnPcCom_10"
        Me.btnPcCom_10.Size = New System.Drawing.Size(119, 26)
        Me.btnPcCom_10.TabIndex = 16
        Me.btnPcCom_10.Tag = "10"
        Me.btnPcCom_10.Text = "读取_10"
        Me.btnPcCom_10.UseVisualStyleBackColor = True
        '
        'dgvInRam
        '
        Me.dgvInRam.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInRam.Location = New System.Drawing.Point(5, 4)
        Me.dgvInRam.Name = "dgvInRam"
        Me.dgvInRam.RowTemplate.Height = 23
        Me.dgvInRam.Size = New System.Drawing.Size(580, 420)
        Me.dgvInRam.TabIndex = 14
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkPcCom_11)
        Me.TabPage2.Controls.Add(Me.cboPcCom_17)
        Me.TabPage2.Controls.Add(Me.cboPcCom_16)
        Me.TabPage2.Controls.Add(Me.cboPcCom_15)
        Me.TabPage2.Controls.Add(Me.cboPcCom_14)
        Me.TabPage2.Controls.Add(Me.btnPcCom_13)
        Me.TabPage2.Controls.Add(Me.btnPcCom_12)
        Me.TabPage2.Controls.Add(Me.dgvExtRam)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(590, 511)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "读写外部RAM"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkPcCom_11
        '
        Me.chkPcCom_11.Location = New System.Drawing.Point(377, 472)
        Me.chkPcCom_11.Name = "chkPcCom_11"
        Me.chkPcCom_11.Size = New System.Drawing.Size(209, 24)
        Me.chkPcCom_11.TabIndex = 29
        Me.chkPcCom_11.Tag = "11"
        Me.chkPcCom_11.Text = "显示Ext RAM内容_11"
        Me.chkPcCom_11.UseVisualStyleBackColor = True
        '
        'cboPcCom_17
        '
        Me.cboPcCom_17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_17.FormattingEnabled = True
        Me.cboPcCom_17.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_17.Location = New System.Drawing.Point(252, 474)
        Me.cboPcCom_17.Name = "cboPcCom_17"
        Me.cboPcCom_17.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_17.TabIndex = 28
        Me.cboPcCom_17.Tag = "17"
        '
        'cboPcCom_16
        '
        Me.cboPcCom_16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_16.FormattingEnabled = True
        Me.cboPcCom_16.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_16.Location = New System.Drawing.Point(143, 474)
        Me.cboPcCom_16.Name = "cboPcCom_16"
        Me.cboPcCom_16.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_16.TabIndex = 27
        Me.cboPcCom_16.Tag = "16"
        '
        'cboPcCom_15
        '
        Me.cboPcCom_15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_15.FormattingEnabled = True
        Me.cboPcCom_15.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_15.Location = New System.Drawing.Point(252, 438)
        Me.cboPcCom_15.Name = "cboPcCom_15"
        Me.cboPcCom_15.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_15.TabIndex = 26
        Me.cboPcCom_15.Tag = "15"
        '
        'cboPcCom_14
        '
        Me.cboPcCom_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_14.FormattingEnabled = True
        Me.cboPcCom_14.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_14.Location = New System.Drawing.Point(143, 438)
        Me.cboPcCom_14.Name = "cboPcCom_14"
        Me.cboPcCom_14.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_14.TabIndex = 25
        Me.cboPcCom_14.Tag = "14"
        '
        'btnPcCom_13
        '
        Me.btnPcCom_13.Location = New System.Drawing.Point(8, 470)
        Me.btnPcCom_13.Name = "btnPcCom_13"
        Me.btnPcCom_13.Size = New System.Drawing.Size(119, 26)
        Me.btnPcCom_13.TabIndex = 24
        Me.btnPcCom_13.Tag = "13"
        Me.btnPcCom_13.Text = "写入_13"
        Me.btnPcCom_13.UseVisualStyleBackColor = True
        '
        'btnPcCom_12
        '
        Me.btnPcCom_12.Location = New System.Drawing.Point(8, 434)
        Me.btnPcCom_12.Name = "btnPcCom_12"
        Me.btnPcCom_12.Size = New System.Drawing.Size(119, 26)
        Me.btnPcCom_12.TabIndex = 23
        Me.btnPcCom_12.Tag = "12"
        Me.btnPcCom_12.Text = "读取_12"
        Me.btnPcCom_12.UseVisualStyleBackColor = True
        '
        'dgvExtRam
        '
        Me.dgvExtRam.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExtRam.Location = New System.Drawing.Point(5, 5)
        Me.dgvExtRam.Name = "dgvExtRam"
        Me.dgvExtRam.RowTemplate.Height = 23
        Me.dgvExtRam.Size = New System.Drawing.Size(580, 423)
        Me.dgvExtRam.TabIndex = 22
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chkPcCom_14)
        Me.TabPage3.Controls.Add(Me.chkPcCom_12)
        Me.TabPage3.Controls.Add(Me.cboPcCom_21)
        Me.TabPage3.Controls.Add(Me.cboPcCom_20)
        Me.TabPage3.Controls.Add(Me.cboPcCom_19)
        Me.TabPage3.Controls.Add(Me.cboPcCom_18)
        Me.TabPage3.Controls.Add(Me.btnPcCom_15)
        Me.TabPage3.Controls.Add(Me.btnPcCom_14)
        Me.TabPage3.Controls.Add(Me.dgvFlash)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(590, 511)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "读写FLASH"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'chkPcCom_14
        '
        Me.chkPcCom_14.Checked = True
        Me.chkPcCom_14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPcCom_14.Location = New System.Drawing.Point(376, 446)
        Me.chkPcCom_14.Name = "chkPcCom_14"
        Me.chkPcCom_14.Size = New System.Drawing.Size(209, 24)
        Me.chkPcCom_14.TabIndex = 30
        Me.chkPcCom_14.Tag = "14"
        Me.chkPcCom_14.Text = "采用软件的FLASH数据_14"
        Me.chkPcCom_14.UseVisualStyleBackColor = True
        '
        'chkPcCom_12
        '
        Me.chkPcCom_12.Location = New System.Drawing.Point(376, 476)
        Me.chkPcCom_12.Name = "chkPcCom_12"
        Me.chkPcCom_12.Size = New System.Drawing.Size(209, 24)
        Me.chkPcCom_12.TabIndex = 29
        Me.chkPcCom_12.Tag = "12"
        Me.chkPcCom_12.Text = "显示FLASH内容_12"
        Me.chkPcCom_12.UseVisualStyleBackColor = True
        '
        'cboPcCom_21
        '
        Me.cboPcCom_21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_21.FormattingEnabled = True
        Me.cboPcCom_21.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_21.Location = New System.Drawing.Point(251, 478)
        Me.cboPcCom_21.Name = "cboPcCom_21"
        Me.cboPcCom_21.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_21.TabIndex = 28
        Me.cboPcCom_21.Tag = "21"
        '
        'cboPcCom_20
        '
        Me.cboPcCom_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_20.FormattingEnabled = True
        Me.cboPcCom_20.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_20.Location = New System.Drawing.Point(142, 478)
        Me.cboPcCom_20.Name = "cboPcCom_20"
        Me.cboPcCom_20.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_20.TabIndex = 27
        Me.cboPcCom_20.Tag = "20"
        '
        'cboPcCom_19
        '
        Me.cboPcCom_19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_19.FormattingEnabled = True
        Me.cboPcCom_19.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_19.Location = New System.Drawing.Point(251, 442)
        Me.cboPcCom_19.Name = "cboPcCom_19"
        Me.cboPcCom_19.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_19.TabIndex = 26
        Me.cboPcCom_19.Tag = "19"
        '
        'cboPcCom_18
        '
        Me.cboPcCom_18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_18.FormattingEnabled = True
        Me.cboPcCom_18.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_18.Location = New System.Drawing.Point(142, 442)
        Me.cboPcCom_18.Name = "cboPcCom_18"
        Me.cboPcCom_18.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_18.TabIndex = 25
        Me.cboPcCom_18.Tag = "18"
        '
        'btnPcCom_15
        '
        Me.btnPcCom_15.Location = New System.Drawing.Point(7, 474)
        Me.btnPcCom_15.Name = "btnPcCom_15"
        Me.btnPcCom_15.Size = New System.Drawing.Size(119, 26)
        Me.btnPcCom_15.TabIndex = 24
        Me.btnPcCom_15.Tag = "15"
        Me.btnPcCom_15.Text = "写入_15"
        Me.btnPcCom_15.UseVisualStyleBackColor = True
        '
        'btnPcCom_14
        '
        Me.btnPcCom_14.Location = New System.Drawing.Point(7, 438)
        Me.btnPcCom_14.Name = "btnPcCom_14"
        Me.btnPcCom_14.Size = New System.Drawing.Size(119, 26)
        Me.btnPcCom_14.TabIndex = 23
        Me.btnPcCom_14.Tag = "14"
        Me.btnPcCom_14.Text = "读取_14"
        Me.btnPcCom_14.UseVisualStyleBackColor = True
        '
        'dgvFlash
        '
        Me.dgvFlash.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlash.Location = New System.Drawing.Point(5, 5)
        Me.dgvFlash.Name = "dgvFlash"
        Me.dgvFlash.RowTemplate.Height = 23
        Me.dgvFlash.Size = New System.Drawing.Size(580, 417)
        Me.dgvFlash.TabIndex = 22
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.chkPcCom_13)
        Me.TabPage4.Controls.Add(Me.cboPcCom_25)
        Me.TabPage4.Controls.Add(Me.cboPcCom_24)
        Me.TabPage4.Controls.Add(Me.cboPcCom_23)
        Me.TabPage4.Controls.Add(Me.cboPcCom_22)
        Me.TabPage4.Controls.Add(Me.btnPcCom_17)
        Me.TabPage4.Controls.Add(Me.btnPcCom_16)
        Me.TabPage4.Controls.Add(Me.dgvBuffer)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(590, 511)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "变量缓冲区"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'chkPcCom_13
        '
        Me.chkPcCom_13.Location = New System.Drawing.Point(375, 474)
        Me.chkPcCom_13.Name = "chkPcCom_13"
        Me.chkPcCom_13.Size = New System.Drawing.Size(209, 24)
        Me.chkPcCom_13.TabIndex = 29
        Me.chkPcCom_13.Tag = "13"
        Me.chkPcCom_13.Text = "显示变量缓冲区内容_13"
        Me.chkPcCom_13.UseVisualStyleBackColor = True
        '
        'cboPcCom_25
        '
        Me.cboPcCom_25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_25.FormattingEnabled = True
        Me.cboPcCom_25.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_25.Location = New System.Drawing.Point(250, 476)
        Me.cboPcCom_25.Name = "cboPcCom_25"
        Me.cboPcCom_25.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_25.TabIndex = 28
        Me.cboPcCom_25.Tag = "25"
        '
        'cboPcCom_24
        '
        Me.cboPcCom_24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_24.FormattingEnabled = True
        Me.cboPcCom_24.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_24.Location = New System.Drawing.Point(141, 476)
        Me.cboPcCom_24.Name = "cboPcCom_24"
        Me.cboPcCom_24.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_24.TabIndex = 27
        Me.cboPcCom_24.Tag = "24"
        '
        'cboPcCom_23
        '
        Me.cboPcCom_23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_23.FormattingEnabled = True
        Me.cboPcCom_23.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_23.Location = New System.Drawing.Point(250, 440)
        Me.cboPcCom_23.Name = "cboPcCom_23"
        Me.cboPcCom_23.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_23.TabIndex = 26
        Me.cboPcCom_23.Tag = "23"
        '
        'cboPcCom_22
        '
        Me.cboPcCom_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcCom_22.FormattingEnabled = True
        Me.cboPcCom_22.Items.AddRange(New Object() {"0000", "1111", "2222"})
        Me.cboPcCom_22.Location = New System.Drawing.Point(141, 440)
        Me.cboPcCom_22.Name = "cboPcCom_22"
        Me.cboPcCom_22.Size = New System.Drawing.Size(90, 20)
        Me.cboPcCom_22.TabIndex = 25
        Me.cboPcCom_22.Tag = "22"
        '
        'btnPcCom_17
        '
        Me.btnPcCom_17.Location = New System.Drawing.Point(6, 472)
        Me.btnPcCom_17.Name = "btnPcCom_17"
        Me.btnPcCom_17.Size = New System.Drawing.Size(119, 26)
        Me.btnPcCom_17.TabIndex = 24
        Me.btnPcCom_17.Tag = "17"
        Me.btnPcCom_17.Text = "写入_17"
        Me.btnPcCom_17.UseVisualStyleBackColor = True
        '
        'btnPcCom_16
        '
        Me.btnPcCom_16.Location = New System.Drawing.Point(6, 436)
        Me.btnPcCom_16.Name = "btnPcCom_16"
        Me.btnPcCom_16.Size = New System.Drawing.Size(119, 26)
        Me.btnPcCom_16.TabIndex = 23
        Me.btnPcCom_16.Tag = "16"
        Me.btnPcCom_16.Text = "读取_16"
        Me.btnPcCom_16.UseVisualStyleBackColor = True
        '
        'dgvBuffer
        '
        Me.dgvBuffer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBuffer.Location = New System.Drawing.Point(5, 5)
        Me.dgvBuffer.Name = "dgvBuffer"
        Me.dgvBuffer.RowTemplate.Height = 23
        Me.dgvBuffer.Size = New System.Drawing.Size(580, 425)
        Me.dgvBuffer.TabIndex = 22
        '
        'tmrPcCom_0
        '
        Me.tmrPcCom_0.Interval = 500
        Me.tmrPcCom_0.Tag = "0"
        '
        'tmrPcCom_1
        '
        Me.tmrPcCom_1.Interval = 500
        Me.tmrPcCom_1.Tag = "1"
        '
        'tmrPcCom_2
        '
        Me.tmrPcCom_2.Interval = 500
        Me.tmrPcCom_2.Tag = "2"
        '
        'tmrPcCom_3
        '
        Me.tmrPcCom_3.Interval = 500
        Me.tmrPcCom_3.Tag = "3"
        '
        'frmPcCom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(826, 570)
        Me.Controls.Add(Me.grpComOperate)
        Me.Controls.Add(Me.grpComSet)
        Me.Name = "frmPcCom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PcCom_Tag_0_100"
        Me.grpComSet.ResumeLayout(False)
        Me.grpComOperate.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.grpShowComStatus.ResumeLayout(False)
        Me.grpShowComStatus.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgvInRam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvExtRam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgvFlash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgvBuffer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents comCommun As System.IO.Ports.SerialPort
    Friend WithEvents grpComSet As System.Windows.Forms.GroupBox
    Friend WithEvents grpComOperate As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents dgvInRam As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cboPcCom_13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPcCom_12 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPcCom_11 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPcCom_10 As System.Windows.Forms.ComboBox
    Friend WithEvents btnPcCom_11 As System.Windows.Forms.Button
    Friend WithEvents btnPcCom_10 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents chkPcCom_0 As System.Windows.Forms.CheckBox
    Friend WithEvents cboPcCom_17 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPcCom_16 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPcCom_15 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPcCom_14 As System.Windows.Forms.ComboBox
    Friend WithEvents btnPcCom_13 As System.Windows.Forms.Button
    Friend WithEvents btnPcCom_12 As System.Windows.Forms.Button
    Friend WithEvents dgvExtRam As System.Windows.Forms.DataGridView
    Friend WithEvents cboPcCom_21 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPcCom_20 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPcCom_19 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPcCom_18 As System.Windows.Forms.ComboBox
    Friend WithEvents btnPcCom_15 As System.Windows.Forms.Button
    Friend WithEvents btnPcCom_14 As System.Windows.Forms.Button
    Friend WithEvents dgvFlash As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cboPcCom_25 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPcCom_24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPcCom_23 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPcCom_22 As System.Windows.Forms.ComboBox
    Friend WithEvents btnPcCom_17 As System.Windows.Forms.Button
    Friend WithEvents btnPcCom_16 As System.Windows.Forms.Button
    Friend WithEvents dgvBuffer As System.Windows.Forms.DataGridView
    Friend WithEvents chkPcCom_10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPcCom_11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPcCom_12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPcCom_13 As System.Windows.Forms.CheckBox
    Friend WithEvents tmrPcCom_0 As System.Windows.Forms.Timer
    Friend WithEvents tmrPcCom_1 As System.Windows.Forms.Timer
    Friend WithEvents tmrPcCom_2 As System.Windows.Forms.Timer
    Friend WithEvents tmrPcCom_3 As System.Windows.Forms.Timer
    Friend WithEvents chkPcCom_14 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents grpShowComStatus As System.Windows.Forms.GroupBox
    Friend WithEvents lblComPercent As System.Windows.Forms.Label
    Friend WithEvents prgComPercent As System.Windows.Forms.ProgressBar
    Friend WithEvents lstShowComStatus As System.Windows.Forms.ListBox
    Friend WithEvents lblPcComStatus As System.Windows.Forms.Label
End Class
