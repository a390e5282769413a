Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        '
        'cboAdjPara_H147
        '
        Me.cboAdjPara_H147.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H147.Location = New System.Drawing.Point(9, 30)
        Me.cboAdjPara_H147.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H147.Name = "cboAdjPara_H147"
        Me.cboAdjPara_H147.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H147.TabIndex = 387
        Me.cboAdjPara_H147.Tag = "&H147"
        Me.cboAdjPara_H147.Visible = False
        '
        'cboAdjPara_H196
        '
        Me.cboAdjPara_H196.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H196.FormattingEnabled = True
        Me.cboAdjPara_H196.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H196.Location = New System.Drawing.Point(239, 92)
        Me.cboAdjPara_H196.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H196.Name = "cboAdjPara_H196"
        Me.cboAdjPara_H196.Size = New System.Drawing.Size(129, 26)
        Me.cboAdjPara_H196.TabIndex = 357
        Me.cboAdjPara_H196.Tag = "&H196"
        '
        'lblAdjPara_39
        '
        Me.lblAdjPara_39.ForeColor = System.Drawing.Color.Black
        Me.lblAdjPara_39.Location = New System.Drawing.Point(2, 94)
        Me.lblAdjPara_39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_39.Name = "lblAdjPara_39"
        Me.lblAdjPara_39.Size = New System.Drawing.Size(235, 24)
        Me.lblAdjPara_39.TabIndex = 358
        Me.lblAdjPara_39.Tag = "3"
        Me.lblAdjPara_39.Text = "DTMF/两音的发码音量"
        Me.lblAdjPara_39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H149
        '
        Me.cboAdjPara_H149.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H149.Enabled = False
        Me.cboAdjPara_H149.FormattingEnabled = True
        Me.cboAdjPara_H149.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H149.Location = New System.Drawing.Point(9, 60)
        Me.cboAdjPara_H149.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H149.Name = "cboAdjPara_H149"
        Me.cboAdjPara_H149.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H149.TabIndex = 359
        Me.cboAdjPara_H149.Tag = "&H149"
        Me.cboAdjPara_H149.Visible = False
        '
        'Label277
        '
        Me.Label277.ForeColor = System.Drawing.Color.Black
        Me.Label277.Location = New System.Drawing.Point(231, 22)
        Me.Label277.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(74, 24)
        Me.Label277.TabIndex = 355
        Me.Label277.Tag = "3"
        Me.Label277.Text = "Narrow"
        Me.Label277.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label278
        '
        Me.Label278.ForeColor = System.Drawing.Color.Black
        Me.Label278.Location = New System.Drawing.Point(305, 22)
        Me.Label278.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(74, 24)
        Me.Label278.TabIndex = 356
        Me.Label278.Tag = "3"
        Me.Label278.Text = "Wide"
        Me.Label278.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H146
        '
        Me.cboAdjPara_H146.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H146.FormattingEnabled = True
        Me.cboAdjPara_H146.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cboAdjPara_H146.Location = New System.Drawing.Point(240, 51)
        Me.cboAdjPara_H146.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H146.Name = "cboAdjPara_H146"
        Me.cboAdjPara_H146.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H146.TabIndex = 349
        Me.cboAdjPara_H146.Tag = "&H146"
        '
        'cboAdjPara_H148
        '
        Me.cboAdjPara_H148.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H148.FormattingEnabled = True
        Me.cboAdjPara_H148.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cboAdjPara_H148.Location = New System.Drawing.Point(308, 51)
        Me.cboAdjPara_H148.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H148.Name = "cboAdjPara_H148"
        Me.cboAdjPara_H148.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H148.TabIndex = 351
        Me.cboAdjPara_H148.Tag = "&H148"
        '
        'lblAdjPara_38
        '
        Me.lblAdjPara_38.ForeColor = System.Drawing.Color.Black
        Me.lblAdjPara_38.Location = New System.Drawing.Point(2, 54)
        Me.lblAdjPara_38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_38.Name = "lblAdjPara_38"
        Me.lblAdjPara_38.Size = New System.Drawing.Size(235, 24)
        Me.lblAdjPara_38.TabIndex = 350
        Me.lblAdjPara_38.Tag = "3"
        Me.lblAdjPara_38.Text = "44H[数字声音增益]"
        Me.lblAdjPara_38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.Label271)
        Me.GroupBox27.Controls.Add(Me.Label273)
        Me.GroupBox27.Controls.Add(Me.Label274)
        Me.GroupBox27.Controls.Add(Me.cboAdjPara_H145)
        Me.GroupBox27.Controls.Add(Me.Label275)
        Me.GroupBox27.Controls.Add(Me.cboAdjPara_H144)
        Me.GroupBox27.Controls.Add(Me.cboAdjPara_H142)
        Me.GroupBox27.Controls.Add(Me.cboAdjPara_H143)
        Me.GroupBox27.Controls.Add(Me.Label276)
        Me.GroupBox27.Location = New System.Drawing.Point(4, 137)
        Me.GroupBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox27.Size = New System.Drawing.Size(377, 75)
        Me.GroupBox27.TabIndex = 1
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Voice Gain"
        '
        'Label271
        '
        Me.Label271.ForeColor = System.Drawing.Color.Black
        Me.Label271.Location = New System.Drawing.Point(250, 16)
        Me.Label271.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(58, 24)
        Me.Label271.TabIndex = 350
        Me.Label271.Tag = "3"
        Me.Label271.Text = "Wid_R"
        Me.Label271.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label273
        '
        Me.Label273.ForeColor = System.Drawing.Color.Black
        Me.Label273.Location = New System.Drawing.Point(120, 16)
        Me.Label273.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(57, 24)
        Me.Label273.TabIndex = 347
        Me.Label273.Tag = "3"
        Me.Label273.Text = "Nar_R"
        Me.Label273.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label274
        '
        Me.Label274.ForeColor = System.Drawing.Color.Black
        Me.Label274.Location = New System.Drawing.Point(316, 16)
        Me.Label274.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(60, 24)
        Me.Label274.TabIndex = 349
        Me.Label274.Tag = "3"
        Me.Label274.Text = "Wid_T"
        Me.Label274.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H145
        '
        Me.cboAdjPara_H145.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H145.FormattingEnabled = True
        Me.cboAdjPara_H145.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H145.Location = New System.Drawing.Point(312, 44)
        Me.cboAdjPara_H145.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H145.Name = "cboAdjPara_H145"
        Me.cboAdjPara_H145.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H145.TabIndex = 341
        Me.cboAdjPara_H145.Tag = "&H145"
        '
        'Label275
        '
        Me.Label275.ForeColor = System.Drawing.Color.Black
        Me.Label275.Location = New System.Drawing.Point(186, 16)
        Me.Label275.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(58, 24)
        Me.Label275.TabIndex = 348
        Me.Label275.Tag = "3"
        Me.Label275.Text = "Nar_T"
        Me.Label275.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H144
        '
        Me.cboAdjPara_H144.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H144.FormattingEnabled = True
        Me.cboAdjPara_H144.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H144.Location = New System.Drawing.Point(246, 44)
        Me.cboAdjPara_H144.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H144.Name = "cboAdjPara_H144"
        Me.cboAdjPara_H144.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H144.TabIndex = 340
        Me.cboAdjPara_H144.Tag = "&H144"
        '
        'cboAdjPara_H142
        '
        Me.cboAdjPara_H142.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H142.FormattingEnabled = True
        Me.cboAdjPara_H142.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H142.Location = New System.Drawing.Point(116, 44)
        Me.cboAdjPara_H142.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H142.Name = "cboAdjPara_H142"
        Me.cboAdjPara_H142.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H142.TabIndex = 337
        Me.cboAdjPara_H142.Tag = "&H142"
        '
        'cboAdjPara_H143
        '
        Me.cboAdjPara_H143.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H143.FormattingEnabled = True
        Me.cboAdjPara_H143.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H143.Location = New System.Drawing.Point(181, 44)
        Me.cboAdjPara_H143.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H143.Name = "cboAdjPara_H143"
        Me.cboAdjPara_H143.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H143.TabIndex = 339
        Me.cboAdjPara_H143.Tag = "&H143"
        '
        'Label276
        '
        Me.Label276.ForeColor = System.Drawing.Color.Black
        Me.Label276.Location = New System.Drawing.Point(2, 48)
        Me.Label276.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(111, 24)
        Me.Label276.TabIndex = 338
        Me.Label276.Tag = "3"
        Me.Label276.Text = "41H"
        Me.Label276.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.cboAdjPara_H13E)
        Me.GroupBox26.Controls.Add(Me.Label265)
        Me.GroupBox26.Controls.Add(Me.Label266)
        Me.GroupBox26.Controls.Add(Me.Label267)
        Me.GroupBox26.Controls.Add(Me.Label268)
        Me.GroupBox26.Controls.Add(Me.cboAdjPara_H13D)
        Me.GroupBox26.Controls.Add(Me.cboAdjPara_H13F)
        Me.GroupBox26.Controls.Add(Me.Label269)
        Me.GroupBox26.Controls.Add(Me.cboAdjPara_H13C)
        Me.GroupBox26.Controls.Add(Me.cboAdjPara_H140)
        Me.GroupBox26.Controls.Add(Me.cboAdjPara_H13A)
        Me.GroupBox26.Controls.Add(Me.cboAdjPara_H13B)
        Me.GroupBox26.Controls.Add(Me.Label270)
        Me.GroupBox26.Controls.Add(Me.cboAdjPara_H141)
        Me.GroupBox26.Location = New System.Drawing.Point(4, 24)
        Me.GroupBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox26.Size = New System.Drawing.Size(381, 107)
        Me.GroupBox26.TabIndex = 0
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Rx Voice Resp"
        '
        'cboAdjPara_H13E
        '
        Me.cboAdjPara_H13E.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H13E.FormattingEnabled = True
        Me.cboAdjPara_H13E.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H13E.Location = New System.Drawing.Point(116, 75)
        Me.cboAdjPara_H13E.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H13E.Name = "cboAdjPara_H13E"
        Me.cboAdjPara_H13E.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H13E.TabIndex = 342
        Me.cboAdjPara_H13E.Tag = "&H13E"
        '
        'Label265
        '
        Me.Label265.ForeColor = System.Drawing.Color.Black
        Me.Label265.Location = New System.Drawing.Point(251, 14)
        Me.Label265.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(60, 24)
        Me.Label265.TabIndex = 350
        Me.Label265.Tag = "3"
        Me.Label265.Text = "Wid_H"
        Me.Label265.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label266
        '
        Me.Label266.ForeColor = System.Drawing.Color.Black
        Me.Label266.Location = New System.Drawing.Point(2, 77)
        Me.Label266.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(111, 24)
        Me.Label266.TabIndex = 343
        Me.Label266.Tag = "3"
        Me.Label266.Text = "43H[Resp]"
        Me.Label266.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label267
        '
        Me.Label267.ForeColor = System.Drawing.Color.Black
        Me.Label267.Location = New System.Drawing.Point(117, 14)
        Me.Label267.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(60, 24)
        Me.Label267.TabIndex = 347
        Me.Label267.Tag = "3"
        Me.Label267.Text = "Nar_H"
        Me.Label267.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label268
        '
        Me.Label268.ForeColor = System.Drawing.Color.Black
        Me.Label268.Location = New System.Drawing.Point(318, 14)
        Me.Label268.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(57, 24)
        Me.Label268.TabIndex = 349
        Me.Label268.Tag = "3"
        Me.Label268.Text = "Wid_L"
        Me.Label268.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    End Sub

End Class
