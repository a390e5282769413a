<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSmRwCode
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
        Me.lblSmRwCode_0 = New System.Windows.Forms.Label()
        Me.cboSmRwCode_0 = New System.Windows.Forms.ComboBox()
        Me.lblSmRwCode_1 = New System.Windows.Forms.Label()
        Me.cboSmRwCode_1 = New System.Windows.Forms.ComboBox()
        Me.lblSmRwCode_2 = New System.Windows.Forms.Label()
        Me.cboSmRwCode_2 = New System.Windows.Forms.ComboBox()
        Me.lblSmRwCode_3 = New System.Windows.Forms.Label()
        Me.txtSmRwCode_3 = New System.Windows.Forms.TextBox()
        Me.lblSmRwCode_4 = New System.Windows.Forms.Label()
        Me.txtSmRwCode_4 = New System.Windows.Forms.TextBox()
        Me.lblSmRwCode_5 = New System.Windows.Forms.Label()
        Me.txtSmRwCode_5 = New System.Windows.Forms.TextBox()
        Me.lblSmRwCode_6 = New System.Windows.Forms.Label()
        Me.txtSmRwCode_6 = New System.Windows.Forms.TextBox()
        Me.lblSmRwCode_7 = New System.Windows.Forms.Label()
        Me.txtSmRwCode_7 = New System.Windows.Forms.TextBox()
        Me.lblSmRwCode_8 = New System.Windows.Forms.Label()
        Me.txtSmRwCode_8 = New System.Windows.Forms.TextBox()
        Me.lblSmRwCode_9 = New System.Windows.Forms.Label()
        Me.txtSmRwCode_9 = New System.Windows.Forms.TextBox()
        Me.cboDealerPsd = New System.Windows.Forms.ComboBox()
        Me.txtSmRwCode_0 = New System.Windows.Forms.TextBox()
        Me.txtSmRwCode_1 = New System.Windows.Forms.TextBox()
        Me.txtSmRwCode_2 = New System.Windows.Forms.TextBox()
        Me.lblSmRwCode_10 = New System.Windows.Forms.Label()
        Me.lblSmRwCode_11 = New System.Windows.Forms.Label()
        Me.lblSmRwCode_12 = New System.Windows.Forms.Label()
        Me.lblSmRwCode_900 = New System.Windows.Forms.Label()
        Me.chkSmRwCode_0 = New System.Windows.Forms.CheckBox()
        Me.chkSmRwCode_1 = New System.Windows.Forms.CheckBox()
        Me.chkSmRwCode_2 = New System.Windows.Forms.CheckBox()
        Me.grbSmConfig_0 = New System.Windows.Forms.GroupBox()
        Me.grbSmConfig_2 = New System.Windows.Forms.GroupBox()
        Me.grbSmConfig_3 = New System.Windows.Forms.GroupBox()
        Me.grbSmConfig_4 = New System.Windows.Forms.GroupBox()
        Me.SuspendLayout()
        '
        'lblSmRwCode_0
        '
        Me.lblSmRwCode_0.Location = New System.Drawing.Point(12, 15)
        Me.lblSmRwCode_0.Name = "lblSmRwCode_0"
        Me.lblSmRwCode_0.Size = New System.Drawing.Size(150, 20)
        Me.lblSmRwCode_0.TabIndex = 0
        Me.lblSmRwCode_0.Tag = "0"
        Me.lblSmRwCode_0.Text = "lblSmRwCode_0"
        '
        'cboSmRwCode_0
        '
        Me.cboSmRwCode_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmRwCode_0.FormattingEnabled = True
        Me.cboSmRwCode_0.Location = New System.Drawing.Point(168, 12)
        Me.cboSmRwCode_0.Name = "cboSmRwCode_0"
        Me.cboSmRwCode_0.Size = New System.Drawing.Size(160, 20)
        Me.cboSmRwCode_0.TabIndex = 1
        Me.cboSmRwCode_0.Tag = "0"
        '
        'lblSmRwCode_1
        '
        Me.lblSmRwCode_1.Location = New System.Drawing.Point(342, 15)
        Me.lblSmRwCode_1.Name = "lblSmRwCode_1"
        Me.lblSmRwCode_1.Size = New System.Drawing.Size(150, 20)
        Me.lblSmRwCode_1.TabIndex = 2
        Me.lblSmRwCode_1.Tag = "1"
        Me.lblSmRwCode_1.Text = "lblSmRwCode_1"
        '
        'cboSmRwCode_1
        '
        Me.cboSmRwCode_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmRwCode_1.FormattingEnabled = True
        Me.cboSmRwCode_1.Location = New System.Drawing.Point(498, 12)
        Me.cboSmRwCode_1.Name = "cboSmRwCode_1"
        Me.cboSmRwCode_1.Size = New System.Drawing.Size(160, 20)
        Me.cboSmRwCode_1.TabIndex = 3
        Me.cboSmRwCode_1.Tag = "1"
        '
        'lblSmRwCode_2
        '
        Me.lblSmRwCode_2.Location = New System.Drawing.Point(12, 45)
        Me.lblSmRwCode_2.Name = "lblSmRwCode_2"
        Me.lblSmRwCode_2.Size = New System.Drawing.Size(150, 20)
        Me.lblSmRwCode_2.TabIndex = 4
        Me.lblSmRwCode_2.Tag = "2"
        Me.lblSmRwCode_2.Text = "lblSmRwCode_2"
        '
        'cboSmRwCode_2
        '
        Me.cboSmRwCode_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmRwCode_2.FormattingEnabled = True
        Me.cboSmRwCode_2.Location = New System.Drawing.Point(168, 42)
        Me.cboSmRwCode_2.Name = "cboSmRwCode_2"
        Me.cboSmRwCode_2.Size = New System.Drawing.Size(160, 20)
        Me.cboSmRwCode_2.TabIndex = 5
        Me.cboSmRwCode_2.Tag = "2"
        '
        'lblSmRwCode_3
        '
        Me.lblSmRwCode_3.Location = New System.Drawing.Point(342, 45)
        Me.lblSmRwCode_3.Name = "lblSmRwCode_3"
        Me.lblSmRwCode_3.Size = New System.Drawing.Size(150, 20)
        Me.lblSmRwCode_3.TabIndex = 6
        Me.lblSmRwCode_3.Tag = "3"
        Me.lblSmRwCode_3.Text = "lblSmRwCode_3"
        '
        'txtSmRwCode_3
        '
        Me.txtSmRwCode_3.Location = New System.Drawing.Point(498, 42)
        Me.txtSmRwCode_3.Name = "txtSmRwCode_3"
        Me.txtSmRwCode_3.Size = New System.Drawing.Size(160, 21)
        Me.txtSmRwCode_3.TabIndex = 7
        Me.txtSmRwCode_3.Tag = "3"
        '
        'lblSmRwCode_4
        '
        Me.lblSmRwCode_4.Location = New System.Drawing.Point(12, 75)
        Me.lblSmRwCode_4.Name = "lblSmRwCode_4"
        Me.lblSmRwCode_4.Size = New System.Drawing.Size(150, 20)
        Me.lblSmRwCode_4.TabIndex = 8
        Me.lblSmRwCode_4.Tag = "4"
        Me.lblSmRwCode_4.Text = "lblSmRwCode_4"
        '
        'txtSmRwCode_4
        '
        Me.txtSmRwCode_4.Location = New System.Drawing.Point(168, 72)
        Me.txtSmRwCode_4.Name = "txtSmRwCode_4"
        Me.txtSmRwCode_4.Size = New System.Drawing.Size(160, 21)
        Me.txtSmRwCode_4.TabIndex = 9
        Me.txtSmRwCode_4.Tag = "4"
        '
        'lblSmRwCode_5
        '
        Me.lblSmRwCode_5.Location = New System.Drawing.Point(342, 75)
        Me.lblSmRwCode_5.Name = "lblSmRwCode_5"
        Me.lblSmRwCode_5.Size = New System.Drawing.Size(150, 20)
        Me.lblSmRwCode_5.TabIndex = 10
        Me.lblSmRwCode_5.Tag = "5"
        Me.lblSmRwCode_5.Text = "lblSmRwCode_5"
        '
        'txtSmRwCode_5
        '
        Me.txtSmRwCode_5.Location = New System.Drawing.Point(498, 72)
        Me.txtSmRwCode_5.Name = "txtSmRwCode_5"
        Me.txtSmRwCode_5.Size = New System.Drawing.Size(160, 21)
        Me.txtSmRwCode_5.TabIndex = 11
        Me.txtSmRwCode_5.Tag = "5"
        '
        'lblSmRwCode_6
        '
        Me.lblSmRwCode_6.Location = New System.Drawing.Point(12, 105)
        Me.lblSmRwCode_6.Name = "lblSmRwCode_6"
        Me.lblSmRwCode_6.Size = New System.Drawing.Size(150, 20)
        Me.lblSmRwCode_6.TabIndex = 12
        Me.lblSmRwCode_6.Tag = "6"
        Me.lblSmRwCode_6.Text = "lblSmRwCode_6"
        '
        'txtSmRwCode_6
        '
        Me.txtSmRwCode_6.Location = New System.Drawing.Point(168, 102)
        Me.txtSmRwCode_6.Name = "txtSmRwCode_6"
        Me.txtSmRwCode_6.Size = New System.Drawing.Size(160, 21)
        Me.txtSmRwCode_6.TabIndex = 13
        Me.txtSmRwCode_6.Tag = "6"
        '
        'lblSmRwCode_7
        '
        Me.lblSmRwCode_7.Location = New System.Drawing.Point(342, 105)
        Me.lblSmRwCode_7.Name = "lblSmRwCode_7"
        Me.lblSmRwCode_7.Size = New System.Drawing.Size(150, 20)
        Me.lblSmRwCode_7.TabIndex = 14
        Me.lblSmRwCode_7.Tag = "7"
        Me.lblSmRwCode_7.Text = "lblSmRwCode_7"
        '
        'txtSmRwCode_7
        '
        Me.txtSmRwCode_7.Location = New System.Drawing.Point(498, 102)
        Me.txtSmRwCode_7.Name = "txtSmRwCode_7"
        Me.txtSmRwCode_7.Size = New System.Drawing.Size(160, 21)
        Me.txtSmRwCode_7.TabIndex = 15
        Me.txtSmRwCode_7.Tag = "7"
        '
        'lblSmRwCode_8
        '
        Me.lblSmRwCode_8.Location = New System.Drawing.Point(12, 135)
        Me.lblSmRwCode_8.Name = "lblSmRwCode_8"
        Me.lblSmRwCode_8.Size = New System.Drawing.Size(150, 20)
        Me.lblSmRwCode_8.TabIndex = 16
        Me.lblSmRwCode_8.Tag = "8"
        Me.lblSmRwCode_8.Text = "lblSmRwCode_8"
        '
        'txtSmRwCode_8
        '
        Me.txtSmRwCode_8.Location = New System.Drawing.Point(168, 132)
        Me.txtSmRwCode_8.Name = "txtSmRwCode_8"
        Me.txtSmRwCode_8.Size = New System.Drawing.Size(160, 21)
        Me.txtSmRwCode_8.TabIndex = 17
        Me.txtSmRwCode_8.Tag = "8"
        '
        'lblSmRwCode_9
        '
        Me.lblSmRwCode_9.Location = New System.Drawing.Point(342, 135)
        Me.lblSmRwCode_9.Name = "lblSmRwCode_9"
        Me.lblSmRwCode_9.Size = New System.Drawing.Size(150, 20)
        Me.lblSmRwCode_9.TabIndex = 18
        Me.lblSmRwCode_9.Tag = "9"
        Me.lblSmRwCode_9.Text = "lblSmRwCode_9"
        '
        'txtSmRwCode_9
        '
        Me.txtSmRwCode_9.Location = New System.Drawing.Point(498, 132)
        Me.txtSmRwCode_9.Name = "txtSmRwCode_9"
        Me.txtSmRwCode_9.Size = New System.Drawing.Size(160, 21)
        Me.txtSmRwCode_9.TabIndex = 19
        Me.txtSmRwCode_9.Tag = "9"
        '
        'cboDealerPsd
        '
        Me.cboDealerPsd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDealerPsd.FormattingEnabled = True
        Me.cboDealerPsd.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboDealerPsd.Location = New System.Drawing.Point(12, 162)
        Me.cboDealerPsd.Name = "cboDealerPsd"
        Me.cboDealerPsd.Size = New System.Drawing.Size(160, 20)
        Me.cboDealerPsd.TabIndex = 20
        '
        'txtSmRwCode_0
        '
        Me.txtSmRwCode_0.Location = New System.Drawing.Point(342, 162)
        Me.txtSmRwCode_0.Name = "txtSmRwCode_0"
        Me.txtSmRwCode_0.Size = New System.Drawing.Size(160, 21)
        Me.txtSmRwCode_0.TabIndex = 21
        Me.txtSmRwCode_0.Tag = "0"
        '
        'txtSmRwCode_1
        '
        Me.txtSmRwCode_1.Location = New System.Drawing.Point(12, 192)
        Me.txtSmRwCode_1.Name = "txtSmRwCode_1"
        Me.txtSmRwCode_1.Size = New System.Drawing.Size(160, 21)
        Me.txtSmRwCode_1.TabIndex = 22
        Me.txtSmRwCode_1.Tag = "1"
        '
        'txtSmRwCode_2
        '
        Me.txtSmRwCode_2.Location = New System.Drawing.Point(342, 192)
        Me.txtSmRwCode_2.Name = "txtSmRwCode_2"
        Me.txtSmRwCode_2.Size = New System.Drawing.Size(160, 21)
        Me.txtSmRwCode_2.TabIndex = 23
        Me.txtSmRwCode_2.Tag = "2"
        '
        'lblSmRwCode_10
        '
        Me.lblSmRwCode_10.Location = New System.Drawing.Point(12, 225)
        Me.lblSmRwCode_10.Name = "lblSmRwCode_10"
        Me.lblSmRwCode_10.Size = New System.Drawing.Size(310, 20)
        Me.lblSmRwCode_10.TabIndex = 24
        Me.lblSmRwCode_10.Tag = "10"
        Me.lblSmRwCode_10.Text = "lblSmRwCode_10"
        '
        'lblSmRwCode_11
        '
        Me.lblSmRwCode_11.Location = New System.Drawing.Point(342, 225)
        Me.lblSmRwCode_11.Name = "lblSmRwCode_11"
        Me.lblSmRwCode_11.Size = New System.Drawing.Size(310, 20)
        Me.lblSmRwCode_11.TabIndex = 25
        Me.lblSmRwCode_11.Tag = "11"
        Me.lblSmRwCode_11.Text = "lblSmRwCode_11"
        '
        'lblSmRwCode_12
        '
        Me.lblSmRwCode_12.Location = New System.Drawing.Point(12, 255)
        Me.lblSmRwCode_12.Name = "lblSmRwCode_12"
        Me.lblSmRwCode_12.Size = New System.Drawing.Size(310, 20)
        Me.lblSmRwCode_12.TabIndex = 26
        Me.lblSmRwCode_12.Tag = "12"
        Me.lblSmRwCode_12.Text = "lblSmRwCode_12"
        '
        'lblSmRwCode_900
        '
        Me.lblSmRwCode_900.Location = New System.Drawing.Point(342, 255)
        Me.lblSmRwCode_900.Name = "lblSmRwCode_900"
        Me.lblSmRwCode_900.Size = New System.Drawing.Size(310, 20)
        Me.lblSmRwCode_900.TabIndex = 27
        Me.lblSmRwCode_900.Tag = "900"
        Me.lblSmRwCode_900.Text = "lblSmRwCode_900"
        '
        'chkSmRwCode_0
        '
        Me.chkSmRwCode_0.Location = New System.Drawing.Point(12, 285)
        Me.chkSmRwCode_0.Name = "chkSmRwCode_0"
        Me.chkSmRwCode_0.Size = New System.Drawing.Size(310, 20)
        Me.chkSmRwCode_0.TabIndex = 28
        Me.chkSmRwCode_0.Tag = "0"
        Me.chkSmRwCode_0.Text = "chkSmRwCode_0"
        Me.chkSmRwCode_0.UseVisualStyleBackColor = True
        '
        'chkSmRwCode_1
        '
        Me.chkSmRwCode_1.Location = New System.Drawing.Point(342, 285)
        Me.chkSmRwCode_1.Name = "chkSmRwCode_1"
        Me.chkSmRwCode_1.Size = New System.Drawing.Size(310, 20)
        Me.chkSmRwCode_1.TabIndex = 29
        Me.chkSmRwCode_1.Tag = "1"
        Me.chkSmRwCode_1.Text = "chkSmRwCode_1"
        Me.chkSmRwCode_1.UseVisualStyleBackColor = True
        '
        'chkSmRwCode_2
        '
        Me.chkSmRwCode_2.Location = New System.Drawing.Point(12, 315)
        Me.chkSmRwCode_2.Name = "chkSmRwCode_2"
        Me.chkSmRwCode_2.Size = New System.Drawing.Size(310, 20)
        Me.chkSmRwCode_2.TabIndex = 30
        Me.chkSmRwCode_2.Tag = "2"
        Me.chkSmRwCode_2.Text = "chkSmRwCode_2"
        Me.chkSmRwCode_2.UseVisualStyleBackColor = True
        '
        'grbSmConfig_0
        '
        Me.grbSmConfig_0.Location = New System.Drawing.Point(12, 348)
        Me.grbSmConfig_0.Name = "grbSmConfig_0"
        Me.grbSmConfig_0.Size = New System.Drawing.Size(320, 50)
        Me.grbSmConfig_0.TabIndex = 31
        Me.grbSmConfig_0.TabStop = False
        Me.grbSmConfig_0.Tag = "0"
        Me.grbSmConfig_0.Text = "grbSmConfig_0"
        '
        'grbSmConfig_2
        '
        Me.grbSmConfig_2.Location = New System.Drawing.Point(344, 348)
        Me.grbSmConfig_2.Name = "grbSmConfig_2"
        Me.grbSmConfig_2.Size = New System.Drawing.Size(320, 50)
        Me.grbSmConfig_2.TabIndex = 32
        Me.grbSmConfig_2.TabStop = False
        Me.grbSmConfig_2.Tag = "2"
        Me.grbSmConfig_2.Text = "grbSmConfig_2"
        '
        'grbSmConfig_3
        '
        Me.grbSmConfig_3.Location = New System.Drawing.Point(12, 406)
        Me.grbSmConfig_3.Name = "grbSmConfig_3"
        Me.grbSmConfig_3.Size = New System.Drawing.Size(320, 50)
        Me.grbSmConfig_3.TabIndex = 33
        Me.grbSmConfig_3.TabStop = False
        Me.grbSmConfig_3.Tag = "3"
        Me.grbSmConfig_3.Text = "grbSmConfig_3"
        '
        'grbSmConfig_4
        '
        Me.grbSmConfig_4.Location = New System.Drawing.Point(344, 406)
        Me.grbSmConfig_4.Name = "grbSmConfig_4"
        Me.grbSmConfig_4.Size = New System.Drawing.Size(320, 50)
        Me.grbSmConfig_4.TabIndex = 34
        Me.grbSmConfig_4.TabStop = False
        Me.grbSmConfig_4.Tag = "4"
        Me.grbSmConfig_4.Text = "grbSmConfig_4"
        '
        'frmSmRwCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(676, 470)
        Me.Controls.Add(Me.grbSmConfig_4)
        Me.Controls.Add(Me.grbSmConfig_3)
        Me.Controls.Add(Me.grbSmConfig_2)
        Me.Controls.Add(Me.grbSmConfig_0)
        Me.Controls.Add(Me.chkSmRwCode_2)
        Me.Controls.Add(Me.chkSmRwCode_1)
        Me.Controls.Add(Me.chkSmRwCode_0)
        Me.Controls.Add(Me.lblSmRwCode_900)
        Me.Controls.Add(Me.lblSmRwCode_12)
        Me.Controls.Add(Me.lblSmRwCode_11)
        Me.Controls.Add(Me.lblSmRwCode_10)
        Me.Controls.Add(Me.txtSmRwCode_2)
        Me.Controls.Add(Me.txtSmRwCode_1)
        Me.Controls.Add(Me.txtSmRwCode_0)
        Me.Controls.Add(Me.cboDealerPsd)
        Me.Controls.Add(Me.txtSmRwCode_9)
        Me.Controls.Add(Me.lblSmRwCode_9)
        Me.Controls.Add(Me.txtSmRwCode_8)
        Me.Controls.Add(Me.lblSmRwCode_8)
        Me.Controls.Add(Me.txtSmRwCode_7)
        Me.Controls.Add(Me.lblSmRwCode_7)
        Me.Controls.Add(Me.txtSmRwCode_6)
        Me.Controls.Add(Me.lblSmRwCode_6)
        Me.Controls.Add(Me.txtSmRwCode_5)
        Me.Controls.Add(Me.lblSmRwCode_5)
        Me.Controls.Add(Me.txtSmRwCode_4)
        Me.Controls.Add(Me.lblSmRwCode_4)
        Me.Controls.Add(Me.txtSmRwCode_3)
        Me.Controls.Add(Me.lblSmRwCode_3)
        Me.Controls.Add(Me.cboSmRwCode_2)
        Me.Controls.Add(Me.lblSmRwCode_2)
        Me.Controls.Add(Me.cboSmRwCode_1)
        Me.Controls.Add(Me.lblSmRwCode_1)
        Me.Controls.Add(Me.cboSmRwCode_0)
        Me.Controls.Add(Me.lblSmRwCode_0)
        Me.Name = "frmSmRwCode"
        Me.Text = "frmSmRwCode"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSmRwCode_0 As System.Windows.Forms.Label
    Friend WithEvents cboSmRwCode_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmRwCode_1 As System.Windows.Forms.Label
    Friend WithEvents cboSmRwCode_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmRwCode_2 As System.Windows.Forms.Label
    Friend WithEvents cboSmRwCode_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmRwCode_3 As System.Windows.Forms.Label
    Friend WithEvents txtSmRwCode_3 As System.Windows.Forms.TextBox
    Friend WithEvents lblSmRwCode_4 As System.Windows.Forms.Label
    Friend WithEvents txtSmRwCode_4 As System.Windows.Forms.TextBox
    Friend WithEvents lblSmRwCode_5 As System.Windows.Forms.Label
    Friend WithEvents txtSmRwCode_5 As System.Windows.Forms.TextBox
    Friend WithEvents lblSmRwCode_6 As System.Windows.Forms.Label
    Friend WithEvents txtSmRwCode_6 As System.Windows.Forms.TextBox
    Friend WithEvents lblSmRwCode_7 As System.Windows.Forms.Label
    Friend WithEvents txtSmRwCode_7 As System.Windows.Forms.TextBox
    Friend WithEvents lblSmRwCode_8 As System.Windows.Forms.Label
    Friend WithEvents txtSmRwCode_8 As System.Windows.Forms.TextBox
    Friend WithEvents lblSmRwCode_9 As System.Windows.Forms.Label
    Friend WithEvents txtSmRwCode_9 As System.Windows.Forms.TextBox
    Friend WithEvents cboDealerPsd As System.Windows.Forms.ComboBox
    Friend WithEvents txtSmRwCode_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtSmRwCode_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSmRwCode_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSmRwCode_10 As System.Windows.Forms.Label
    Friend WithEvents lblSmRwCode_11 As System.Windows.Forms.Label
    Friend WithEvents lblSmRwCode_12 As System.Windows.Forms.Label
    Friend WithEvents lblSmRwCode_900 As System.Windows.Forms.Label
    Friend WithEvents chkSmRwCode_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmRwCode_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmRwCode_2 As System.Windows.Forms.CheckBox
    Friend WithEvents grbSmConfig_0 As System.Windows.Forms.GroupBox
    Friend WithEvents grbSmConfig_2 As System.Windows.Forms.GroupBox
    Friend WithEvents grbSmConfig_3 As System.Windows.Forms.GroupBox
    Friend WithEvents grbSmConfig_4 As System.Windows.Forms.GroupBox
End Class
