<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrRwPsd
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
        Me.lblDmrRwPsd_0 = New System.Windows.Forms.Label()
        Me.cboDmrRwPsd_0 = New System.Windows.Forms.ComboBox()
        Me.lblDmrRwPsd_1 = New System.Windows.Forms.Label()
        Me.cboDmrRwPsd_1 = New System.Windows.Forms.ComboBox()
        Me.lblDmrRwPsd_2 = New System.Windows.Forms.Label()
        Me.cboDmrRwPsd_2 = New System.Windows.Forms.ComboBox()
        Me.lblDmrRwPsd_4 = New System.Windows.Forms.Label()
        Me.txtDmrRwPsd_4 = New System.Windows.Forms.TextBox()
        Me.lblDmrRwPsd_5 = New System.Windows.Forms.Label()
        Me.txtDmrRwPsd_5 = New System.Windows.Forms.TextBox()
        Me.lblDmrRwPsd_6 = New System.Windows.Forms.Label()
        Me.txtDmrRwPsd_6 = New System.Windows.Forms.TextBox()
        Me.lblDmrRwPsd_7 = New System.Windows.Forms.Label()
        Me.txtDmrRwPsd_7 = New System.Windows.Forms.TextBox()
        Me.lblDmrRwPsd_8 = New System.Windows.Forms.Label()
        Me.txtDmrRwPsd_8 = New System.Windows.Forms.TextBox()
        Me.lblDmrRwPsd_13 = New System.Windows.Forms.Label()
        Me.txtDmrRwPsd_13 = New System.Windows.Forms.TextBox()
        Me.cboDealerPsd = New System.Windows.Forms.ComboBox()
        Me.txtDmrRwPsd_0 = New System.Windows.Forms.TextBox()
        Me.txtDmrRwPsd_1 = New System.Windows.Forms.TextBox()
        Me.lblDmrRwPsd_3 = New System.Windows.Forms.Label()
        Me.lblDmrRwPsd_9 = New System.Windows.Forms.Label()
        Me.lblDmrRwPsd_10 = New System.Windows.Forms.Label()
        Me.lblDmrRwPsd_11 = New System.Windows.Forms.Label()
        Me.lblDmrRwPsd_12 = New System.Windows.Forms.Label()
        Me.lblDmrRwPsd_900 = New System.Windows.Forms.Label()
        Me.chkDmrRwPsd_0 = New System.Windows.Forms.CheckBox()
        Me.chkDmrRwPsd_1 = New System.Windows.Forms.CheckBox()
        Me.chkDmrRwPsd_2 = New System.Windows.Forms.CheckBox()
        Me.btnDmrRwPsd_0000 = New System.Windows.Forms.Button()
        Me.grbSmConfig_0 = New System.Windows.Forms.GroupBox()
        Me.grbSmConfig_2 = New System.Windows.Forms.GroupBox()
        Me.grbSmConfig_3 = New System.Windows.Forms.GroupBox()
        Me.grbSmConfig_4 = New System.Windows.Forms.GroupBox()
        Me.SuspendLayout()
        '
        'lblDmrRwPsd_0
        '
        Me.lblDmrRwPsd_0.Location = New System.Drawing.Point(12, 15)
        Me.lblDmrRwPsd_0.Name = "lblDmrRwPsd_0"
        Me.lblDmrRwPsd_0.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrRwPsd_0.TabIndex = 0
        Me.lblDmrRwPsd_0.Tag = "0"
        Me.lblDmrRwPsd_0.Text = "lblDmrRwPsd_0"
        '
        'cboDmrRwPsd_0
        '
        Me.cboDmrRwPsd_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrRwPsd_0.FormattingEnabled = True
        Me.cboDmrRwPsd_0.Location = New System.Drawing.Point(168, 12)
        Me.cboDmrRwPsd_0.Name = "cboDmrRwPsd_0"
        Me.cboDmrRwPsd_0.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrRwPsd_0.TabIndex = 1
        Me.cboDmrRwPsd_0.Tag = "0"
        '
        'lblDmrRwPsd_1
        '
        Me.lblDmrRwPsd_1.Location = New System.Drawing.Point(342, 15)
        Me.lblDmrRwPsd_1.Name = "lblDmrRwPsd_1"
        Me.lblDmrRwPsd_1.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrRwPsd_1.TabIndex = 2
        Me.lblDmrRwPsd_1.Tag = "1"
        Me.lblDmrRwPsd_1.Text = "lblDmrRwPsd_1"
        '
        'cboDmrRwPsd_1
        '
        Me.cboDmrRwPsd_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrRwPsd_1.FormattingEnabled = True
        Me.cboDmrRwPsd_1.Location = New System.Drawing.Point(498, 12)
        Me.cboDmrRwPsd_1.Name = "cboDmrRwPsd_1"
        Me.cboDmrRwPsd_1.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrRwPsd_1.TabIndex = 3
        Me.cboDmrRwPsd_1.Tag = "1"
        '
        'lblDmrRwPsd_2
        '
        Me.lblDmrRwPsd_2.Location = New System.Drawing.Point(12, 45)
        Me.lblDmrRwPsd_2.Name = "lblDmrRwPsd_2"
        Me.lblDmrRwPsd_2.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrRwPsd_2.TabIndex = 4
        Me.lblDmrRwPsd_2.Tag = "2"
        Me.lblDmrRwPsd_2.Text = "lblDmrRwPsd_2"
        '
        'cboDmrRwPsd_2
        '
        Me.cboDmrRwPsd_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrRwPsd_2.FormattingEnabled = True
        Me.cboDmrRwPsd_2.Location = New System.Drawing.Point(168, 42)
        Me.cboDmrRwPsd_2.Name = "cboDmrRwPsd_2"
        Me.cboDmrRwPsd_2.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrRwPsd_2.TabIndex = 5
        Me.cboDmrRwPsd_2.Tag = "2"
        '
        'lblDmrRwPsd_4
        '
        Me.lblDmrRwPsd_4.Location = New System.Drawing.Point(342, 45)
        Me.lblDmrRwPsd_4.Name = "lblDmrRwPsd_4"
        Me.lblDmrRwPsd_4.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrRwPsd_4.TabIndex = 6
        Me.lblDmrRwPsd_4.Tag = "4"
        Me.lblDmrRwPsd_4.Text = "lblDmrRwPsd_4"
        '
        'txtDmrRwPsd_4
        '
        Me.txtDmrRwPsd_4.Location = New System.Drawing.Point(498, 42)
        Me.txtDmrRwPsd_4.Name = "txtDmrRwPsd_4"
        Me.txtDmrRwPsd_4.Size = New System.Drawing.Size(160, 21)
        Me.txtDmrRwPsd_4.TabIndex = 7
        Me.txtDmrRwPsd_4.Tag = "4"
        '
        'lblDmrRwPsd_5
        '
        Me.lblDmrRwPsd_5.Location = New System.Drawing.Point(12, 75)
        Me.lblDmrRwPsd_5.Name = "lblDmrRwPsd_5"
        Me.lblDmrRwPsd_5.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrRwPsd_5.TabIndex = 8
        Me.lblDmrRwPsd_5.Tag = "5"
        Me.lblDmrRwPsd_5.Text = "lblDmrRwPsd_5"
        '
        'txtDmrRwPsd_5
        '
        Me.txtDmrRwPsd_5.Location = New System.Drawing.Point(168, 72)
        Me.txtDmrRwPsd_5.Name = "txtDmrRwPsd_5"
        Me.txtDmrRwPsd_5.Size = New System.Drawing.Size(160, 21)
        Me.txtDmrRwPsd_5.TabIndex = 9
        Me.txtDmrRwPsd_5.Tag = "5"
        '
        'lblDmrRwPsd_6
        '
        Me.lblDmrRwPsd_6.Location = New System.Drawing.Point(342, 75)
        Me.lblDmrRwPsd_6.Name = "lblDmrRwPsd_6"
        Me.lblDmrRwPsd_6.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrRwPsd_6.TabIndex = 10
        Me.lblDmrRwPsd_6.Tag = "6"
        Me.lblDmrRwPsd_6.Text = "lblDmrRwPsd_6"
        '
        'txtDmrRwPsd_6
        '
        Me.txtDmrRwPsd_6.Location = New System.Drawing.Point(498, 72)
        Me.txtDmrRwPsd_6.Name = "txtDmrRwPsd_6"
        Me.txtDmrRwPsd_6.Size = New System.Drawing.Size(160, 21)
        Me.txtDmrRwPsd_6.TabIndex = 11
        Me.txtDmrRwPsd_6.Tag = "6"
        '
        'lblDmrRwPsd_7
        '
        Me.lblDmrRwPsd_7.Location = New System.Drawing.Point(12, 105)
        Me.lblDmrRwPsd_7.Name = "lblDmrRwPsd_7"
        Me.lblDmrRwPsd_7.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrRwPsd_7.TabIndex = 12
        Me.lblDmrRwPsd_7.Tag = "7"
        Me.lblDmrRwPsd_7.Text = "lblDmrRwPsd_7"
        '
        'txtDmrRwPsd_7
        '
        Me.txtDmrRwPsd_7.Location = New System.Drawing.Point(168, 102)
        Me.txtDmrRwPsd_7.Name = "txtDmrRwPsd_7"
        Me.txtDmrRwPsd_7.Size = New System.Drawing.Size(160, 21)
        Me.txtDmrRwPsd_7.TabIndex = 13
        Me.txtDmrRwPsd_7.Tag = "7"
        '
        'lblDmrRwPsd_8
        '
        Me.lblDmrRwPsd_8.Location = New System.Drawing.Point(342, 105)
        Me.lblDmrRwPsd_8.Name = "lblDmrRwPsd_8"
        Me.lblDmrRwPsd_8.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrRwPsd_8.TabIndex = 14
        Me.lblDmrRwPsd_8.Tag = "8"
        Me.lblDmrRwPsd_8.Text = "lblDmrRwPsd_8"
        '
        'txtDmrRwPsd_8
        '
        Me.txtDmrRwPsd_8.Location = New System.Drawing.Point(498, 102)
        Me.txtDmrRwPsd_8.Name = "txtDmrRwPsd_8"
        Me.txtDmrRwPsd_8.Size = New System.Drawing.Size(160, 21)
        Me.txtDmrRwPsd_8.TabIndex = 15
        Me.txtDmrRwPsd_8.Tag = "8"
        '
        'lblDmrRwPsd_13
        '
        Me.lblDmrRwPsd_13.Location = New System.Drawing.Point(12, 135)
        Me.lblDmrRwPsd_13.Name = "lblDmrRwPsd_13"
        Me.lblDmrRwPsd_13.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrRwPsd_13.TabIndex = 16
        Me.lblDmrRwPsd_13.Tag = "13"
        Me.lblDmrRwPsd_13.Text = "lblDmrRwPsd_13"
        '
        'txtDmrRwPsd_13
        '
        Me.txtDmrRwPsd_13.Location = New System.Drawing.Point(168, 132)
        Me.txtDmrRwPsd_13.Name = "txtDmrRwPsd_13"
        Me.txtDmrRwPsd_13.Size = New System.Drawing.Size(160, 21)
        Me.txtDmrRwPsd_13.TabIndex = 17
        Me.txtDmrRwPsd_13.Tag = "13"
        '
        'cboDealerPsd
        '
        Me.cboDealerPsd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDealerPsd.FormattingEnabled = True
        Me.cboDealerPsd.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboDealerPsd.Location = New System.Drawing.Point(12, 162)
        Me.cboDealerPsd.Name = "cboDealerPsd"
        Me.cboDealerPsd.Size = New System.Drawing.Size(160, 20)
        Me.cboDealerPsd.TabIndex = 18
        '
        'txtDmrRwPsd_0
        '
        Me.txtDmrRwPsd_0.Location = New System.Drawing.Point(342, 162)
        Me.txtDmrRwPsd_0.Name = "txtDmrRwPsd_0"
        Me.txtDmrRwPsd_0.Size = New System.Drawing.Size(160, 21)
        Me.txtDmrRwPsd_0.TabIndex = 19
        Me.txtDmrRwPsd_0.Tag = "0"
        '
        'txtDmrRwPsd_1
        '
        Me.txtDmrRwPsd_1.Location = New System.Drawing.Point(12, 192)
        Me.txtDmrRwPsd_1.Name = "txtDmrRwPsd_1"
        Me.txtDmrRwPsd_1.Size = New System.Drawing.Size(160, 21)
        Me.txtDmrRwPsd_1.TabIndex = 20
        Me.txtDmrRwPsd_1.Tag = "1"
        '
        'lblDmrRwPsd_3
        '
        Me.lblDmrRwPsd_3.Location = New System.Drawing.Point(12, 225)
        Me.lblDmrRwPsd_3.Name = "lblDmrRwPsd_3"
        Me.lblDmrRwPsd_3.Size = New System.Drawing.Size(310, 20)
        Me.lblDmrRwPsd_3.TabIndex = 21
        Me.lblDmrRwPsd_3.Tag = "3"
        Me.lblDmrRwPsd_3.Text = "lblDmrRwPsd_3"
        '
        'lblDmrRwPsd_9
        '
        Me.lblDmrRwPsd_9.Location = New System.Drawing.Point(342, 225)
        Me.lblDmrRwPsd_9.Name = "lblDmrRwPsd_9"
        Me.lblDmrRwPsd_9.Size = New System.Drawing.Size(310, 20)
        Me.lblDmrRwPsd_9.TabIndex = 22
        Me.lblDmrRwPsd_9.Tag = "9"
        Me.lblDmrRwPsd_9.Text = "lblDmrRwPsd_9"
        '
        'lblDmrRwPsd_10
        '
        Me.lblDmrRwPsd_10.Location = New System.Drawing.Point(12, 255)
        Me.lblDmrRwPsd_10.Name = "lblDmrRwPsd_10"
        Me.lblDmrRwPsd_10.Size = New System.Drawing.Size(310, 20)
        Me.lblDmrRwPsd_10.TabIndex = 23
        Me.lblDmrRwPsd_10.Tag = "10"
        Me.lblDmrRwPsd_10.Text = "lblDmrRwPsd_10"
        '
        'lblDmrRwPsd_11
        '
        Me.lblDmrRwPsd_11.Location = New System.Drawing.Point(342, 255)
        Me.lblDmrRwPsd_11.Name = "lblDmrRwPsd_11"
        Me.lblDmrRwPsd_11.Size = New System.Drawing.Size(310, 20)
        Me.lblDmrRwPsd_11.TabIndex = 24
        Me.lblDmrRwPsd_11.Tag = "11"
        Me.lblDmrRwPsd_11.Text = "lblDmrRwPsd_11"
        '
        'lblDmrRwPsd_12
        '
        Me.lblDmrRwPsd_12.Location = New System.Drawing.Point(12, 285)
        Me.lblDmrRwPsd_12.Name = "lblDmrRwPsd_12"
        Me.lblDmrRwPsd_12.Size = New System.Drawing.Size(310, 20)
        Me.lblDmrRwPsd_12.TabIndex = 25
        Me.lblDmrRwPsd_12.Tag = "12"
        Me.lblDmrRwPsd_12.Text = "lblDmrRwPsd_12"
        '
        'lblDmrRwPsd_900
        '
        Me.lblDmrRwPsd_900.Location = New System.Drawing.Point(342, 285)
        Me.lblDmrRwPsd_900.Name = "lblDmrRwPsd_900"
        Me.lblDmrRwPsd_900.Size = New System.Drawing.Size(310, 20)
        Me.lblDmrRwPsd_900.TabIndex = 26
        Me.lblDmrRwPsd_900.Tag = "900"
        Me.lblDmrRwPsd_900.Text = "lblDmrRwPsd_900"
        '
        'chkDmrRwPsd_0
        '
        Me.chkDmrRwPsd_0.AutoSize = True
        Me.chkDmrRwPsd_0.Location = New System.Drawing.Point(12, 315)
        Me.chkDmrRwPsd_0.Name = "chkDmrRwPsd_0"
        Me.chkDmrRwPsd_0.Size = New System.Drawing.Size(96, 16)
        Me.chkDmrRwPsd_0.TabIndex = 27
        Me.chkDmrRwPsd_0.Tag = "0"
        Me.chkDmrRwPsd_0.Text = "chkDmrRwPsd_0"
        Me.chkDmrRwPsd_0.UseVisualStyleBackColor = True
        '
        'chkDmrRwPsd_1
        '
        Me.chkDmrRwPsd_1.AutoSize = True
        Me.chkDmrRwPsd_1.Location = New System.Drawing.Point(342, 315)
        Me.chkDmrRwPsd_1.Name = "chkDmrRwPsd_1"
        Me.chkDmrRwPsd_1.Size = New System.Drawing.Size(96, 16)
        Me.chkDmrRwPsd_1.TabIndex = 28
        Me.chkDmrRwPsd_1.Tag = "1"
        Me.chkDmrRwPsd_1.Text = "chkDmrRwPsd_1"
        Me.chkDmrRwPsd_1.UseVisualStyleBackColor = True
        '
        'chkDmrRwPsd_2
        '
        Me.chkDmrRwPsd_2.AutoSize = True
        Me.chkDmrRwPsd_2.Location = New System.Drawing.Point(12, 345)
        Me.chkDmrRwPsd_2.Name = "chkDmrRwPsd_2"
        Me.chkDmrRwPsd_2.Size = New System.Drawing.Size(96, 16)
        Me.chkDmrRwPsd_2.TabIndex = 29
        Me.chkDmrRwPsd_2.Tag = "2"
        Me.chkDmrRwPsd_2.Text = "chkDmrRwPsd_2"
        Me.chkDmrRwPsd_2.UseVisualStyleBackColor = True
        '
        'btnDmrRwPsd_0000
        '
        Me.btnDmrRwPsd_0000.Location = New System.Drawing.Point(12, 372)
        Me.btnDmrRwPsd_0000.Name = "btnDmrRwPsd_0000"
        Me.btnDmrRwPsd_0000.Size = New System.Drawing.Size(150, 28)
        Me.btnDmrRwPsd_0000.TabIndex = 30
        Me.btnDmrRwPsd_0000.Tag = "0"
        Me.btnDmrRwPsd_0000.Text = "btnDmrRwPsd_0000"
        Me.btnDmrRwPsd_0000.UseVisualStyleBackColor = True
        '
        'grbSmConfig_0
        '
        Me.grbSmConfig_0.Location = New System.Drawing.Point(12, 408)
        Me.grbSmConfig_0.Name = "grbSmConfig_0"
        Me.grbSmConfig_0.Size = New System.Drawing.Size(320, 50)
        Me.grbSmConfig_0.TabIndex = 31
        Me.grbSmConfig_0.TabStop = False
        Me.grbSmConfig_0.Tag = "0"
        Me.grbSmConfig_0.Text = "grbSmConfig_0"
        '
        'grbSmConfig_2
        '
        Me.grbSmConfig_2.Location = New System.Drawing.Point(344, 408)
        Me.grbSmConfig_2.Name = "grbSmConfig_2"
        Me.grbSmConfig_2.Size = New System.Drawing.Size(320, 50)
        Me.grbSmConfig_2.TabIndex = 32
        Me.grbSmConfig_2.TabStop = False
        Me.grbSmConfig_2.Tag = "2"
        Me.grbSmConfig_2.Text = "grbSmConfig_2"
        '
        'grbSmConfig_3
        '
        Me.grbSmConfig_3.Location = New System.Drawing.Point(12, 466)
        Me.grbSmConfig_3.Name = "grbSmConfig_3"
        Me.grbSmConfig_3.Size = New System.Drawing.Size(320, 50)
        Me.grbSmConfig_3.TabIndex = 33
        Me.grbSmConfig_3.TabStop = False
        Me.grbSmConfig_3.Tag = "3"
        Me.grbSmConfig_3.Text = "grbSmConfig_3"
        '
        'grbSmConfig_4
        '
        Me.grbSmConfig_4.Location = New System.Drawing.Point(344, 466)
        Me.grbSmConfig_4.Name = "grbSmConfig_4"
        Me.grbSmConfig_4.Size = New System.Drawing.Size(320, 50)
        Me.grbSmConfig_4.TabIndex = 34
        Me.grbSmConfig_4.TabStop = False
        Me.grbSmConfig_4.Tag = "4"
        Me.grbSmConfig_4.Text = "grbSmConfig_4"
        '
        'frmDmrRwPsd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(676, 530)
        Me.Controls.Add(Me.grbSmConfig_4)
        Me.Controls.Add(Me.grbSmConfig_3)
        Me.Controls.Add(Me.grbSmConfig_2)
        Me.Controls.Add(Me.grbSmConfig_0)
        Me.Controls.Add(Me.btnDmrRwPsd_0000)
        Me.Controls.Add(Me.chkDmrRwPsd_2)
        Me.Controls.Add(Me.chkDmrRwPsd_1)
        Me.Controls.Add(Me.chkDmrRwPsd_0)
        Me.Controls.Add(Me.lblDmrRwPsd_900)
        Me.Controls.Add(Me.lblDmrRwPsd_12)
        Me.Controls.Add(Me.lblDmrRwPsd_11)
        Me.Controls.Add(Me.lblDmrRwPsd_10)
        Me.Controls.Add(Me.lblDmrRwPsd_9)
        Me.Controls.Add(Me.lblDmrRwPsd_3)
        Me.Controls.Add(Me.txtDmrRwPsd_1)
        Me.Controls.Add(Me.txtDmrRwPsd_0)
        Me.Controls.Add(Me.cboDealerPsd)
        Me.Controls.Add(Me.txtDmrRwPsd_13)
        Me.Controls.Add(Me.lblDmrRwPsd_13)
        Me.Controls.Add(Me.txtDmrRwPsd_8)
        Me.Controls.Add(Me.lblDmrRwPsd_8)
        Me.Controls.Add(Me.txtDmrRwPsd_7)
        Me.Controls.Add(Me.lblDmrRwPsd_7)
        Me.Controls.Add(Me.txtDmrRwPsd_6)
        Me.Controls.Add(Me.lblDmrRwPsd_6)
        Me.Controls.Add(Me.txtDmrRwPsd_5)
        Me.Controls.Add(Me.lblDmrRwPsd_5)
        Me.Controls.Add(Me.txtDmrRwPsd_4)
        Me.Controls.Add(Me.lblDmrRwPsd_4)
        Me.Controls.Add(Me.cboDmrRwPsd_2)
        Me.Controls.Add(Me.lblDmrRwPsd_2)
        Me.Controls.Add(Me.cboDmrRwPsd_1)
        Me.Controls.Add(Me.lblDmrRwPsd_1)
        Me.Controls.Add(Me.cboDmrRwPsd_0)
        Me.Controls.Add(Me.lblDmrRwPsd_0)
        Me.Name = "frmDmrRwPsd"
        Me.Text = "frmDmrRwPsd"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDmrRwPsd_0 As System.Windows.Forms.Label
    Friend WithEvents cboDmrRwPsd_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrRwPsd_1 As System.Windows.Forms.Label
    Friend WithEvents cboDmrRwPsd_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrRwPsd_2 As System.Windows.Forms.Label
    Friend WithEvents cboDmrRwPsd_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrRwPsd_4 As System.Windows.Forms.Label
    Friend WithEvents txtDmrRwPsd_4 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrRwPsd_5 As System.Windows.Forms.Label
    Friend WithEvents txtDmrRwPsd_5 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrRwPsd_6 As System.Windows.Forms.Label
    Friend WithEvents txtDmrRwPsd_6 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrRwPsd_7 As System.Windows.Forms.Label
    Friend WithEvents txtDmrRwPsd_7 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrRwPsd_8 As System.Windows.Forms.Label
    Friend WithEvents txtDmrRwPsd_8 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrRwPsd_13 As System.Windows.Forms.Label
    Friend WithEvents txtDmrRwPsd_13 As System.Windows.Forms.TextBox
    Friend WithEvents cboDealerPsd As System.Windows.Forms.ComboBox
    Friend WithEvents txtDmrRwPsd_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtDmrRwPsd_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrRwPsd_3 As System.Windows.Forms.Label
    Friend WithEvents lblDmrRwPsd_9 As System.Windows.Forms.Label
    Friend WithEvents lblDmrRwPsd_10 As System.Windows.Forms.Label
    Friend WithEvents lblDmrRwPsd_11 As System.Windows.Forms.Label
    Friend WithEvents lblDmrRwPsd_12 As System.Windows.Forms.Label
    Friend WithEvents lblDmrRwPsd_900 As System.Windows.Forms.Label
    Friend WithEvents chkDmrRwPsd_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrRwPsd_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrRwPsd_2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnDmrRwPsd_0000 As System.Windows.Forms.Button
    Friend WithEvents grbSmConfig_0 As System.Windows.Forms.GroupBox
    Friend WithEvents grbSmConfig_2 As System.Windows.Forms.GroupBox
    Friend WithEvents grbSmConfig_3 As System.Windows.Forms.GroupBox
    Friend WithEvents grbSmConfig_4 As System.Windows.Forms.GroupBox
End Class
