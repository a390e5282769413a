<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelCallTbl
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
        Me.lblSelCallTbl_0 = New System.Windows.Forms.Label()
        Me.cboSelCallTbl_0 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_100 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_101 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_102 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_103 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_104 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_105 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_106 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_107 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_108 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_109 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_110 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_111 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_112 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_113 = New System.Windows.Forms.ComboBox()
        Me.cboSelCallTbl_114 = New System.Windows.Forms.ComboBox()
        Me.lblSelCallTbl_1 = New System.Windows.Forms.Label()
        Me.lblSelCallTbl_2 = New System.Windows.Forms.Label()
        Me.lblSelCallTbl_3 = New System.Windows.Forms.Label()
        Me.lblSelCallTbl_4 = New System.Windows.Forms.Label()
        Me.lblSelCallTbl_5 = New System.Windows.Forms.Label()
        Me.lblSelCallTbl_6 = New System.Windows.Forms.Label()
        Me.lblSelCallTbl_7 = New System.Windows.Forms.Label()
        Me.lblSelCallTbl_8 = New System.Windows.Forms.Label()
        Me.lblSelCallTbl_9 = New System.Windows.Forms.Label()
        Me.lblSelCallTbl_10 = New System.Windows.Forms.Label()
        Me.lblSelCallTbl_11 = New System.Windows.Forms.Label()
        Me.lblSelCallTbl_12 = New System.Windows.Forms.Label()
        Me.lblSelCallTbl_13 = New System.Windows.Forms.Label()
        Me.lblSelCallTbl_14 = New System.Windows.Forms.Label()
        Me.chkSelCallTbl_0 = New System.Windows.Forms.CheckBox()
        Me.btnSelCallTbl_0 = New System.Windows.Forms.Button()
        Me.btnSelCallTbl_1 = New System.Windows.Forms.Button()
        Me.btnSelCallTbl_2 = New System.Windows.Forms.Button()
        Me.grbSelCallTbl_1 = New System.Windows.Forms.GroupBox()
        Me.dgvSelCallTbl_0 = New System.Windows.Forms.DataGridView()
        CType(Me.dgvSelCallTbl_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSelCallTbl_0
        '
        Me.lblSelCallTbl_0.Location = New System.Drawing.Point(12, 15)
        Me.lblSelCallTbl_0.Name = "lblSelCallTbl_0"
        Me.lblSelCallTbl_0.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_0.TabIndex = 0
        Me.lblSelCallTbl_0.Tag = "0"
        Me.lblSelCallTbl_0.Text = "lblSelCallTbl_0"
        '
        'cboSelCallTbl_0
        '
        Me.cboSelCallTbl_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_0.FormattingEnabled = True
        Me.cboSelCallTbl_0.Location = New System.Drawing.Point(168, 12)
        Me.cboSelCallTbl_0.Name = "cboSelCallTbl_0"
        Me.cboSelCallTbl_0.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_0.TabIndex = 1
        Me.cboSelCallTbl_0.Tag = "0"
        '
        'cboSelCallTbl_100
        '
        Me.cboSelCallTbl_100.Enabled = False
        Me.cboSelCallTbl_100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_100.FormattingEnabled = True
        Me.cboSelCallTbl_100.Location = New System.Drawing.Point(140, 12)
        Me.cboSelCallTbl_100.Name = "cboSelCallTbl_100"
        Me.cboSelCallTbl_100.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_100.TabIndex = 2
        Me.cboSelCallTbl_100.Tag = "100"
        '
        'cboSelCallTbl_101
        '
        Me.cboSelCallTbl_101.Enabled = False
        Me.cboSelCallTbl_101.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_101.FormattingEnabled = True
        Me.cboSelCallTbl_101.Location = New System.Drawing.Point(140, 42)
        Me.cboSelCallTbl_101.Name = "cboSelCallTbl_101"
        Me.cboSelCallTbl_101.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_101.TabIndex = 3
        Me.cboSelCallTbl_101.Tag = "101"
        '
        'cboSelCallTbl_102
        '
        Me.cboSelCallTbl_102.Enabled = False
        Me.cboSelCallTbl_102.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_102.FormattingEnabled = True
        Me.cboSelCallTbl_102.Location = New System.Drawing.Point(140, 72)
        Me.cboSelCallTbl_102.Name = "cboSelCallTbl_102"
        Me.cboSelCallTbl_102.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_102.TabIndex = 4
        Me.cboSelCallTbl_102.Tag = "102"
        '
        'cboSelCallTbl_103
        '
        Me.cboSelCallTbl_103.Enabled = False
        Me.cboSelCallTbl_103.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_103.FormattingEnabled = True
        Me.cboSelCallTbl_103.Location = New System.Drawing.Point(140, 102)
        Me.cboSelCallTbl_103.Name = "cboSelCallTbl_103"
        Me.cboSelCallTbl_103.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_103.TabIndex = 5
        Me.cboSelCallTbl_103.Tag = "103"
        '
        'cboSelCallTbl_104
        '
        Me.cboSelCallTbl_104.Enabled = False
        Me.cboSelCallTbl_104.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_104.FormattingEnabled = True
        Me.cboSelCallTbl_104.Location = New System.Drawing.Point(140, 132)
        Me.cboSelCallTbl_104.Name = "cboSelCallTbl_104"
        Me.cboSelCallTbl_104.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_104.TabIndex = 6
        Me.cboSelCallTbl_104.Tag = "104"
        '
        'cboSelCallTbl_105
        '
        Me.cboSelCallTbl_105.Enabled = False
        Me.cboSelCallTbl_105.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_105.FormattingEnabled = True
        Me.cboSelCallTbl_105.Location = New System.Drawing.Point(140, 162)
        Me.cboSelCallTbl_105.Name = "cboSelCallTbl_105"
        Me.cboSelCallTbl_105.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_105.TabIndex = 7
        Me.cboSelCallTbl_105.Tag = "105"
        '
        'cboSelCallTbl_106
        '
        Me.cboSelCallTbl_106.Enabled = False
        Me.cboSelCallTbl_106.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_106.FormattingEnabled = True
        Me.cboSelCallTbl_106.Location = New System.Drawing.Point(140, 192)
        Me.cboSelCallTbl_106.Name = "cboSelCallTbl_106"
        Me.cboSelCallTbl_106.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_106.TabIndex = 8
        Me.cboSelCallTbl_106.Tag = "106"
        '
        'cboSelCallTbl_107
        '
        Me.cboSelCallTbl_107.Enabled = False
        Me.cboSelCallTbl_107.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_107.FormattingEnabled = True
        Me.cboSelCallTbl_107.Location = New System.Drawing.Point(140, 222)
        Me.cboSelCallTbl_107.Name = "cboSelCallTbl_107"
        Me.cboSelCallTbl_107.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_107.TabIndex = 9
        Me.cboSelCallTbl_107.Tag = "107"
        '
        'cboSelCallTbl_108
        '
        Me.cboSelCallTbl_108.Enabled = False
        Me.cboSelCallTbl_108.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_108.FormattingEnabled = True
        Me.cboSelCallTbl_108.Location = New System.Drawing.Point(140, 252)
        Me.cboSelCallTbl_108.Name = "cboSelCallTbl_108"
        Me.cboSelCallTbl_108.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_108.TabIndex = 10
        Me.cboSelCallTbl_108.Tag = "108"
        '
        'cboSelCallTbl_109
        '
        Me.cboSelCallTbl_109.Enabled = False
        Me.cboSelCallTbl_109.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_109.FormattingEnabled = True
        Me.cboSelCallTbl_109.Location = New System.Drawing.Point(140, 282)
        Me.cboSelCallTbl_109.Name = "cboSelCallTbl_109"
        Me.cboSelCallTbl_109.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_109.TabIndex = 11
        Me.cboSelCallTbl_109.Tag = "109"
        '
        'cboSelCallTbl_110
        '
        Me.cboSelCallTbl_110.Enabled = False
        Me.cboSelCallTbl_110.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_110.FormattingEnabled = True
        Me.cboSelCallTbl_110.Location = New System.Drawing.Point(140, 312)
        Me.cboSelCallTbl_110.Name = "cboSelCallTbl_110"
        Me.cboSelCallTbl_110.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_110.TabIndex = 12
        Me.cboSelCallTbl_110.Tag = "110"
        '
        'cboSelCallTbl_111
        '
        Me.cboSelCallTbl_111.Enabled = False
        Me.cboSelCallTbl_111.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_111.FormattingEnabled = True
        Me.cboSelCallTbl_111.Location = New System.Drawing.Point(140, 342)
        Me.cboSelCallTbl_111.Name = "cboSelCallTbl_111"
        Me.cboSelCallTbl_111.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_111.TabIndex = 13
        Me.cboSelCallTbl_111.Tag = "111"
        '
        'cboSelCallTbl_112
        '
        Me.cboSelCallTbl_112.Enabled = False
        Me.cboSelCallTbl_112.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_112.FormattingEnabled = True
        Me.cboSelCallTbl_112.Location = New System.Drawing.Point(140, 372)
        Me.cboSelCallTbl_112.Name = "cboSelCallTbl_112"
        Me.cboSelCallTbl_112.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_112.TabIndex = 14
        Me.cboSelCallTbl_112.Tag = "112"
        '
        'cboSelCallTbl_113
        '
        Me.cboSelCallTbl_113.Enabled = False
        Me.cboSelCallTbl_113.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_113.FormattingEnabled = True
        Me.cboSelCallTbl_113.Location = New System.Drawing.Point(140, 402)
        Me.cboSelCallTbl_113.Name = "cboSelCallTbl_113"
        Me.cboSelCallTbl_113.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_113.TabIndex = 15
        Me.cboSelCallTbl_113.Tag = "113"
        '
        'cboSelCallTbl_114
        '
        Me.cboSelCallTbl_114.Enabled = False
        Me.cboSelCallTbl_114.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSelCallTbl_114.FormattingEnabled = True
        Me.cboSelCallTbl_114.Location = New System.Drawing.Point(140, 432)
        Me.cboSelCallTbl_114.Name = "cboSelCallTbl_114"
        Me.cboSelCallTbl_114.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallTbl_114.TabIndex = 16
        Me.cboSelCallTbl_114.Tag = "114"
        '
        'lblSelCallTbl_1
        '
        Me.lblSelCallTbl_1.Location = New System.Drawing.Point(12, 45)
        Me.lblSelCallTbl_1.Name = "lblSelCallTbl_1"
        Me.lblSelCallTbl_1.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_1.TabIndex = 17
        Me.lblSelCallTbl_1.Tag = "1"
        Me.lblSelCallTbl_1.Text = "lblSelCallTbl_1"
        '
        'lblSelCallTbl_2
        '
        Me.lblSelCallTbl_2.Location = New System.Drawing.Point(12, 75)
        Me.lblSelCallTbl_2.Name = "lblSelCallTbl_2"
        Me.lblSelCallTbl_2.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_2.TabIndex = 18
        Me.lblSelCallTbl_2.Tag = "2"
        Me.lblSelCallTbl_2.Text = "lblSelCallTbl_2"
        '
        'lblSelCallTbl_3
        '
        Me.lblSelCallTbl_3.Location = New System.Drawing.Point(12, 105)
        Me.lblSelCallTbl_3.Name = "lblSelCallTbl_3"
        Me.lblSelCallTbl_3.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_3.TabIndex = 19
        Me.lblSelCallTbl_3.Tag = "3"
        Me.lblSelCallTbl_3.Text = "lblSelCallTbl_3"
        '
        'lblSelCallTbl_4
        '
        Me.lblSelCallTbl_4.Location = New System.Drawing.Point(12, 135)
        Me.lblSelCallTbl_4.Name = "lblSelCallTbl_4"
        Me.lblSelCallTbl_4.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_4.TabIndex = 20
        Me.lblSelCallTbl_4.Tag = "4"
        Me.lblSelCallTbl_4.Text = "lblSelCallTbl_4"
        '
        'lblSelCallTbl_5
        '
        Me.lblSelCallTbl_5.Location = New System.Drawing.Point(12, 165)
        Me.lblSelCallTbl_5.Name = "lblSelCallTbl_5"
        Me.lblSelCallTbl_5.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_5.TabIndex = 21
        Me.lblSelCallTbl_5.Tag = "5"
        Me.lblSelCallTbl_5.Text = "lblSelCallTbl_5"
        '
        'lblSelCallTbl_6
        '
        Me.lblSelCallTbl_6.Location = New System.Drawing.Point(12, 195)
        Me.lblSelCallTbl_6.Name = "lblSelCallTbl_6"
        Me.lblSelCallTbl_6.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_6.TabIndex = 22
        Me.lblSelCallTbl_6.Tag = "6"
        Me.lblSelCallTbl_6.Text = "lblSelCallTbl_6"
        '
        'lblSelCallTbl_7
        '
        Me.lblSelCallTbl_7.Location = New System.Drawing.Point(12, 225)
        Me.lblSelCallTbl_7.Name = "lblSelCallTbl_7"
        Me.lblSelCallTbl_7.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_7.TabIndex = 23
        Me.lblSelCallTbl_7.Tag = "7"
        Me.lblSelCallTbl_7.Text = "lblSelCallTbl_7"
        '
        'lblSelCallTbl_8
        '
        Me.lblSelCallTbl_8.Location = New System.Drawing.Point(12, 255)
        Me.lblSelCallTbl_8.Name = "lblSelCallTbl_8"
        Me.lblSelCallTbl_8.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_8.TabIndex = 24
        Me.lblSelCallTbl_8.Tag = "8"
        Me.lblSelCallTbl_8.Text = "lblSelCallTbl_8"
        '
        'lblSelCallTbl_9
        '
        Me.lblSelCallTbl_9.Location = New System.Drawing.Point(12, 285)
        Me.lblSelCallTbl_9.Name = "lblSelCallTbl_9"
        Me.lblSelCallTbl_9.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_9.TabIndex = 25
        Me.lblSelCallTbl_9.Tag = "9"
        Me.lblSelCallTbl_9.Text = "lblSelCallTbl_9"
        '
        'lblSelCallTbl_10
        '
        Me.lblSelCallTbl_10.Location = New System.Drawing.Point(12, 315)
        Me.lblSelCallTbl_10.Name = "lblSelCallTbl_10"
        Me.lblSelCallTbl_10.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_10.TabIndex = 26
        Me.lblSelCallTbl_10.Tag = "10"
        Me.lblSelCallTbl_10.Text = "lblSelCallTbl_10"
        '
        'lblSelCallTbl_11
        '
        Me.lblSelCallTbl_11.Location = New System.Drawing.Point(12, 345)
        Me.lblSelCallTbl_11.Name = "lblSelCallTbl_11"
        Me.lblSelCallTbl_11.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_11.TabIndex = 27
        Me.lblSelCallTbl_11.Tag = "11"
        Me.lblSelCallTbl_11.Text = "lblSelCallTbl_11"
        '
        'lblSelCallTbl_12
        '
        Me.lblSelCallTbl_12.Location = New System.Drawing.Point(12, 375)
        Me.lblSelCallTbl_12.Name = "lblSelCallTbl_12"
        Me.lblSelCallTbl_12.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_12.TabIndex = 28
        Me.lblSelCallTbl_12.Tag = "12"
        Me.lblSelCallTbl_12.Text = "lblSelCallTbl_12"
        '
        'lblSelCallTbl_13
        '
        Me.lblSelCallTbl_13.Location = New System.Drawing.Point(12, 405)
        Me.lblSelCallTbl_13.Name = "lblSelCallTbl_13"
        Me.lblSelCallTbl_13.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_13.TabIndex = 29
        Me.lblSelCallTbl_13.Tag = "13"
        Me.lblSelCallTbl_13.Text = "lblSelCallTbl_13"
        '
        'lblSelCallTbl_14
        '
        Me.lblSelCallTbl_14.Location = New System.Drawing.Point(12, 435)
        Me.lblSelCallTbl_14.Name = "lblSelCallTbl_14"
        Me.lblSelCallTbl_14.Size = New System.Drawing.Size(120, 20)
        Me.lblSelCallTbl_14.TabIndex = 30
        Me.lblSelCallTbl_14.Tag = "14"
        Me.lblSelCallTbl_14.Text = "lblSelCallTbl_14"
        '
        'chkSelCallTbl_0
        '
        Me.chkSelCallTbl_0.Location = New System.Drawing.Point(12, 465)
        Me.chkSelCallTbl_0.Name = "chkSelCallTbl_0"
        Me.chkSelCallTbl_0.Size = New System.Drawing.Size(310, 20)
        Me.chkSelCallTbl_0.TabIndex = 31
        Me.chkSelCallTbl_0.Tag = "0"
        Me.chkSelCallTbl_0.Text = "chkSelCallTbl_0"
        Me.chkSelCallTbl_0.UseVisualStyleBackColor = True
        '
        'btnSelCallTbl_0
        '
        Me.btnSelCallTbl_0.Location = New System.Drawing.Point(12, 495)
        Me.btnSelCallTbl_0.Name = "btnSelCallTbl_0"
        Me.btnSelCallTbl_0.Size = New System.Drawing.Size(150, 28)
        Me.btnSelCallTbl_0.TabIndex = 32
        Me.btnSelCallTbl_0.Tag = "0"
        Me.btnSelCallTbl_0.Text = "btnSelCallTbl_0"
        Me.btnSelCallTbl_0.UseVisualStyleBackColor = True
        '
        'btnSelCallTbl_1
        '
        Me.btnSelCallTbl_1.Location = New System.Drawing.Point(170, 495)
        Me.btnSelCallTbl_1.Name = "btnSelCallTbl_1"
        Me.btnSelCallTbl_1.Size = New System.Drawing.Size(150, 28)
        Me.btnSelCallTbl_1.TabIndex = 33
        Me.btnSelCallTbl_1.Tag = "1"
        Me.btnSelCallTbl_1.Text = "btnSelCallTbl_1"
        Me.btnSelCallTbl_1.UseVisualStyleBackColor = True
        '
        'btnSelCallTbl_2
        '
        Me.btnSelCallTbl_2.Location = New System.Drawing.Point(12, 531)
        Me.btnSelCallTbl_2.Name = "btnSelCallTbl_2"
        Me.btnSelCallTbl_2.Size = New System.Drawing.Size(150, 28)
        Me.btnSelCallTbl_2.TabIndex = 34
        Me.btnSelCallTbl_2.Tag = "2"
        Me.btnSelCallTbl_2.Text = "btnSelCallTbl_2"
        Me.btnSelCallTbl_2.UseVisualStyleBackColor = True
        '
        'grbSelCallTbl_1
        '
        Me.grbSelCallTbl_1.Location = New System.Drawing.Point(330, 6)
        Me.grbSelCallTbl_1.Name = "grbSelCallTbl_1"
        Me.grbSelCallTbl_1.Size = New System.Drawing.Size(428, 522)
        Me.grbSelCallTbl_1.TabIndex = 35
        Me.grbSelCallTbl_1.TabStop = False
        Me.grbSelCallTbl_1.Tag = "1"
        Me.grbSelCallTbl_1.Text = "grbSelCallTbl_1"
        '
        'dgvSelCallTbl_0
        '
        Me.dgvSelCallTbl_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSelCallTbl_0.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvSelCallTbl_0.Location = New System.Drawing.Point(342, 28)
        Me.dgvSelCallTbl_0.MultiSelect = False
        Me.dgvSelCallTbl_0.Name = "dgvSelCallTbl_0"
        Me.dgvSelCallTbl_0.RowTemplate.Height = 23
        Me.dgvSelCallTbl_0.Size = New System.Drawing.Size(404, 490)
        Me.dgvSelCallTbl_0.TabIndex = 36
        Me.dgvSelCallTbl_0.Tag = "0"
        '
        'frmSelCallTbl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(996, 720)
        Me.Controls.Add(Me.cboSelCallTbl_0)
        Me.Controls.Add(Me.dgvSelCallTbl_0)
        Me.Controls.Add(Me.grbSelCallTbl_1)
        Me.Controls.Add(Me.btnSelCallTbl_2)
        Me.Controls.Add(Me.btnSelCallTbl_1)
        Me.Controls.Add(Me.btnSelCallTbl_0)
        Me.Controls.Add(Me.chkSelCallTbl_0)
        Me.Controls.Add(Me.lblSelCallTbl_14)
        Me.Controls.Add(Me.lblSelCallTbl_13)
        Me.Controls.Add(Me.lblSelCallTbl_12)
        Me.Controls.Add(Me.lblSelCallTbl_11)
        Me.Controls.Add(Me.lblSelCallTbl_10)
        Me.Controls.Add(Me.lblSelCallTbl_9)
        Me.Controls.Add(Me.lblSelCallTbl_8)
        Me.Controls.Add(Me.lblSelCallTbl_7)
        Me.Controls.Add(Me.lblSelCallTbl_6)
        Me.Controls.Add(Me.lblSelCallTbl_5)
        Me.Controls.Add(Me.lblSelCallTbl_4)
        Me.Controls.Add(Me.lblSelCallTbl_3)
        Me.Controls.Add(Me.lblSelCallTbl_2)
        Me.Controls.Add(Me.lblSelCallTbl_1)
        Me.Controls.Add(Me.cboSelCallTbl_114)
        Me.Controls.Add(Me.cboSelCallTbl_113)
        Me.Controls.Add(Me.cboSelCallTbl_112)
        Me.Controls.Add(Me.cboSelCallTbl_111)
        Me.Controls.Add(Me.cboSelCallTbl_110)
        Me.Controls.Add(Me.cboSelCallTbl_109)
        Me.Controls.Add(Me.cboSelCallTbl_108)
        Me.Controls.Add(Me.cboSelCallTbl_107)
        Me.Controls.Add(Me.cboSelCallTbl_106)
        Me.Controls.Add(Me.cboSelCallTbl_105)
        Me.Controls.Add(Me.cboSelCallTbl_104)
        Me.Controls.Add(Me.cboSelCallTbl_103)
        Me.Controls.Add(Me.cboSelCallTbl_102)
        Me.Controls.Add(Me.cboSelCallTbl_101)
        Me.Controls.Add(Me.cboSelCallTbl_100)
        Me.Controls.Add(Me.lblSelCallTbl_0)
        Me.Name = "frmSelCallTbl"
        Me.Text = "frmSelCallTbl"
        CType(Me.dgvSelCallTbl_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSelCallTbl_0 As System.Windows.Forms.Label
    Friend WithEvents cboSelCallTbl_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_100 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_101 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_102 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_103 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_104 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_105 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_106 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_107 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_108 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_109 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_110 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_111 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_112 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_113 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelCallTbl_114 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelCallTbl_1 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallTbl_2 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallTbl_3 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallTbl_4 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallTbl_5 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallTbl_6 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallTbl_7 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallTbl_8 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallTbl_9 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallTbl_10 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallTbl_11 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallTbl_12 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallTbl_13 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallTbl_14 As System.Windows.Forms.Label
    Friend WithEvents chkSelCallTbl_0 As System.Windows.Forms.CheckBox
    Friend WithEvents btnSelCallTbl_0 As System.Windows.Forms.Button
    Friend WithEvents btnSelCallTbl_1 As System.Windows.Forms.Button
    Friend WithEvents btnSelCallTbl_2 As System.Windows.Forms.Button
    Friend WithEvents grbSelCallTbl_1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvSelCallTbl_0 As System.Windows.Forms.DataGridView
End Class
