Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'cboAdjPara_H191
        '
        Me.cboAdjPara_H191.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H191.Location = New System.Drawing.Point(260, 57)
        Me.cboAdjPara_H191.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H191.Name = "cboAdjPara_H191"
        Me.cboAdjPara_H191.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H191.TabIndex = 147
        Me.cboAdjPara_H191.Tag = "&H191"
        '
        'grbAdjPara_1
        '
        Me.grbAdjPara_1.Controls.Add(Me.Label225)
        Me.grbAdjPara_1.Controls.Add(Me.Label224)
        Me.grbAdjPara_1.Controls.Add(Me.Label223)
        Me.grbAdjPara_1.Controls.Add(Me.Label222)
        Me.grbAdjPara_1.Controls.Add(Me.Label221)
        Me.grbAdjPara_1.Controls.Add(Me.Label210)
        Me.grbAdjPara_1.Controls.Add(Me.Label209)
        Me.grbAdjPara_1.Controls.Add(Me.Label198)
        Me.grbAdjPara_1.Controls.Add(Me.Label197)
        Me.grbAdjPara_1.Controls.Add(Me.Label182)
        Me.grbAdjPara_1.Controls.Add(Me.Label181)
        Me.grbAdjPara_1.Controls.Add(Me.btnAdjPara_1)
        Me.grbAdjPara_1.Controls.Add(Me.cboAdjPara_H18A)
        Me.grbAdjPara_1.Controls.Add(Me.cboAdjPara_H180)
        Me.grbAdjPara_1.Controls.Add(Me.lblAdjPara_22)
        Me.grbAdjPara_1.Controls.Add(Me.cboAdjPara_H181)
        Me.grbAdjPara_1.Controls.Add(Me.cboAdjPara_H182)
        Me.grbAdjPara_1.Controls.Add(Me.cboAdjPara_H183)
        Me.grbAdjPara_1.Controls.Add(Me.cboAdjPara_H184)
        Me.grbAdjPara_1.Controls.Add(Me.cboAdjPara_H185)
        Me.grbAdjPara_1.Controls.Add(Me.cboAdjPara_H186)
        Me.grbAdjPara_1.Controls.Add(Me.cboAdjPara_H187)
        Me.grbAdjPara_1.Controls.Add(Me.cboAdjPara_H188)
        Me.grbAdjPara_1.Controls.Add(Me.cboAdjPara_H189)
        Me.grbAdjPara_1.Location = New System.Drawing.Point(12, 22)
        Me.grbAdjPara_1.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_1.Name = "grbAdjPara_1"
        Me.grbAdjPara_1.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_1.Size = New System.Drawing.Size(1012, 105)
        Me.grbAdjPara_1.TabIndex = 0
        Me.grbAdjPara_1.TabStop = False
        Me.grbAdjPara_1.Text = "声控VOX"
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.Location = New System.Drawing.Point(858, 26)
        Me.Label225.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(26, 18)
        Me.Label225.TabIndex = 168
        Me.Label225.Text = "10"
        Me.Label225.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label224
        '
        Me.Label224.AutoSize = True
        Me.Label224.Location = New System.Drawing.Point(784, 26)
        Me.Label224.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(17, 18)
        Me.Label224.TabIndex = 167
        Me.Label224.Text = "9"
        Me.Label224.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Location = New System.Drawing.Point(712, 26)
        Me.Label223.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(17, 18)
        Me.Label223.TabIndex = 166
        Me.Label223.Text = "8"
        Me.Label223.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Location = New System.Drawing.Point(640, 26)
        Me.Label222.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(17, 18)
        Me.Label222.TabIndex = 165
        Me.Label222.Text = "7"
        Me.Label222.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.Location = New System.Drawing.Point(568, 26)
        Me.Label221.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(17, 18)
        Me.Label221.TabIndex = 164
        Me.Label221.Text = "6"
        Me.Label221.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.Location = New System.Drawing.Point(496, 26)
        Me.Label210.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(17, 18)
        Me.Label210.TabIndex = 163
        Me.Label210.Text = "5"
        Me.Label210.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.Location = New System.Drawing.Point(424, 26)
        Me.Label209.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(17, 18)
        Me.Label209.TabIndex = 162
        Me.Label209.Text = "4"
        Me.Label209.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(352, 26)
        Me.Label198.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(17, 18)
        Me.Label198.TabIndex = 161
        Me.Label198.Text = "3"
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Location = New System.Drawing.Point(280, 26)
        Me.Label197.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(17, 18)
        Me.Label197.TabIndex = 160
        Me.Label197.Text = "2"
        Me.Label197.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(208, 26)
        Me.Label182.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(17, 18)
        Me.Label182.TabIndex = 159
        Me.Label182.Text = "1"
        Me.Label182.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(136, 26)
        Me.Label181.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(17, 18)
        Me.Label181.TabIndex = 158
        Me.Label181.Text = "0"
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAdjPara_1
        '
        Me.btnAdjPara_1.Location = New System.Drawing.Point(922, 54)
        Me.btnAdjPara_1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdjPara_1.Name = "btnAdjPara_1"
        Me.btnAdjPara_1.Size = New System.Drawing.Size(74, 33)
        Me.btnAdjPara_1.TabIndex = 157
        Me.btnAdjPara_1.Tag = "1"
        Me.btnAdjPara_1.Text = "默认"
        Me.btnAdjPara_1.UseVisualStyleBackColor = True
        '
        'cboAdjPara_H18A
        '
        Me.cboAdjPara_H18A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H18A.FormattingEnabled = True
        Me.cboAdjPara_H18A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H18A.Location = New System.Drawing.Point(837, 57)
        Me.cboAdjPara_H18A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H18A.Name = "cboAdjPara_H18A"
        Me.cboAdjPara_H18A.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H18A.TabIndex = 156
        Me.cboAdjPara_H18A.Tag = "&H18A"
        '
        'cboAdjPara_H180
        '
        Me.cboAdjPara_H180.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H180.FormattingEnabled = True
        Me.cboAdjPara_H180.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H180.Location = New System.Drawing.Point(116, 57)
        Me.cboAdjPara_H180.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H180.Name = "cboAdjPara_H180"
        Me.cboAdjPara_H180.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H180.TabIndex = 146
        Me.cboAdjPara_H180.Tag = "&H180"
        '
        'lblAdjPara_22
        '
        Me.lblAdjPara_22.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_22.Location = New System.Drawing.Point(27, 60)
        Me.lblAdjPara_22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_22.Name = "lblAdjPara_22"
        Me.lblAdjPara_22.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_22.TabIndex = 145
        Me.lblAdjPara_22.Tag = "4"
        Me.lblAdjPara_22.Text = "声控VOX比较电压"
        Me.lblAdjPara_22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H181
        '
        Me.cboAdjPara_H181.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H181.FormattingEnabled = True
        Me.cboAdjPara_H181.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H181.Location = New System.Drawing.Point(188, 57)
        Me.cboAdjPara_H181.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H181.Name = "cboAdjPara_H181"
        Me.cboAdjPara_H181.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H181.TabIndex = 147
        Me.cboAdjPara_H181.Tag = "&H181"
        '
        'cboAdjPara_H182
        '
        Me.cboAdjPara_H182.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H182.FormattingEnabled = True
        Me.cboAdjPara_H182.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H182.Location = New System.Drawing.Point(260, 57)
        Me.cboAdjPara_H182.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H182.Name = "cboAdjPara_H182"
        Me.cboAdjPara_H182.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H182.TabIndex = 148
        Me.cboAdjPara_H182.Tag = "&H182"
        '
        'cboAdjPara_H183
        '
        Me.cboAdjPara_H183.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H183.FormattingEnabled = True
        Me.cboAdjPara_H183.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H183.Location = New System.Drawing.Point(332, 57)
        Me.cboAdjPara_H183.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H183.Name = "cboAdjPara_H183"
        Me.cboAdjPara_H183.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H183.TabIndex = 149
        Me.cboAdjPara_H183.Tag = "&H183"
        '
        'cboAdjPara_H184
        '
        Me.cboAdjPara_H184.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H184.FormattingEnabled = True
        Me.cboAdjPara_H184.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H184.Location = New System.Drawing.Point(404, 57)
        Me.cboAdjPara_H184.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H184.Name = "cboAdjPara_H184"
        Me.cboAdjPara_H184.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H184.TabIndex = 150
        Me.cboAdjPara_H184.Tag = "&H184"
        '
        'cboAdjPara_H185
        '
        Me.cboAdjPara_H185.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H185.FormattingEnabled = True
    End Sub

End Class
