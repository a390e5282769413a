<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDatOp
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    '请勿使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatOp))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDatOp_1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnDatOp_0 = New System.Windows.Forms.Button()
        Me.btnDatOp_1 = New System.Windows.Forms.Button()
        Me.lblDatOp_0 = New System.Windows.Forms.Label()
        Me.btnDatOp_2 = New System.Windows.Forms.Button()
        Me.btnDatOp_3 = New System.Windows.Forms.Button()
        Me.grpDatOp_0 = New System.Windows.Forms.GroupBox()
        Me.btnDatOp_5 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkDatOp_4 = New System.Windows.Forms.CheckBox()
        Me.chkDatOp_3 = New System.Windows.Forms.CheckBox()
        Me.cboDatOp_0 = New System.Windows.Forms.ComboBox()
        Me.txtDatOp_5 = New System.Windows.Forms.TextBox()
        Me.lblDatOp_4 = New System.Windows.Forms.Label()
        Me.btnDatOp_10 = New System.Windows.Forms.Button()
        Me.txtDatOp_4 = New System.Windows.Forms.TextBox()
        Me.lblDatOp_3 = New System.Windows.Forms.Label()
        Me.btnDatOp_9 = New System.Windows.Forms.Button()
        Me.txtDatOp_3 = New System.Windows.Forms.TextBox()
        Me.lblDatOp_2 = New System.Windows.Forms.Label()
        Me.btnDatOp_8 = New System.Windows.Forms.Button()
        Me.lblDatOp_1 = New System.Windows.Forms.Label()
        Me.btnDatOp_7 = New System.Windows.Forms.Button()
        Me.btnDatOp_6 = New System.Windows.Forms.Button()
        Me.txtDatOp_2 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboDatOp_1 = New System.Windows.Forms.ComboBox()
        Me.chkDatOp_0 = New System.Windows.Forms.CheckBox()
        Me.txtDatOp_9 = New System.Windows.Forms.TextBox()
        Me.lblDatOp_7 = New System.Windows.Forms.Label()
        Me.btnDatOp_15 = New System.Windows.Forms.Button()
        Me.txtDatOp_8 = New System.Windows.Forms.TextBox()
        Me.lblDatOp_6 = New System.Windows.Forms.Label()
        Me.btnDatOp_14 = New System.Windows.Forms.Button()
        Me.txtDatOp_7 = New System.Windows.Forms.TextBox()
        Me.lblDatOp_5 = New System.Windows.Forms.Label()
        Me.btnDatOp_13 = New System.Windows.Forms.Button()
        Me.lblDatOp_8 = New System.Windows.Forms.Label()
        Me.btnDatOp_12 = New System.Windows.Forms.Button()
        Me.btnDatOp_11 = New System.Windows.Forms.Button()
        Me.txtDatOp_6 = New System.Windows.Forms.TextBox()
        Me.chkDatOp_2 = New System.Windows.Forms.CheckBox()
        Me.chkDatOp_1 = New System.Windows.Forms.CheckBox()
        Me.grpDatOp_0.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(829, 146)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "生成图标文件路径: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDatOp_1
        '
        Me.txtDatOp_1.Location = New System.Drawing.Point(180, 20)
        Me.txtDatOp_1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDatOp_1.Name = "txtDatOp_1"
        Me.txtDatOp_1.Size = New System.Drawing.Size(610, 21)
        Me.txtDatOp_1.TabIndex = 3
        Me.txtDatOp_1.Tag = "1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(829, 182)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 25)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "图标文件路径: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDatOp_0
        '
        Me.btnDatOp_0.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDatOp_0.Location = New System.Drawing.Point(6, 46)
        Me.btnDatOp_0.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDatOp_0.Name = "btnDatOp_0"
        Me.btnDatOp_0.Size = New System.Drawing.Size(164, 33)
        Me.btnDatOp_0.TabIndex = 4
        Me.btnDatOp_0.Tag = "0"
        Me.btnDatOp_0.Text = "图标转化为数据"
        Me.btnDatOp_0.UseVisualStyleBackColor = True
        '
        'btnDatOp_1
        '
        Me.btnDatOp_1.Location = New System.Drawing.Point(813, 95)
        Me.btnDatOp_1.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDatOp_1.Name = "btnDatOp_1"
        Me.btnDatOp_1.Size = New System.Drawing.Size(187, 33)
        Me.btnDatOp_1.TabIndex = 5
        Me.btnDatOp_1.Tag = "1"
        Me.btnDatOp_1.Text = "图标数据写入到对讲机"
        Me.btnDatOp_1.UseVisualStyleBackColor = True
        '
        'lblDatOp_0
        '
        Me.lblDatOp_0.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblDatOp_0.Location = New System.Drawing.Point(180, 48)
        Me.lblDatOp_0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDatOp_0.Name = "lblDatOp_0"
        Me.lblDatOp_0.Size = New System.Drawing.Size(611, 31)
        Me.lblDatOp_0.TabIndex = 6
        Me.lblDatOp_0.Tag = "0"
        Me.lblDatOp_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDatOp_2
        '
        Me.btnDatOp_2.Location = New System.Drawing.Point(813, 58)
        Me.btnDatOp_2.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDatOp_2.Name = "btnDatOp_2"
        Me.btnDatOp_2.Size = New System.Drawing.Size(69, 33)
        Me.btnDatOp_2.TabIndex = 7
        Me.btnDatOp_2.Tag = "2"
        Me.btnDatOp_2.Text = "保存"
        Me.btnDatOp_2.UseVisualStyleBackColor = True
        '
        'btnDatOp_3
        '
        Me.btnDatOp_3.Location = New System.Drawing.Point(813, 20)
        Me.btnDatOp_3.Name = "btnDatOp_3"
        Me.btnDatOp_3.Size = New System.Drawing.Size(141, 33)
        Me.btnDatOp_3.TabIndex = 60
        Me.btnDatOp_3.Tag = "3"
        Me.btnDatOp_3.Text = "串口"
        Me.btnDatOp_3.UseVisualStyleBackColor = True
        '
        'grpDatOp_0
        '
        Me.grpDatOp_0.Controls.Add(Me.btnDatOp_5)
        Me.grpDatOp_0.Controls.Add(Me.lblDatOp_0)
        Me.grpDatOp_0.Controls.Add(Me.txtDatOp_1)
        Me.grpDatOp_0.Controls.Add(Me.btnDatOp_0)
        Me.grpDatOp_0.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.grpDatOp_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpDatOp_0.Location = New System.Drawing.Point(12, 12)
        Me.grpDatOp_0.Name = "grpDatOp_0"
        Me.grpDatOp_0.Size = New System.Drawing.Size(795, 93)
        Me.grpDatOp_0.TabIndex = 61
        Me.grpDatOp_0.TabStop = False
        Me.grpDatOp_0.Text = "图标"
        '
        'btnDatOp_5
        '
        Me.btnDatOp_5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDatOp_5.Location = New System.Drawing.Point(6, 17)
        Me.btnDatOp_5.Name = "btnDatOp_5"
        Me.btnDatOp_5.Size = New System.Drawing.Size(164, 24)
        Me.btnDatOp_5.TabIndex = 7
        Me.btnDatOp_5.Tag = "5"
        Me.btnDatOp_5.Text = "图标文件路径"
        Me.btnDatOp_5.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.chkDatOp_4)
        Me.GroupBox1.Controls.Add(Me.chkDatOp_3)
        Me.GroupBox1.Controls.Add(Me.cboDatOp_0)
        Me.GroupBox1.Controls.Add(Me.txtDatOp_5)
        Me.GroupBox1.Controls.Add(Me.lblDatOp_4)
        Me.GroupBox1.Controls.Add(Me.btnDatOp_10)
        Me.GroupBox1.Controls.Add(Me.txtDatOp_4)
        Me.GroupBox1.Controls.Add(Me.lblDatOp_3)
        Me.GroupBox1.Controls.Add(Me.btnDatOp_9)
        Me.GroupBox1.Controls.Add(Me.txtDatOp_3)
        Me.GroupBox1.Controls.Add(Me.lblDatOp_2)
        Me.GroupBox1.Controls.Add(Me.btnDatOp_8)
        Me.GroupBox1.Controls.Add(Me.lblDatOp_1)
        Me.GroupBox1.Controls.Add(Me.btnDatOp_7)
        Me.GroupBox1.Controls.Add(Me.btnDatOp_6)
        Me.GroupBox1.Controls.Add(Me.txtDatOp_2)
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 133)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(790, 208)
        Me.GroupBox1.TabIndex = 62
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "语音合成数据----固定"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(448, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 16)
        Me.Label3.TabIndex = 26
        Me.Label3.Tag = "2"
        Me.Label3.Text = "最大值: 3B1FFF"
        '
        'chkDatOp_4
        '
        Me.chkDatOp_4.ForeColor = System.Drawing.Color.Red
        Me.chkDatOp_4.Location = New System.Drawing.Point(660, 170)
        Me.chkDatOp_4.Name = "chkDatOp_4"
        Me.chkDatOp_4.Size = New System.Drawing.Size(125, 16)
        Me.chkDatOp_4.TabIndex = 25
        Me.chkDatOp_4.Tag = "4"
        Me.chkDatOp_4.Text = "电脑音源"
        Me.chkDatOp_4.UseVisualStyleBackColor = True
        '
        'chkDatOp_3
        '
        Me.chkDatOp_3.Checked = True
        Me.chkDatOp_3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDatOp_3.ForeColor = System.Drawing.Color.Red
        Me.chkDatOp_3.Location = New System.Drawing.Point(660, 135)
        Me.chkDatOp_3.Name = "chkDatOp_3"
        Me.chkDatOp_3.Size = New System.Drawing.Size(125, 16)
        Me.chkDatOp_3.TabIndex = 24
        Me.chkDatOp_3.Tag = "3"
        Me.chkDatOp_3.Text = "保存"
        Me.chkDatOp_3.UseVisualStyleBackColor = True
        '
        'cboDatOp_0
        '
        Me.cboDatOp_0.FormattingEnabled = True
        Me.cboDatOp_0.Items.AddRange(New Object() {"000: 1801 女音  小燕", "001: 1802 女音  俄语_提示音", "002: 1803", "003: 1804", "004: 1805 Female1--AF1805", "005: 1806", "006: 1807", "007: 1808", "008: 1809", "009: 1810", "010: 1901 男音  许久", "011: 1902 男音  讯飞晓峰", "012: 2301 男音  Steve", "013: 2302 男音 C_许久", "014: 2306 女音", "015: 2308 男音", "016: 2309 男音 泰语", "017: 2310 男音", "018: 1909", "019: 1910"})
        Me.cboDatOp_0.Location = New System.Drawing.Point(572, 97)
        Me.cboDatOp_0.Name = "cboDatOp_0"
        Me.cboDatOp_0.Size = New System.Drawing.Size(207, 20)
        Me.cboDatOp_0.TabIndex = 23
        Me.cboDatOp_0.Tag = "0"
        '
        'txtDatOp_5
        '
        Me.txtDatOp_5.Location = New System.Drawing.Point(182, 177)
        Me.txtDatOp_5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDatOp_5.Name = "txtDatOp_5"
        Me.txtDatOp_5.Size = New System.Drawing.Size(94, 21)
        Me.txtDatOp_5.TabIndex = 20
        Me.txtDatOp_5.Tag = "5"
        '
        'lblDatOp_4
        '
        Me.lblDatOp_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDatOp_4.Location = New System.Drawing.Point(280, 181)
        Me.lblDatOp_4.Name = "lblDatOp_4"
        Me.lblDatOp_4.Size = New System.Drawing.Size(163, 16)
        Me.lblDatOp_4.TabIndex = 19
        Me.lblDatOp_4.Tag = "4"
        '
        'btnDatOp_10
        '
        Me.btnDatOp_10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDatOp_10.Location = New System.Drawing.Point(6, 170)
        Me.btnDatOp_10.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDatOp_10.Name = "btnDatOp_10"
        Me.btnDatOp_10.Size = New System.Drawing.Size(164, 33)
        Me.btnDatOp_10.TabIndex = 18
        Me.btnDatOp_10.Tag = "10"
        Me.btnDatOp_10.Text = "开始结束地址"
        Me.btnDatOp_10.UseVisualStyleBackColor = True
        '
        'txtDatOp_4
        '
        Me.txtDatOp_4.Location = New System.Drawing.Point(182, 135)
        Me.txtDatOp_4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDatOp_4.Name = "txtDatOp_4"
        Me.txtDatOp_4.Size = New System.Drawing.Size(94, 21)
        Me.txtDatOp_4.TabIndex = 17
        Me.txtDatOp_4.Tag = "4"
        '
        'lblDatOp_3
        '
        Me.lblDatOp_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDatOp_3.Location = New System.Drawing.Point(280, 139)
        Me.lblDatOp_3.Name = "lblDatOp_3"
        Me.lblDatOp_3.Size = New System.Drawing.Size(163, 16)
        Me.lblDatOp_3.TabIndex = 16
        Me.lblDatOp_3.Tag = "3"
        '
        'btnDatOp_9
        '
        Me.btnDatOp_9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDatOp_9.Location = New System.Drawing.Point(6, 128)
        Me.btnDatOp_9.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDatOp_9.Name = "btnDatOp_9"
        Me.btnDatOp_9.Size = New System.Drawing.Size(164, 33)
        Me.btnDatOp_9.TabIndex = 15
        Me.btnDatOp_9.Tag = "9"
        Me.btnDatOp_9.Text = "代号地址"
        Me.btnDatOp_9.UseVisualStyleBackColor = True
        '
        'txtDatOp_3
        '
        Me.txtDatOp_3.Location = New System.Drawing.Point(182, 93)
        Me.txtDatOp_3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDatOp_3.Name = "txtDatOp_3"
        Me.txtDatOp_3.Size = New System.Drawing.Size(94, 21)
        Me.txtDatOp_3.TabIndex = 14
        Me.txtDatOp_3.Tag = "3"
        '
        'lblDatOp_2
        '
        Me.lblDatOp_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDatOp_2.Location = New System.Drawing.Point(280, 97)
        Me.lblDatOp_2.Name = "lblDatOp_2"
        Me.lblDatOp_2.Size = New System.Drawing.Size(163, 16)
        Me.lblDatOp_2.TabIndex = 13
        Me.lblDatOp_2.Tag = "2"
        '
        'btnDatOp_8
        '
        Me.btnDatOp_8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDatOp_8.Location = New System.Drawing.Point(6, 86)
        Me.btnDatOp_8.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDatOp_8.Name = "btnDatOp_8"
        Me.btnDatOp_8.Size = New System.Drawing.Size(164, 33)
        Me.btnDatOp_8.TabIndex = 12
        Me.btnDatOp_8.Tag = "8"
        Me.btnDatOp_8.Text = "数据地址"
        Me.btnDatOp_8.UseVisualStyleBackColor = True
        '
        'lblDatOp_1
        '
        Me.lblDatOp_1.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblDatOp_1.Location = New System.Drawing.Point(178, 47)
        Me.lblDatOp_1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDatOp_1.Name = "lblDatOp_1"
        Me.lblDatOp_1.Size = New System.Drawing.Size(611, 31)
        Me.lblDatOp_1.TabIndex = 11
        Me.lblDatOp_1.Tag = "1"
        Me.lblDatOp_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDatOp_7
        '
        Me.btnDatOp_7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDatOp_7.Location = New System.Drawing.Point(6, 45)
        Me.btnDatOp_7.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDatOp_7.Name = "btnDatOp_7"
        Me.btnDatOp_7.Size = New System.Drawing.Size(164, 33)
        Me.btnDatOp_7.TabIndex = 10
        Me.btnDatOp_7.Tag = "7"
        Me.btnDatOp_7.Text = "语音合成转化为数据"
        Me.btnDatOp_7.UseVisualStyleBackColor = True
        '
        'btnDatOp_6
        '
        Me.btnDatOp_6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDatOp_6.Location = New System.Drawing.Point(6, 16)
        Me.btnDatOp_6.Name = "btnDatOp_6"
        Me.btnDatOp_6.Size = New System.Drawing.Size(164, 24)
        Me.btnDatOp_6.TabIndex = 9
        Me.btnDatOp_6.Tag = "6"
        Me.btnDatOp_6.Text = "语音合成文件路径"
        Me.btnDatOp_6.UseVisualStyleBackColor = True
        '
        'txtDatOp_2
        '
        Me.txtDatOp_2.Location = New System.Drawing.Point(180, 19)
        Me.txtDatOp_2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDatOp_2.Name = "txtDatOp_2"
        Me.txtDatOp_2.Size = New System.Drawing.Size(610, 21)
        Me.txtDatOp_2.TabIndex = 8
        Me.txtDatOp_2.Tag = "2"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cboDatOp_1)
        Me.GroupBox2.Controls.Add(Me.chkDatOp_0)
        Me.GroupBox2.Controls.Add(Me.txtDatOp_9)
        Me.GroupBox2.Controls.Add(Me.lblDatOp_7)
        Me.GroupBox2.Controls.Add(Me.btnDatOp_15)
        Me.GroupBox2.Controls.Add(Me.txtDatOp_8)
        Me.GroupBox2.Controls.Add(Me.lblDatOp_6)
        Me.GroupBox2.Controls.Add(Me.btnDatOp_14)
        Me.GroupBox2.Controls.Add(Me.txtDatOp_7)
        Me.GroupBox2.Controls.Add(Me.lblDatOp_5)
        Me.GroupBox2.Controls.Add(Me.btnDatOp_13)
        Me.GroupBox2.Controls.Add(Me.lblDatOp_8)
        Me.GroupBox2.Controls.Add(Me.btnDatOp_12)
        Me.GroupBox2.Controls.Add(Me.btnDatOp_11)
        Me.GroupBox2.Controls.Add(Me.txtDatOp_6)
        Me.GroupBox2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(11, 365)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(790, 215)
        Me.GroupBox2.TabIndex = 63
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "语音合成数据----可变"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(448, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 16)
        Me.Label4.TabIndex = 27
        Me.Label4.Tag = "2"
        Me.Label4.Text = "最大值: 43FFFF"
        '
        'cboDatOp_1
        '
        Me.cboDatOp_1.FormattingEnabled = True
        Me.cboDatOp_1.Items.AddRange(New Object() {"000: 1801 女音  小燕", "001: 1802 女音  俄语_提示音", "002: 1803", "003: 1804", "004: 1805 Female1--AF1805", "005: 1806", "006: 1807", "007: 1808", "008: 1809", "009: 1810", "010: 1901 男音  许久", "011: 1902", "012: 2301 男音  Steve", "013: 2302 男音 C_许久", "014: 2306 女音", "015: 2308 男音", "016: 2309 男音 泰语", "017: 2310 男音", "018: 1909", "019: 1910"})
        Me.cboDatOp_1.Location = New System.Drawing.Point(571, 86)
        Me.cboDatOp_1.Name = "cboDatOp_1"
        Me.cboDatOp_1.Size = New System.Drawing.Size(207, 20)
        Me.cboDatOp_1.TabIndex = 22
        Me.cboDatOp_1.Tag = "1"
        '
        'chkDatOp_0
        '
        Me.chkDatOp_0.AutoSize = True
        Me.chkDatOp_0.Checked = True
        Me.chkDatOp_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDatOp_0.ForeColor = System.Drawing.Color.Red
        Me.chkDatOp_0.Location = New System.Drawing.Point(665, 117)
        Me.chkDatOp_0.Name = "chkDatOp_0"
        Me.chkDatOp_0.Size = New System.Drawing.Size(125, 16)
        Me.chkDatOp_0.TabIndex = 21
        Me.chkDatOp_0.Tag = "0"
        Me.chkDatOp_0.Text = "生成全部Unicode"
        Me.chkDatOp_0.UseVisualStyleBackColor = True
        '
        'txtDatOp_9
        '
        Me.txtDatOp_9.Location = New System.Drawing.Point(182, 177)
        Me.txtDatOp_9.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDatOp_9.Name = "txtDatOp_9"
        Me.txtDatOp_9.Size = New System.Drawing.Size(94, 21)
        Me.txtDatOp_9.TabIndex = 20
        Me.txtDatOp_9.Tag = "9"
        '
        'lblDatOp_7
        '
        Me.lblDatOp_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDatOp_7.Location = New System.Drawing.Point(280, 181)
        Me.lblDatOp_7.Name = "lblDatOp_7"
        Me.lblDatOp_7.Size = New System.Drawing.Size(164, 16)
        Me.lblDatOp_7.TabIndex = 19
        Me.lblDatOp_7.Tag = "7"
        '
        'btnDatOp_15
        '
        Me.btnDatOp_15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDatOp_15.Location = New System.Drawing.Point(6, 170)
        Me.btnDatOp_15.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDatOp_15.Name = "btnDatOp_15"
        Me.btnDatOp_15.Size = New System.Drawing.Size(164, 33)
        Me.btnDatOp_15.TabIndex = 18
        Me.btnDatOp_15.Tag = "15"
        Me.btnDatOp_15.Text = "开始结束地址"
        Me.btnDatOp_15.UseVisualStyleBackColor = True
        '
        'txtDatOp_8
        '
        Me.txtDatOp_8.Location = New System.Drawing.Point(182, 135)
        Me.txtDatOp_8.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDatOp_8.Name = "txtDatOp_8"
        Me.txtDatOp_8.Size = New System.Drawing.Size(94, 21)
        Me.txtDatOp_8.TabIndex = 17
        Me.txtDatOp_8.Tag = "8"
        '
        'lblDatOp_6
        '
        Me.lblDatOp_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDatOp_6.Location = New System.Drawing.Point(280, 139)
        Me.lblDatOp_6.Name = "lblDatOp_6"
        Me.lblDatOp_6.Size = New System.Drawing.Size(164, 16)
        Me.lblDatOp_6.TabIndex = 16
        Me.lblDatOp_6.Tag = "6"
        '
        'btnDatOp_14
        '
        Me.btnDatOp_14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDatOp_14.Location = New System.Drawing.Point(6, 128)
        Me.btnDatOp_14.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDatOp_14.Name = "btnDatOp_14"
        Me.btnDatOp_14.Size = New System.Drawing.Size(164, 33)
        Me.btnDatOp_14.TabIndex = 15
        Me.btnDatOp_14.Tag = "14"
        Me.btnDatOp_14.Text = "代号地址"
        Me.btnDatOp_14.UseVisualStyleBackColor = True
        '
        'txtDatOp_7
        '
        Me.txtDatOp_7.Location = New System.Drawing.Point(182, 93)
        Me.txtDatOp_7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDatOp_7.Name = "txtDatOp_7"
        Me.txtDatOp_7.Size = New System.Drawing.Size(94, 21)
        Me.txtDatOp_7.TabIndex = 14
        Me.txtDatOp_7.Tag = "7"
        '
        'lblDatOp_5
        '
        Me.lblDatOp_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDatOp_5.Location = New System.Drawing.Point(280, 97)
        Me.lblDatOp_5.Name = "lblDatOp_5"
        Me.lblDatOp_5.Size = New System.Drawing.Size(164, 16)
        Me.lblDatOp_5.TabIndex = 13
        Me.lblDatOp_5.Tag = "5"
        '
        'btnDatOp_13
        '
        Me.btnDatOp_13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDatOp_13.Location = New System.Drawing.Point(6, 86)
        Me.btnDatOp_13.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDatOp_13.Name = "btnDatOp_13"
        Me.btnDatOp_13.Size = New System.Drawing.Size(164, 33)
        Me.btnDatOp_13.TabIndex = 12
        Me.btnDatOp_13.Tag = "13"
        Me.btnDatOp_13.Text = "数据地址"
        Me.btnDatOp_13.UseVisualStyleBackColor = True
        '
        'lblDatOp_8
        '
        Me.lblDatOp_8.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblDatOp_8.Location = New System.Drawing.Point(178, 47)
        Me.lblDatOp_8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDatOp_8.Name = "lblDatOp_8"
        Me.lblDatOp_8.Size = New System.Drawing.Size(611, 31)
        Me.lblDatOp_8.TabIndex = 11
        Me.lblDatOp_8.Tag = "8"
        Me.lblDatOp_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDatOp_12
        '
        Me.btnDatOp_12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDatOp_12.Location = New System.Drawing.Point(6, 45)
        Me.btnDatOp_12.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDatOp_12.Name = "btnDatOp_12"
        Me.btnDatOp_12.Size = New System.Drawing.Size(164, 33)
        Me.btnDatOp_12.TabIndex = 10
        Me.btnDatOp_12.Tag = "12"
        Me.btnDatOp_12.Text = "语音合成转化为数据"
        Me.btnDatOp_12.UseVisualStyleBackColor = True
        '
        'btnDatOp_11
        '
        Me.btnDatOp_11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDatOp_11.Location = New System.Drawing.Point(6, 16)
        Me.btnDatOp_11.Name = "btnDatOp_11"
        Me.btnDatOp_11.Size = New System.Drawing.Size(164, 24)
        Me.btnDatOp_11.TabIndex = 9
        Me.btnDatOp_11.Tag = "11"
        Me.btnDatOp_11.Text = "语音合成文件路径"
        Me.btnDatOp_11.UseVisualStyleBackColor = True
        '
        'txtDatOp_6
        '
        Me.txtDatOp_6.Location = New System.Drawing.Point(180, 19)
        Me.txtDatOp_6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDatOp_6.Name = "txtDatOp_6"
        Me.txtDatOp_6.Size = New System.Drawing.Size(610, 21)
        Me.txtDatOp_6.TabIndex = 8
        Me.txtDatOp_6.Tag = "6"
        '
        'chkDatOp_2
        '
        Me.chkDatOp_2.AutoSize = True
        Me.chkDatOp_2.ForeColor = System.Drawing.Color.Red
        Me.chkDatOp_2.Location = New System.Drawing.Point(831, 226)
        Me.chkDatOp_2.Name = "chkDatOp_2"
        Me.chkDatOp_2.Size = New System.Drawing.Size(108, 16)
        Me.chkDatOp_2.TabIndex = 24
        Me.chkDatOp_2.Tag = "2"
        Me.chkDatOp_2.Text = "读取W25Q的数据"
        Me.chkDatOp_2.UseVisualStyleBackColor = True
        '
        'chkDatOp_1
        '
        Me.chkDatOp_1.AutoSize = True
        Me.chkDatOp_1.ForeColor = System.Drawing.Color.Red
        Me.chkDatOp_1.Location = New System.Drawing.Point(830, 248)
        Me.chkDatOp_1.Name = "chkDatOp_1"
        Me.chkDatOp_1.Size = New System.Drawing.Size(102, 16)
        Me.chkDatOp_1.TabIndex = 23
        Me.chkDatOp_1.Tag = "1"
        Me.chkDatOp_1.Text = "不加密/不解密"
        Me.chkDatOp_1.UseVisualStyleBackColor = True
        '
        'frmDatOp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(807, 584)
        Me.Controls.Add(Me.chkDatOp_1)
        Me.Controls.Add(Me.chkDatOp_2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grpDatOp_0)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnDatOp_3)
        Me.Controls.Add(Me.btnDatOp_2)
        Me.Controls.Add(Me.btnDatOp_1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmDatOp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "数据处理"
        Me.grpDatOp_0.ResumeLayout(False)
        Me.grpDatOp_0.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDatOp_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnDatOp_0 As System.Windows.Forms.Button
    Friend WithEvents btnDatOp_1 As System.Windows.Forms.Button
    Friend WithEvents lblDatOp_0 As System.Windows.Forms.Label
    Friend WithEvents btnDatOp_2 As System.Windows.Forms.Button
    Friend WithEvents btnDatOp_3 As System.Windows.Forms.Button
    Friend WithEvents grpDatOp_0 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDatOp_5 As System.Windows.Forms.Button
    Friend WithEvents btnDatOp_6 As System.Windows.Forms.Button
    Friend WithEvents txtDatOp_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblDatOp_1 As System.Windows.Forms.Label
    Friend WithEvents lblDatOp_2 As System.Windows.Forms.Label
    Friend WithEvents btnDatOp_8 As System.Windows.Forms.Button
    Friend WithEvents txtDatOp_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDatOp_5 As System.Windows.Forms.TextBox
    Friend WithEvents lblDatOp_4 As System.Windows.Forms.Label
    Friend WithEvents btnDatOp_10 As System.Windows.Forms.Button
    Friend WithEvents txtDatOp_4 As System.Windows.Forms.TextBox
    Friend WithEvents lblDatOp_3 As System.Windows.Forms.Label
    Friend WithEvents btnDatOp_9 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDatOp_9 As System.Windows.Forms.TextBox
    Friend WithEvents lblDatOp_7 As System.Windows.Forms.Label
    Friend WithEvents btnDatOp_15 As System.Windows.Forms.Button
    Friend WithEvents txtDatOp_8 As System.Windows.Forms.TextBox
    Friend WithEvents lblDatOp_6 As System.Windows.Forms.Label
    Friend WithEvents btnDatOp_14 As System.Windows.Forms.Button
    Friend WithEvents txtDatOp_7 As System.Windows.Forms.TextBox
    Friend WithEvents lblDatOp_5 As System.Windows.Forms.Label
    Friend WithEvents btnDatOp_13 As System.Windows.Forms.Button
    Friend WithEvents lblDatOp_8 As System.Windows.Forms.Label
    Friend WithEvents btnDatOp_12 As System.Windows.Forms.Button
    Friend WithEvents btnDatOp_11 As System.Windows.Forms.Button
    Friend WithEvents txtDatOp_6 As System.Windows.Forms.TextBox
    Friend WithEvents chkDatOp_0 As System.Windows.Forms.CheckBox
    Friend WithEvents cboDatOp_1 As System.Windows.Forms.ComboBox
    Friend WithEvents chkDatOp_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDatOp_2 As System.Windows.Forms.CheckBox
    Friend WithEvents cboDatOp_0 As System.Windows.Forms.ComboBox
    Friend WithEvents btnDatOp_7 As System.Windows.Forms.Button
    Friend WithEvents chkDatOp_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDatOp_4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
