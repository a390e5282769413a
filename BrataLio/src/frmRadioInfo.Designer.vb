<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRadioInfo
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
        Me.lblRadioInfo_0 = New System.Windows.Forms.Label()
        Me.cboRadioInfo_0 = New System.Windows.Forms.ComboBox()
        Me.lblRadioInfo_1 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_1 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_2 = New System.Windows.Forms.Label()
        Me.cboRadioInfo_2 = New System.Windows.Forms.ComboBox()
        Me.lblRadioInfo_3 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_3 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_4 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_4 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_5 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_5 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_6 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_6 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_7 = New System.Windows.Forms.Label()
        Me.cboRadioInfo_7 = New System.Windows.Forms.ComboBox()
        Me.lblRadioInfo_8 = New System.Windows.Forms.Label()
        Me.cboRadioInfo_8 = New System.Windows.Forms.ComboBox()
        Me.lblRadioInfo_13 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_13 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_14 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_14 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_15 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_15 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_16 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_16 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_17 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_17 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_18 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_18 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_19 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_19 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_20 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_20 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_25 = New System.Windows.Forms.Label()
        Me.txtRadioInfo_25 = New System.Windows.Forms.TextBox()
        Me.txtRadioInfo_0 = New System.Windows.Forms.TextBox()
        Me.txtRadioInfo_7 = New System.Windows.Forms.TextBox()
        Me.txtRadioInfo_27 = New System.Windows.Forms.TextBox()
        Me.lblRadioInfo_21 = New System.Windows.Forms.Label()
        Me.lblRadioInfo_22 = New System.Windows.Forms.Label()
        Me.lblRadioInfo_23 = New System.Windows.Forms.Label()
        Me.lblRadioInfo_26 = New System.Windows.Forms.Label()
        Me.chkRadioInfo_0 = New System.Windows.Forms.CheckBox()
        Me.chkRadioInfo_1 = New System.Windows.Forms.CheckBox()
        Me.chkRadioInfo_2 = New System.Windows.Forms.CheckBox()
        Me.chkRadioInfo_3 = New System.Windows.Forms.CheckBox()
        Me.chkRadioInfo_5 = New System.Windows.Forms.CheckBox()
        Me.chkRadioInfo_6 = New System.Windows.Forms.CheckBox()
        Me.chkRadioInfo_7 = New System.Windows.Forms.CheckBox()
        Me.chkRadioInfo_8 = New System.Windows.Forms.CheckBox()
        Me.chkRadioInfo_9 = New System.Windows.Forms.CheckBox()
        Me.chkRadioInfo_10 = New System.Windows.Forms.CheckBox()
        Me.chkRadioInfo_11 = New System.Windows.Forms.CheckBox()
        Me.chkRadioInfo_12 = New System.Windows.Forms.CheckBox()
        Me.btnDownloadNewVer = New System.Windows.Forms.Button()
        Me.btnRadioInfo_1 = New System.Windows.Forms.Button()
        Me.btnRadioInfo_2 = New System.Windows.Forms.Button()
        Me.btnRadioInfo_3 = New System.Windows.Forms.Button()
        Me.btnRadioInfo_4 = New System.Windows.Forms.Button()
        Me.btnRadioInfo_5 = New System.Windows.Forms.Button()
        Me.pbRadioInfo_0 = New System.Windows.Forms.ProgressBar()
        Me.gbRadioInfo_0 = New System.Windows.Forms.GroupBox()
        Me.tcRadioInfo_0 = New System.Windows.Forms.TabControl()
        Me.listboxRadioInfo_0 = New System.Windows.Forms.ListBox()
        Me.listboxRadioInfo_1 = New System.Windows.Forms.ListBox()
        Me.txtRadioInfo_26 = New System.Windows.Forms.TextBox()
        Me.picRadioInfo_0 = New System.Windows.Forms.PictureBox()
        CType(Me.picRadioInfo_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRadioInfo_0
        '
        Me.lblRadioInfo_0.Location = New System.Drawing.Point(12, 15)
        Me.lblRadioInfo_0.Name = "lblRadioInfo_0"
        Me.lblRadioInfo_0.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_0.TabIndex = 0
        Me.lblRadioInfo_0.Tag = "0"
        Me.lblRadioInfo_0.Text = "lblRadioInfo_0"
        '
        'cboRadioInfo_0
        '
        Me.cboRadioInfo_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboRadioInfo_0.FormattingEnabled = True
        Me.cboRadioInfo_0.Location = New System.Drawing.Point(168, 12)
        Me.cboRadioInfo_0.Name = "cboRadioInfo_0"
        Me.cboRadioInfo_0.Size = New System.Drawing.Size(160, 20)
        Me.cboRadioInfo_0.TabIndex = 1
        Me.cboRadioInfo_0.Tag = "0"
        '
        'lblRadioInfo_1
        '
        Me.lblRadioInfo_1.Location = New System.Drawing.Point(342, 15)
        Me.lblRadioInfo_1.Name = "lblRadioInfo_1"
        Me.lblRadioInfo_1.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_1.TabIndex = 2
        Me.lblRadioInfo_1.Tag = "1"
        Me.lblRadioInfo_1.Text = "lblRadioInfo_1"
        '
        'txtRadioInfo_1
        '
        Me.txtRadioInfo_1.Location = New System.Drawing.Point(498, 12)
        Me.txtRadioInfo_1.Name = "txtRadioInfo_1"
        Me.txtRadioInfo_1.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_1.TabIndex = 3
        Me.txtRadioInfo_1.Tag = "1"
        '
        'lblRadioInfo_2
        '
        Me.lblRadioInfo_2.Location = New System.Drawing.Point(672, 15)
        Me.lblRadioInfo_2.Name = "lblRadioInfo_2"
        Me.lblRadioInfo_2.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_2.TabIndex = 4
        Me.lblRadioInfo_2.Tag = "2"
        Me.lblRadioInfo_2.Text = "lblRadioInfo_2"
        '
        'cboRadioInfo_2
        '
        Me.cboRadioInfo_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboRadioInfo_2.FormattingEnabled = True
        Me.cboRadioInfo_2.Location = New System.Drawing.Point(828, 12)
        Me.cboRadioInfo_2.Name = "cboRadioInfo_2"
        Me.cboRadioInfo_2.Size = New System.Drawing.Size(160, 20)
        Me.cboRadioInfo_2.TabIndex = 5
        Me.cboRadioInfo_2.Tag = "2"
        '
        'lblRadioInfo_3
        '
        Me.lblRadioInfo_3.Location = New System.Drawing.Point(12, 45)
        Me.lblRadioInfo_3.Name = "lblRadioInfo_3"
        Me.lblRadioInfo_3.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_3.TabIndex = 6
        Me.lblRadioInfo_3.Tag = "3"
        Me.lblRadioInfo_3.Text = "lblRadioInfo_3"
        '
        'txtRadioInfo_3
        '
        Me.txtRadioInfo_3.Location = New System.Drawing.Point(168, 42)
        Me.txtRadioInfo_3.Name = "txtRadioInfo_3"
        Me.txtRadioInfo_3.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_3.TabIndex = 7
        Me.txtRadioInfo_3.Tag = "3"
        '
        'lblRadioInfo_4
        '
        Me.lblRadioInfo_4.Location = New System.Drawing.Point(342, 45)
        Me.lblRadioInfo_4.Name = "lblRadioInfo_4"
        Me.lblRadioInfo_4.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_4.TabIndex = 8
        Me.lblRadioInfo_4.Tag = "4"
        Me.lblRadioInfo_4.Text = "lblRadioInfo_4"
        '
        'txtRadioInfo_4
        '
        Me.txtRadioInfo_4.Location = New System.Drawing.Point(498, 42)
        Me.txtRadioInfo_4.Name = "txtRadioInfo_4"
        Me.txtRadioInfo_4.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_4.TabIndex = 9
        Me.txtRadioInfo_4.Tag = "4"
        '
        'lblRadioInfo_5
        '
        Me.lblRadioInfo_5.Location = New System.Drawing.Point(672, 45)
        Me.lblRadioInfo_5.Name = "lblRadioInfo_5"
        Me.lblRadioInfo_5.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_5.TabIndex = 10
        Me.lblRadioInfo_5.Tag = "5"
        Me.lblRadioInfo_5.Text = "lblRadioInfo_5"
        '
        'txtRadioInfo_5
        '
        Me.txtRadioInfo_5.Location = New System.Drawing.Point(828, 42)
        Me.txtRadioInfo_5.Name = "txtRadioInfo_5"
        Me.txtRadioInfo_5.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_5.TabIndex = 11
        Me.txtRadioInfo_5.Tag = "5"
        '
        'lblRadioInfo_6
        '
        Me.lblRadioInfo_6.Location = New System.Drawing.Point(12, 75)
        Me.lblRadioInfo_6.Name = "lblRadioInfo_6"
        Me.lblRadioInfo_6.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_6.TabIndex = 12
        Me.lblRadioInfo_6.Tag = "6"
        Me.lblRadioInfo_6.Text = "lblRadioInfo_6"
        '
        'txtRadioInfo_6
        '
        Me.txtRadioInfo_6.Location = New System.Drawing.Point(168, 72)
        Me.txtRadioInfo_6.Name = "txtRadioInfo_6"
        Me.txtRadioInfo_6.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_6.TabIndex = 13
        Me.txtRadioInfo_6.Tag = "6"
        '
        'lblRadioInfo_7
        '
        Me.lblRadioInfo_7.Location = New System.Drawing.Point(342, 75)
        Me.lblRadioInfo_7.Name = "lblRadioInfo_7"
        Me.lblRadioInfo_7.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_7.TabIndex = 14
        Me.lblRadioInfo_7.Tag = "7"
        Me.lblRadioInfo_7.Text = "lblRadioInfo_7"
        '
        'cboRadioInfo_7
        '
        Me.cboRadioInfo_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRadioInfo_7.FormattingEnabled = True
        Me.cboRadioInfo_7.Location = New System.Drawing.Point(498, 72)
        Me.cboRadioInfo_7.Name = "cboRadioInfo_7"
        Me.cboRadioInfo_7.Size = New System.Drawing.Size(160, 20)
        Me.cboRadioInfo_7.TabIndex = 15
        Me.cboRadioInfo_7.Tag = "7"
        '
        'lblRadioInfo_8
        '
        Me.lblRadioInfo_8.Location = New System.Drawing.Point(672, 75)
        Me.lblRadioInfo_8.Name = "lblRadioInfo_8"
        Me.lblRadioInfo_8.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_8.TabIndex = 16
        Me.lblRadioInfo_8.Tag = "8"
        Me.lblRadioInfo_8.Text = "lblRadioInfo_8"
        '
        'cboRadioInfo_8
        '
        Me.cboRadioInfo_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRadioInfo_8.FormattingEnabled = True
        Me.cboRadioInfo_8.Location = New System.Drawing.Point(828, 72)
        Me.cboRadioInfo_8.Name = "cboRadioInfo_8"
        Me.cboRadioInfo_8.Size = New System.Drawing.Size(160, 20)
        Me.cboRadioInfo_8.TabIndex = 17
        Me.cboRadioInfo_8.Tag = "8"
        '
        'lblRadioInfo_13
        '
        Me.lblRadioInfo_13.Location = New System.Drawing.Point(12, 105)
        Me.lblRadioInfo_13.Name = "lblRadioInfo_13"
        Me.lblRadioInfo_13.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_13.TabIndex = 18
        Me.lblRadioInfo_13.Tag = "13"
        Me.lblRadioInfo_13.Text = "lblRadioInfo_13"
        '
        'txtRadioInfo_13
        '
        Me.txtRadioInfo_13.Location = New System.Drawing.Point(168, 102)
        Me.txtRadioInfo_13.Name = "txtRadioInfo_13"
        Me.txtRadioInfo_13.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_13.TabIndex = 19
        Me.txtRadioInfo_13.Tag = "13"
        '
        'lblRadioInfo_14
        '
        Me.lblRadioInfo_14.Location = New System.Drawing.Point(342, 105)
        Me.lblRadioInfo_14.Name = "lblRadioInfo_14"
        Me.lblRadioInfo_14.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_14.TabIndex = 20
        Me.lblRadioInfo_14.Tag = "14"
        Me.lblRadioInfo_14.Text = "lblRadioInfo_14"
        '
        'txtRadioInfo_14
        '
        Me.txtRadioInfo_14.Location = New System.Drawing.Point(498, 102)
        Me.txtRadioInfo_14.Name = "txtRadioInfo_14"
        Me.txtRadioInfo_14.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_14.TabIndex = 21
        Me.txtRadioInfo_14.Tag = "14"
        '
        'lblRadioInfo_15
        '
        Me.lblRadioInfo_15.Location = New System.Drawing.Point(672, 105)
        Me.lblRadioInfo_15.Name = "lblRadioInfo_15"
        Me.lblRadioInfo_15.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_15.TabIndex = 22
        Me.lblRadioInfo_15.Tag = "15"
        Me.lblRadioInfo_15.Text = "lblRadioInfo_15"
        '
        'txtRadioInfo_15
        '
        Me.txtRadioInfo_15.Location = New System.Drawing.Point(828, 102)
        Me.txtRadioInfo_15.Name = "txtRadioInfo_15"
        Me.txtRadioInfo_15.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_15.TabIndex = 23
        Me.txtRadioInfo_15.Tag = "15"
        '
        'lblRadioInfo_16
        '
        Me.lblRadioInfo_16.Location = New System.Drawing.Point(12, 135)
        Me.lblRadioInfo_16.Name = "lblRadioInfo_16"
        Me.lblRadioInfo_16.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_16.TabIndex = 24
        Me.lblRadioInfo_16.Tag = "16"
        Me.lblRadioInfo_16.Text = "lblRadioInfo_16"
        '
        'txtRadioInfo_16
        '
        Me.txtRadioInfo_16.Location = New System.Drawing.Point(168, 132)
        Me.txtRadioInfo_16.Name = "txtRadioInfo_16"
        Me.txtRadioInfo_16.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_16.TabIndex = 25
        Me.txtRadioInfo_16.Tag = "16"
        '
        'lblRadioInfo_17
        '
        Me.lblRadioInfo_17.Location = New System.Drawing.Point(342, 135)
        Me.lblRadioInfo_17.Name = "lblRadioInfo_17"
        Me.lblRadioInfo_17.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_17.TabIndex = 26
        Me.lblRadioInfo_17.Tag = "17"
        Me.lblRadioInfo_17.Text = "lblRadioInfo_17"
        '
        'txtRadioInfo_17
        '
        Me.txtRadioInfo_17.Location = New System.Drawing.Point(498, 132)
        Me.txtRadioInfo_17.Name = "txtRadioInfo_17"
        Me.txtRadioInfo_17.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_17.TabIndex = 27
        Me.txtRadioInfo_17.Tag = "17"
        '
        'lblRadioInfo_18
        '
        Me.lblRadioInfo_18.Location = New System.Drawing.Point(672, 135)
        Me.lblRadioInfo_18.Name = "lblRadioInfo_18"
        Me.lblRadioInfo_18.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_18.TabIndex = 28
        Me.lblRadioInfo_18.Tag = "18"
        Me.lblRadioInfo_18.Text = "lblRadioInfo_18"
        '
        'txtRadioInfo_18
        '
        Me.txtRadioInfo_18.Location = New System.Drawing.Point(828, 132)
        Me.txtRadioInfo_18.Name = "txtRadioInfo_18"
        Me.txtRadioInfo_18.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_18.TabIndex = 29
        Me.txtRadioInfo_18.Tag = "18"
        '
        'lblRadioInfo_19
        '
        Me.lblRadioInfo_19.Location = New System.Drawing.Point(12, 165)
        Me.lblRadioInfo_19.Name = "lblRadioInfo_19"
        Me.lblRadioInfo_19.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_19.TabIndex = 30
        Me.lblRadioInfo_19.Tag = "19"
        Me.lblRadioInfo_19.Text = "lblRadioInfo_19"
        '
        'txtRadioInfo_19
        '
        Me.txtRadioInfo_19.Location = New System.Drawing.Point(168, 162)
        Me.txtRadioInfo_19.Name = "txtRadioInfo_19"
        Me.txtRadioInfo_19.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_19.TabIndex = 31
        Me.txtRadioInfo_19.Tag = "19"
        '
        'lblRadioInfo_20
        '
        Me.lblRadioInfo_20.Location = New System.Drawing.Point(342, 165)
        Me.lblRadioInfo_20.Name = "lblRadioInfo_20"
        Me.lblRadioInfo_20.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_20.TabIndex = 32
        Me.lblRadioInfo_20.Tag = "20"
        Me.lblRadioInfo_20.Text = "lblRadioInfo_20"
        '
        'txtRadioInfo_20
        '
        Me.txtRadioInfo_20.Location = New System.Drawing.Point(498, 162)
        Me.txtRadioInfo_20.Name = "txtRadioInfo_20"
        Me.txtRadioInfo_20.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_20.TabIndex = 33
        Me.txtRadioInfo_20.Tag = "20"
        '
        'lblRadioInfo_25
        '
        Me.lblRadioInfo_25.Location = New System.Drawing.Point(672, 165)
        Me.lblRadioInfo_25.Name = "lblRadioInfo_25"
        Me.lblRadioInfo_25.Size = New System.Drawing.Size(150, 20)
        Me.lblRadioInfo_25.TabIndex = 34
        Me.lblRadioInfo_25.Tag = "25"
        Me.lblRadioInfo_25.Text = "lblRadioInfo_25"
        '
        'txtRadioInfo_25
        '
        Me.txtRadioInfo_25.Location = New System.Drawing.Point(828, 162)
        Me.txtRadioInfo_25.Name = "txtRadioInfo_25"
        Me.txtRadioInfo_25.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_25.TabIndex = 35
        Me.txtRadioInfo_25.Tag = "25"
        '
        'txtRadioInfo_0
        '
        Me.txtRadioInfo_0.Location = New System.Drawing.Point(12, 192)
        Me.txtRadioInfo_0.Name = "txtRadioInfo_0"
        Me.txtRadioInfo_0.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_0.TabIndex = 36
        Me.txtRadioInfo_0.Tag = "0"
        '
        'txtRadioInfo_7
        '
        Me.txtRadioInfo_7.Location = New System.Drawing.Point(342, 192)
        Me.txtRadioInfo_7.Name = "txtRadioInfo_7"
        Me.txtRadioInfo_7.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_7.TabIndex = 37
        Me.txtRadioInfo_7.Tag = "7"
        '
        'txtRadioInfo_27
        '
        Me.txtRadioInfo_27.Location = New System.Drawing.Point(672, 192)
        Me.txtRadioInfo_27.Name = "txtRadioInfo_27"
        Me.txtRadioInfo_27.Size = New System.Drawing.Size(160, 21)
        Me.txtRadioInfo_27.TabIndex = 38
        Me.txtRadioInfo_27.Tag = "27"
        '
        'lblRadioInfo_21
        '
        Me.lblRadioInfo_21.Location = New System.Drawing.Point(12, 225)
        Me.lblRadioInfo_21.Name = "lblRadioInfo_21"
        Me.lblRadioInfo_21.Size = New System.Drawing.Size(310, 20)
        Me.lblRadioInfo_21.TabIndex = 39
        Me.lblRadioInfo_21.Tag = "21"
        Me.lblRadioInfo_21.Text = "lblRadioInfo_21"
        '
        'lblRadioInfo_22
        '
        Me.lblRadioInfo_22.Location = New System.Drawing.Point(342, 225)
        Me.lblRadioInfo_22.Name = "lblRadioInfo_22"
        Me.lblRadioInfo_22.Size = New System.Drawing.Size(310, 20)
        Me.lblRadioInfo_22.TabIndex = 40
        Me.lblRadioInfo_22.Tag = "22"
        Me.lblRadioInfo_22.Text = "lblRadioInfo_22"
        '
        'lblRadioInfo_23
        '
        Me.lblRadioInfo_23.Location = New System.Drawing.Point(672, 225)
        Me.lblRadioInfo_23.Name = "lblRadioInfo_23"
        Me.lblRadioInfo_23.Size = New System.Drawing.Size(310, 20)
        Me.lblRadioInfo_23.TabIndex = 41
        Me.lblRadioInfo_23.Tag = "23"
        Me.lblRadioInfo_23.Text = "lblRadioInfo_23"
        '
        'lblRadioInfo_26
        '
        Me.lblRadioInfo_26.Location = New System.Drawing.Point(12, 255)
        Me.lblRadioInfo_26.Name = "lblRadioInfo_26"
        Me.lblRadioInfo_26.Size = New System.Drawing.Size(310, 20)
        Me.lblRadioInfo_26.TabIndex = 42
        Me.lblRadioInfo_26.Tag = "26"
        Me.lblRadioInfo_26.Text = "lblRadioInfo_26"
        '
        'chkRadioInfo_0
        '
        Me.chkRadioInfo_0.Location = New System.Drawing.Point(12, 285)
        Me.chkRadioInfo_0.Name = "chkRadioInfo_0"
        Me.chkRadioInfo_0.Size = New System.Drawing.Size(310, 20)
        Me.chkRadioInfo_0.TabIndex = 43
        Me.chkRadioInfo_0.Tag = "0"
        Me.chkRadioInfo_0.Text = "chkRadioInfo_0"
        Me.chkRadioInfo_0.UseVisualStyleBackColor = True
        '
        'chkRadioInfo_1
        '
        Me.chkRadioInfo_1.Location = New System.Drawing.Point(342, 285)
        Me.chkRadioInfo_1.Name = "chkRadioInfo_1"
        Me.chkRadioInfo_1.Size = New System.Drawing.Size(310, 20)
        Me.chkRadioInfo_1.TabIndex = 44
        Me.chkRadioInfo_1.Tag = "1"
        Me.chkRadioInfo_1.Text = "chkRadioInfo_1"
        Me.chkRadioInfo_1.UseVisualStyleBackColor = True
        '
        'chkRadioInfo_2
        '
        Me.chkRadioInfo_2.Location = New System.Drawing.Point(672, 285)
        Me.chkRadioInfo_2.Name = "chkRadioInfo_2"
        Me.chkRadioInfo_2.Size = New System.Drawing.Size(310, 20)
        Me.chkRadioInfo_2.TabIndex = 45
        Me.chkRadioInfo_2.Tag = "2"
        Me.chkRadioInfo_2.Text = "chkRadioInfo_2"
        Me.chkRadioInfo_2.UseVisualStyleBackColor = True
        '
        'chkRadioInfo_3
        '
        Me.chkRadioInfo_3.Location = New System.Drawing.Point(12, 315)
        Me.chkRadioInfo_3.Name = "chkRadioInfo_3"
        Me.chkRadioInfo_3.Size = New System.Drawing.Size(310, 20)
        Me.chkRadioInfo_3.TabIndex = 46
        Me.chkRadioInfo_3.Tag = "3"
        Me.chkRadioInfo_3.Text = "chkRadioInfo_3"
        Me.chkRadioInfo_3.UseVisualStyleBackColor = True
        '
        'chkRadioInfo_5
        '
        Me.chkRadioInfo_5.Location = New System.Drawing.Point(342, 315)
        Me.chkRadioInfo_5.Name = "chkRadioInfo_5"
        Me.chkRadioInfo_5.Size = New System.Drawing.Size(310, 20)
        Me.chkRadioInfo_5.TabIndex = 47
        Me.chkRadioInfo_5.Tag = "5"
        Me.chkRadioInfo_5.Text = "chkRadioInfo_5"
        Me.chkRadioInfo_5.UseVisualStyleBackColor = True
        '
        'chkRadioInfo_6
        '
        Me.chkRadioInfo_6.Location = New System.Drawing.Point(672, 315)
        Me.chkRadioInfo_6.Name = "chkRadioInfo_6"
        Me.chkRadioInfo_6.Size = New System.Drawing.Size(310, 20)
        Me.chkRadioInfo_6.TabIndex = 48
        Me.chkRadioInfo_6.Tag = "6"
        Me.chkRadioInfo_6.Text = "chkRadioInfo_6"
        Me.chkRadioInfo_6.UseVisualStyleBackColor = True
        '
        'chkRadioInfo_7
        '
        Me.chkRadioInfo_7.Location = New System.Drawing.Point(12, 345)
        Me.chkRadioInfo_7.Name = "chkRadioInfo_7"
        Me.chkRadioInfo_7.Size = New System.Drawing.Size(310, 20)
        Me.chkRadioInfo_7.TabIndex = 49
        Me.chkRadioInfo_7.Tag = "7"
        Me.chkRadioInfo_7.Text = "chkRadioInfo_7"
        Me.chkRadioInfo_7.UseVisualStyleBackColor = True
        '
        'chkRadioInfo_8
        '
        Me.chkRadioInfo_8.Location = New System.Drawing.Point(342, 345)
        Me.chkRadioInfo_8.Name = "chkRadioInfo_8"
        Me.chkRadioInfo_8.Size = New System.Drawing.Size(310, 20)
        Me.chkRadioInfo_8.TabIndex = 50
        Me.chkRadioInfo_8.Tag = "8"
        Me.chkRadioInfo_8.Text = "chkRadioInfo_8"
        Me.chkRadioInfo_8.UseVisualStyleBackColor = True
        '
        'chkRadioInfo_9
        '
        Me.chkRadioInfo_9.Location = New System.Drawing.Point(672, 345)
        Me.chkRadioInfo_9.Name = "chkRadioInfo_9"
        Me.chkRadioInfo_9.Size = New System.Drawing.Size(310, 20)
        Me.chkRadioInfo_9.TabIndex = 51
        Me.chkRadioInfo_9.Tag = "9"
        Me.chkRadioInfo_9.Text = "chkRadioInfo_9"
        Me.chkRadioInfo_9.UseVisualStyleBackColor = True
        '
        'chkRadioInfo_10
        '
        Me.chkRadioInfo_10.Location = New System.Drawing.Point(12, 375)
        Me.chkRadioInfo_10.Name = "chkRadioInfo_10"
        Me.chkRadioInfo_10.Size = New System.Drawing.Size(310, 20)
        Me.chkRadioInfo_10.TabIndex = 52
        Me.chkRadioInfo_10.Tag = "10"
        Me.chkRadioInfo_10.Text = "chkRadioInfo_10"
        Me.chkRadioInfo_10.UseVisualStyleBackColor = True
        '
        'chkRadioInfo_11
        '
        Me.chkRadioInfo_11.Location = New System.Drawing.Point(342, 375)
        Me.chkRadioInfo_11.Name = "chkRadioInfo_11"
        Me.chkRadioInfo_11.Size = New System.Drawing.Size(310, 20)
        Me.chkRadioInfo_11.TabIndex = 53
        Me.chkRadioInfo_11.Tag = "11"
        Me.chkRadioInfo_11.Text = "chkRadioInfo_11"
        Me.chkRadioInfo_11.UseVisualStyleBackColor = True
        '
        'chkRadioInfo_12
        '
        Me.chkRadioInfo_12.Location = New System.Drawing.Point(672, 375)
        Me.chkRadioInfo_12.Name = "chkRadioInfo_12"
        Me.chkRadioInfo_12.Size = New System.Drawing.Size(310, 20)
        Me.chkRadioInfo_12.TabIndex = 54
        Me.chkRadioInfo_12.Tag = "12"
        Me.chkRadioInfo_12.Text = "chkRadioInfo_12"
        Me.chkRadioInfo_12.UseVisualStyleBackColor = True
        '
        'btnDownloadNewVer
        '
        Me.btnDownloadNewVer.Location = New System.Drawing.Point(12, 402)
        Me.btnDownloadNewVer.Name = "btnDownloadNewVer"
        Me.btnDownloadNewVer.Size = New System.Drawing.Size(150, 28)
        Me.btnDownloadNewVer.TabIndex = 55
        Me.btnDownloadNewVer.Text = "btnDownloadNewVer"
        Me.btnDownloadNewVer.UseVisualStyleBackColor = True
        '
        'btnRadioInfo_1
        '
        Me.btnRadioInfo_1.Location = New System.Drawing.Point(342, 402)
        Me.btnRadioInfo_1.Name = "btnRadioInfo_1"
        Me.btnRadioInfo_1.Size = New System.Drawing.Size(150, 28)
        Me.btnRadioInfo_1.TabIndex = 56
        Me.btnRadioInfo_1.Tag = "1"
        Me.btnRadioInfo_1.Text = "btnRadioInfo_1"
        Me.btnRadioInfo_1.UseVisualStyleBackColor = True
        '
        'btnRadioInfo_2
        '
        Me.btnRadioInfo_2.Location = New System.Drawing.Point(672, 402)
        Me.btnRadioInfo_2.Name = "btnRadioInfo_2"
        Me.btnRadioInfo_2.Size = New System.Drawing.Size(150, 28)
        Me.btnRadioInfo_2.TabIndex = 57
        Me.btnRadioInfo_2.Tag = "2"
        Me.btnRadioInfo_2.Text = "btnRadioInfo_2"
        Me.btnRadioInfo_2.UseVisualStyleBackColor = True
        '
        'btnRadioInfo_3
        '
        Me.btnRadioInfo_3.Location = New System.Drawing.Point(12, 432)
        Me.btnRadioInfo_3.Name = "btnRadioInfo_3"
        Me.btnRadioInfo_3.Size = New System.Drawing.Size(150, 28)
        Me.btnRadioInfo_3.TabIndex = 58
        Me.btnRadioInfo_3.Tag = "3"
        Me.btnRadioInfo_3.Text = "btnRadioInfo_3"
        Me.btnRadioInfo_3.UseVisualStyleBackColor = True
        '
        'btnRadioInfo_4
        '
        Me.btnRadioInfo_4.Location = New System.Drawing.Point(342, 432)
        Me.btnRadioInfo_4.Name = "btnRadioInfo_4"
        Me.btnRadioInfo_4.Size = New System.Drawing.Size(150, 28)
        Me.btnRadioInfo_4.TabIndex = 59
        Me.btnRadioInfo_4.Tag = "4"
        Me.btnRadioInfo_4.Text = "btnRadioInfo_4"
        Me.btnRadioInfo_4.UseVisualStyleBackColor = True
        '
        'btnRadioInfo_5
        '
        Me.btnRadioInfo_5.Location = New System.Drawing.Point(672, 432)
        Me.btnRadioInfo_5.Name = "btnRadioInfo_5"
        Me.btnRadioInfo_5.Size = New System.Drawing.Size(150, 28)
        Me.btnRadioInfo_5.TabIndex = 60
        Me.btnRadioInfo_5.Tag = "5"
        Me.btnRadioInfo_5.Text = "btnRadioInfo_5"
        Me.btnRadioInfo_5.UseVisualStyleBackColor = True
        '
        'pbRadioInfo_0
        '
        Me.pbRadioInfo_0.Location = New System.Drawing.Point(12, 465)
        Me.pbRadioInfo_0.Name = "pbRadioInfo_0"
        Me.pbRadioInfo_0.Size = New System.Drawing.Size(310, 20)
        Me.pbRadioInfo_0.TabIndex = 61
        Me.pbRadioInfo_0.Tag = "0"
        '
        'gbRadioInfo_0
        '
        Me.gbRadioInfo_0.Location = New System.Drawing.Point(12, 498)
        Me.gbRadioInfo_0.Name = "gbRadioInfo_0"
        Me.gbRadioInfo_0.Size = New System.Drawing.Size(320, 50)
        Me.gbRadioInfo_0.TabIndex = 62
        Me.gbRadioInfo_0.TabStop = False
        Me.gbRadioInfo_0.Tag = "0"
        Me.gbRadioInfo_0.Text = "gbRadioInfo_0"
        '
        'tcRadioInfo_0
        '
        Me.tcRadioInfo_0.Location = New System.Drawing.Point(344, 498)
        Me.tcRadioInfo_0.Name = "tcRadioInfo_0"
        Me.tcRadioInfo_0.SelectedIndex = 0
        Me.tcRadioInfo_0.Size = New System.Drawing.Size(480, 200)
        Me.tcRadioInfo_0.TabIndex = 63
        Me.tcRadioInfo_0.Tag = "0"
        '
        'listboxRadioInfo_0
        '
        Me.listboxRadioInfo_0.FormattingEnabled = True
        Me.listboxRadioInfo_0.ItemHeight = 12
        Me.listboxRadioInfo_0.Location = New System.Drawing.Point(12, 706)
        Me.listboxRadioInfo_0.Name = "listboxRadioInfo_0"
        Me.listboxRadioInfo_0.Size = New System.Drawing.Size(460, 160)
        Me.listboxRadioInfo_0.TabIndex = 64
        Me.listboxRadioInfo_0.Tag = "0"
        '
        'listboxRadioInfo_1
        '
        Me.listboxRadioInfo_1.FormattingEnabled = True
        Me.listboxRadioInfo_1.ItemHeight = 12
        Me.listboxRadioInfo_1.Location = New System.Drawing.Point(484, 706)
        Me.listboxRadioInfo_1.Name = "listboxRadioInfo_1"
        Me.listboxRadioInfo_1.Size = New System.Drawing.Size(460, 160)
        Me.listboxRadioInfo_1.TabIndex = 65
        Me.listboxRadioInfo_1.Tag = "1"
        '
        'txtRadioInfo_26
        '
        Me.txtRadioInfo_26.Location = New System.Drawing.Point(12, 874)
        Me.txtRadioInfo_26.Multiline = True
        Me.txtRadioInfo_26.Name = "txtRadioInfo_26"
        Me.txtRadioInfo_26.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRadioInfo_26.Size = New System.Drawing.Size(460, 120)
        Me.txtRadioInfo_26.TabIndex = 66
        Me.txtRadioInfo_26.Tag = "26"
        '
        'picRadioInfo_0
        '
        Me.picRadioInfo_0.Location = New System.Drawing.Point(484, 874)
        Me.picRadioInfo_0.Name = "picRadioInfo_0"
        Me.picRadioInfo_0.Size = New System.Drawing.Size(128, 128)
        Me.picRadioInfo_0.TabIndex = 67
        Me.picRadioInfo_0.TabStop = False
        Me.picRadioInfo_0.Tag = "0"
        '
        'frmRadioInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1004, 720)
        Me.Controls.Add(Me.picRadioInfo_0)
        Me.Controls.Add(Me.txtRadioInfo_26)
        Me.Controls.Add(Me.listboxRadioInfo_1)
        Me.Controls.Add(Me.listboxRadioInfo_0)
        Me.Controls.Add(Me.tcRadioInfo_0)
        Me.Controls.Add(Me.gbRadioInfo_0)
        Me.Controls.Add(Me.pbRadioInfo_0)
        Me.Controls.Add(Me.btnRadioInfo_5)
        Me.Controls.Add(Me.btnRadioInfo_4)
        Me.Controls.Add(Me.btnRadioInfo_3)
        Me.Controls.Add(Me.btnRadioInfo_2)
        Me.Controls.Add(Me.btnRadioInfo_1)
        Me.Controls.Add(Me.btnDownloadNewVer)
        Me.Controls.Add(Me.chkRadioInfo_12)
        Me.Controls.Add(Me.chkRadioInfo_11)
        Me.Controls.Add(Me.chkRadioInfo_10)
        Me.Controls.Add(Me.chkRadioInfo_9)
        Me.Controls.Add(Me.chkRadioInfo_8)
        Me.Controls.Add(Me.chkRadioInfo_7)
        Me.Controls.Add(Me.chkRadioInfo_6)
        Me.Controls.Add(Me.chkRadioInfo_5)
        Me.Controls.Add(Me.chkRadioInfo_3)
        Me.Controls.Add(Me.chkRadioInfo_2)
        Me.Controls.Add(Me.chkRadioInfo_1)
        Me.Controls.Add(Me.chkRadioInfo_0)
        Me.Controls.Add(Me.lblRadioInfo_26)
        Me.Controls.Add(Me.lblRadioInfo_23)
        Me.Controls.Add(Me.lblRadioInfo_22)
        Me.Controls.Add(Me.lblRadioInfo_21)
        Me.Controls.Add(Me.txtRadioInfo_27)
        Me.Controls.Add(Me.txtRadioInfo_7)
        Me.Controls.Add(Me.txtRadioInfo_0)
        Me.Controls.Add(Me.txtRadioInfo_25)
        Me.Controls.Add(Me.lblRadioInfo_25)
        Me.Controls.Add(Me.txtRadioInfo_20)
        Me.Controls.Add(Me.lblRadioInfo_20)
        Me.Controls.Add(Me.txtRadioInfo_19)
        Me.Controls.Add(Me.lblRadioInfo_19)
        Me.Controls.Add(Me.txtRadioInfo_18)
        Me.Controls.Add(Me.lblRadioInfo_18)
        Me.Controls.Add(Me.txtRadioInfo_17)
        Me.Controls.Add(Me.lblRadioInfo_17)
        Me.Controls.Add(Me.txtRadioInfo_16)
        Me.Controls.Add(Me.lblRadioInfo_16)
        Me.Controls.Add(Me.txtRadioInfo_15)
        Me.Controls.Add(Me.lblRadioInfo_15)
        Me.Controls.Add(Me.txtRadioInfo_14)
        Me.Controls.Add(Me.lblRadioInfo_14)
        Me.Controls.Add(Me.txtRadioInfo_13)
        Me.Controls.Add(Me.lblRadioInfo_13)
        Me.Controls.Add(Me.cboRadioInfo_8)
        Me.Controls.Add(Me.lblRadioInfo_8)
        Me.Controls.Add(Me.cboRadioInfo_7)
        Me.Controls.Add(Me.lblRadioInfo_7)
        Me.Controls.Add(Me.txtRadioInfo_6)
        Me.Controls.Add(Me.lblRadioInfo_6)
        Me.Controls.Add(Me.txtRadioInfo_5)
        Me.Controls.Add(Me.lblRadioInfo_5)
        Me.Controls.Add(Me.txtRadioInfo_4)
        Me.Controls.Add(Me.lblRadioInfo_4)
        Me.Controls.Add(Me.txtRadioInfo_3)
        Me.Controls.Add(Me.lblRadioInfo_3)
        Me.Controls.Add(Me.cboRadioInfo_2)
        Me.Controls.Add(Me.lblRadioInfo_2)
        Me.Controls.Add(Me.txtRadioInfo_1)
        Me.Controls.Add(Me.lblRadioInfo_1)
        Me.Controls.Add(Me.cboRadioInfo_0)
        Me.Controls.Add(Me.lblRadioInfo_0)
        Me.Name = "frmRadioInfo"
        Me.Text = "frmRadioInfo"
        CType(Me.picRadioInfo_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRadioInfo_0 As System.Windows.Forms.Label
    Friend WithEvents cboRadioInfo_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRadioInfo_1 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_2 As System.Windows.Forms.Label
    Friend WithEvents cboRadioInfo_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRadioInfo_3 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_3 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_4 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_4 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_5 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_5 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_6 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_6 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_7 As System.Windows.Forms.Label
    Friend WithEvents cboRadioInfo_7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRadioInfo_8 As System.Windows.Forms.Label
    Friend WithEvents cboRadioInfo_8 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRadioInfo_13 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_13 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_14 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_14 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_15 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_15 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_16 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_16 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_17 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_17 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_18 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_18 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_19 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_19 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_20 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_20 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_25 As System.Windows.Forms.Label
    Friend WithEvents txtRadioInfo_25 As System.Windows.Forms.TextBox
    Friend WithEvents txtRadioInfo_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtRadioInfo_7 As System.Windows.Forms.TextBox
    Friend WithEvents txtRadioInfo_27 As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioInfo_21 As System.Windows.Forms.Label
    Friend WithEvents lblRadioInfo_22 As System.Windows.Forms.Label
    Friend WithEvents lblRadioInfo_23 As System.Windows.Forms.Label
    Friend WithEvents lblRadioInfo_26 As System.Windows.Forms.Label
    Friend WithEvents chkRadioInfo_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRadioInfo_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRadioInfo_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRadioInfo_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRadioInfo_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRadioInfo_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRadioInfo_7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRadioInfo_8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRadioInfo_9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRadioInfo_10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRadioInfo_11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRadioInfo_12 As System.Windows.Forms.CheckBox
    Friend WithEvents btnDownloadNewVer As System.Windows.Forms.Button
    Friend WithEvents btnRadioInfo_1 As System.Windows.Forms.Button
    Friend WithEvents btnRadioInfo_2 As System.Windows.Forms.Button
    Friend WithEvents btnRadioInfo_3 As System.Windows.Forms.Button
    Friend WithEvents btnRadioInfo_4 As System.Windows.Forms.Button
    Friend WithEvents btnRadioInfo_5 As System.Windows.Forms.Button
    Friend WithEvents pbRadioInfo_0 As System.Windows.Forms.ProgressBar
    Friend WithEvents gbRadioInfo_0 As System.Windows.Forms.GroupBox
    Friend WithEvents tcRadioInfo_0 As System.Windows.Forms.TabControl
    Friend WithEvents listboxRadioInfo_0 As System.Windows.Forms.ListBox
    Friend WithEvents listboxRadioInfo_1 As System.Windows.Forms.ListBox
    Friend WithEvents txtRadioInfo_26 As System.Windows.Forms.TextBox
    Friend WithEvents picRadioInfo_0 As System.Windows.Forms.PictureBox
End Class
