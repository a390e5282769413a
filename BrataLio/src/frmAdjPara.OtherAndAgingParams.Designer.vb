Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'cboAdjPara_H19F
        '
        Me.cboAdjPara_H19F.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H19F.Location = New System.Drawing.Point(716, 196)
        Me.cboAdjPara_H19F.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H19F.Name = "cboAdjPara_H19F"
        Me.cboAdjPara_H19F.Size = New System.Drawing.Size(211, 26)
        Me.cboAdjPara_H19F.TabIndex = 168
        Me.cboAdjPara_H19F.Tag = "&H19F"
        Me.cboAdjPara_H19F.Visible = False
        '
        'lblAdjPara_35
        '
        Me.lblAdjPara_35.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_35.Location = New System.Drawing.Point(537, 118)
        Me.lblAdjPara_35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_35.Name = "lblAdjPara_35"
        Me.lblAdjPara_35.Size = New System.Drawing.Size(172, 24)
        Me.lblAdjPara_35.TabIndex = 165
        Me.lblAdjPara_35.Tag = "4"
        Me.lblAdjPara_35.Text = "混合模拟时间[80]"
        Me.lblAdjPara_35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAdjPara_35.Visible = False
        '
        'cboAdjPara_H19D
        '
        Me.cboAdjPara_H19D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H19D.FormattingEnabled = True
        Me.cboAdjPara_H19D.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H19D.Location = New System.Drawing.Point(716, 116)
        Me.cboAdjPara_H19D.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H19D.Name = "cboAdjPara_H19D"
        Me.cboAdjPara_H19D.Size = New System.Drawing.Size(211, 26)
        Me.cboAdjPara_H19D.TabIndex = 166
        Me.cboAdjPara_H19D.Tag = "&H19D"
        Me.cboAdjPara_H19D.Visible = False
        '
        'lblAdjPara_34
        '
        Me.lblAdjPara_34.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_34.Location = New System.Drawing.Point(537, 80)
        Me.lblAdjPara_34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_34.Name = "lblAdjPara_34"
        Me.lblAdjPara_34.Size = New System.Drawing.Size(172, 24)
        Me.lblAdjPara_34.TabIndex = 163
        Me.lblAdjPara_34.Tag = "4"
        Me.lblAdjPara_34.Text = "混合模拟时间[80]"
        Me.lblAdjPara_34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAdjPara_34.Visible = False
        '
        'cboAdjPara_H19C
        '
        Me.cboAdjPara_H19C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H19C.FormattingEnabled = True
        Me.cboAdjPara_H19C.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H19C.Location = New System.Drawing.Point(716, 76)
        Me.cboAdjPara_H19C.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H19C.Name = "cboAdjPara_H19C"
        Me.cboAdjPara_H19C.Size = New System.Drawing.Size(211, 26)
        Me.cboAdjPara_H19C.TabIndex = 164
        Me.cboAdjPara_H19C.Tag = "&H19C"
        Me.cboAdjPara_H19C.Visible = False
        '
        'lblAdjPara_33
        '
        Me.lblAdjPara_33.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_33.Location = New System.Drawing.Point(537, 40)
        Me.lblAdjPara_33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_33.Name = "lblAdjPara_33"
        Me.lblAdjPara_33.Size = New System.Drawing.Size(172, 24)
        Me.lblAdjPara_33.TabIndex = 161
        Me.lblAdjPara_33.Tag = "4"
        Me.lblAdjPara_33.Text = "混合模拟时间[80]"
        Me.lblAdjPara_33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAdjPara_33.Visible = False
        '
        'cboAdjPara_H19B
        '
        Me.cboAdjPara_H19B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H19B.FormattingEnabled = True
        Me.cboAdjPara_H19B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H19B.Location = New System.Drawing.Point(716, 38)
        Me.cboAdjPara_H19B.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H19B.Name = "cboAdjPara_H19B"
        Me.cboAdjPara_H19B.Size = New System.Drawing.Size(211, 26)
        Me.cboAdjPara_H19B.TabIndex = 162
        Me.cboAdjPara_H19B.Tag = "&H19B"
        Me.cboAdjPara_H19B.Visible = False
        '
        'lblAdjPara_32
        '
        Me.lblAdjPara_32.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_32.Location = New System.Drawing.Point(9, 274)
        Me.lblAdjPara_32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_32.Name = "lblAdjPara_32"
        Me.lblAdjPara_32.Size = New System.Drawing.Size(267, 24)
        Me.lblAdjPara_32.TabIndex = 159
        Me.lblAdjPara_32.Tag = "4"
        Me.lblAdjPara_32.Text = "遥弊(禁接收发射)只是禁发"
        Me.lblAdjPara_32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H19A
        '
        Me.cboAdjPara_H19A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H19A.FormattingEnabled = True
        Me.cboAdjPara_H19A.Items.AddRange(New Object() {"No", "Yes"})
        Me.cboAdjPara_H19A.Location = New System.Drawing.Point(285, 272)
        Me.cboAdjPara_H19A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H19A.Name = "cboAdjPara_H19A"
        Me.cboAdjPara_H19A.Size = New System.Drawing.Size(211, 26)
        Me.cboAdjPara_H19A.TabIndex = 160
        Me.cboAdjPara_H19A.Tag = "&H19A"
        '
        'lblAdjPara_31
        '
        Me.lblAdjPara_31.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_31.Location = New System.Drawing.Point(9, 236)
        Me.lblAdjPara_31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_31.Name = "lblAdjPara_31"
        Me.lblAdjPara_31.Size = New System.Drawing.Size(267, 24)
        Me.lblAdjPara_31.TabIndex = 157
        Me.lblAdjPara_31.Tag = "4"
        Me.lblAdjPara_31.Text = "发射时禁止检测电压"
        Me.lblAdjPara_31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H199
        '
        Me.cboAdjPara_H199.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H199.FormattingEnabled = True
        Me.cboAdjPara_H199.Items.AddRange(New Object() {"No", "Yes"})
        Me.cboAdjPara_H199.Location = New System.Drawing.Point(285, 232)
        Me.cboAdjPara_H199.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H199.Name = "cboAdjPara_H199"
        Me.cboAdjPara_H199.Size = New System.Drawing.Size(211, 26)
        Me.cboAdjPara_H199.TabIndex = 158
        Me.cboAdjPara_H199.Tag = "&H199"
        '
        'lblAdjPara_30
        '
        Me.lblAdjPara_30.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_30.Location = New System.Drawing.Point(9, 196)
        Me.lblAdjPara_30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_30.Name = "lblAdjPara_30"
        Me.lblAdjPara_30.Size = New System.Drawing.Size(267, 24)
        Me.lblAdjPara_30.TabIndex = 155
        Me.lblAdjPara_30.Tag = "4"
        Me.lblAdjPara_30.Text = "语音片种类"
        Me.lblAdjPara_30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H198
        '
        Me.cboAdjPara_H198.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H198.FormattingEnabled = True
        Me.cboAdjPara_H198.Items.AddRange(New Object() {"[0] -- AF152-Female", "[1] -- ", "[2] -- ", "[3] -- "})
        Me.cboAdjPara_H198.Location = New System.Drawing.Point(285, 194)
        Me.cboAdjPara_H198.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H198.Name = "cboAdjPara_H198"
        Me.cboAdjPara_H198.Size = New System.Drawing.Size(211, 26)
        Me.cboAdjPara_H198.TabIndex = 156
        Me.cboAdjPara_H198.Tag = "&H198"
        '
        'lblAdjPara_29
        '
        Me.lblAdjPara_29.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_29.Location = New System.Drawing.Point(9, 158)
        Me.lblAdjPara_29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_29.Name = "lblAdjPara_29"
        Me.lblAdjPara_29.Size = New System.Drawing.Size(267, 24)
        Me.lblAdjPara_29.TabIndex = 153
        Me.lblAdjPara_29.Tag = "4"
        Me.lblAdjPara_29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAdjPara_29.Visible = False
        '
        'cboAdjPara_H197
        '
        Me.cboAdjPara_H197.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H197.FormattingEnabled = True
        Me.cboAdjPara_H197.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H197.Location = New System.Drawing.Point(285, 154)
        Me.cboAdjPara_H197.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H197.Name = "cboAdjPara_H197"
        Me.cboAdjPara_H197.Size = New System.Drawing.Size(211, 26)
        Me.cboAdjPara_H197.TabIndex = 154
        Me.cboAdjPara_H197.Tag = "&H197"
        Me.cboAdjPara_H197.Visible = False
        '
        'lblAdjPara_28
        '
        Me.lblAdjPara_28.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_28.Location = New System.Drawing.Point(9, 118)
        Me.lblAdjPara_28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_28.Name = "lblAdjPara_28"
        Me.lblAdjPara_28.Size = New System.Drawing.Size(267, 24)
        Me.lblAdjPara_28.TabIndex = 151
        Me.lblAdjPara_28.Tag = "4"
        Me.lblAdjPara_28.Text = "收音机工作频率"
        Me.lblAdjPara_28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H195
        '
        Me.cboAdjPara_H195.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H195.FormattingEnabled = True
        Me.cboAdjPara_H195.Items.AddRange(New Object() {"13M/26M", "32.768KHz"})
        Me.cboAdjPara_H195.Location = New System.Drawing.Point(285, 116)
        Me.cboAdjPara_H195.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H195.Name = "cboAdjPara_H195"
        Me.cboAdjPara_H195.Size = New System.Drawing.Size(211, 26)
        Me.cboAdjPara_H195.TabIndex = 152
        Me.cboAdjPara_H195.Tag = "&H195"
        '
        'lblAdjPara_26
        '
        Me.lblAdjPara_26.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_26.Location = New System.Drawing.Point(9, 40)
        Me.lblAdjPara_26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_26.Name = "lblAdjPara_26"
        Me.lblAdjPara_26.Size = New System.Drawing.Size(267, 24)
        Me.lblAdjPara_26.TabIndex = 147
        Me.lblAdjPara_26.Tag = "4"
        Me.lblAdjPara_26.Text = "RDA1846S晶体频率"
        Me.lblAdjPara_26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H193
        '
        Me.cboAdjPara_H193.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H193.FormattingEnabled = True
        Me.cboAdjPara_H193.Items.AddRange(New Object() {"26MHz", "13MHz"})
        Me.cboAdjPara_H193.Location = New System.Drawing.Point(285, 38)
        Me.cboAdjPara_H193.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H193.Name = "cboAdjPara_H193"
        Me.cboAdjPara_H193.Size = New System.Drawing.Size(211, 26)
        Me.cboAdjPara_H193.TabIndex = 148
        Me.cboAdjPara_H193.Tag = "&H193"
        '
        'cboAdjPara_H194
        '
        Me.cboAdjPara_H194.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H194.FormattingEnabled = True
        Me.cboAdjPara_H194.Items.AddRange(New Object() {"No", "Yes"})
        Me.cboAdjPara_H194.Location = New System.Drawing.Point(285, 76)
        Me.cboAdjPara_H194.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H194.Name = "cboAdjPara_H194"
        Me.cboAdjPara_H194.Size = New System.Drawing.Size(211, 26)
        Me.cboAdjPara_H194.TabIndex = 150
        Me.cboAdjPara_H194.Tag = "&H194"
        '
        'lblAdjPara_27
        '
        Me.lblAdjPara_27.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_27.Location = New System.Drawing.Point(9, 80)
        Me.lblAdjPara_27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_27.Name = "lblAdjPara_27"
        Me.lblAdjPara_27.Size = New System.Drawing.Size(267, 24)
        Me.lblAdjPara_27.TabIndex = 149
        Me.lblAdjPara_27.Tag = "4"
        Me.lblAdjPara_27.Text = "保留前次亚音状态"
        Me.lblAdjPara_27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grbAdjPara_2
        '
        Me.grbAdjPara_2.Controls.Add(Me.lblAdjPara_25)
        Me.grbAdjPara_2.Controls.Add(Me.lblAdjPara_24)
        Me.grbAdjPara_2.Controls.Add(Me.cboAdjPara_H190)
        Me.grbAdjPara_2.Controls.Add(Me.lblAdjPara_23)
        Me.grbAdjPara_2.Controls.Add(Me.cboAdjPara_H191)
        Me.grbAdjPara_2.Location = New System.Drawing.Point(12, 136)
        Me.grbAdjPara_2.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_2.Name = "grbAdjPara_2"
        Me.grbAdjPara_2.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_2.Size = New System.Drawing.Size(353, 105)
        Me.grbAdjPara_2.TabIndex = 1
        Me.grbAdjPara_2.TabStop = False
        Me.grbAdjPara_2.Text = "老化参数"
        '
        'lblAdjPara_25
        '
        Me.lblAdjPara_25.AutoSize = True
        Me.lblAdjPara_25.Location = New System.Drawing.Point(252, 26)
        Me.lblAdjPara_25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_25.Name = "lblAdjPara_25"
        Me.lblAdjPara_25.Size = New System.Drawing.Size(80, 18)
        Me.lblAdjPara_25.TabIndex = 159
        Me.lblAdjPara_25.Text = "接收时间"
        Me.lblAdjPara_25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAdjPara_24
        '
        Me.lblAdjPara_24.AutoSize = True
        Me.lblAdjPara_24.Location = New System.Drawing.Point(110, 26)
        Me.lblAdjPara_24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_24.Name = "lblAdjPara_24"
        Me.lblAdjPara_24.Size = New System.Drawing.Size(80, 18)
        Me.lblAdjPara_24.TabIndex = 158
        Me.lblAdjPara_24.Text = "发射时间"
        Me.lblAdjPara_24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H190
        '
        Me.cboAdjPara_H190.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H190.FormattingEnabled = True
        Me.cboAdjPara_H190.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H190.Location = New System.Drawing.Point(116, 57)
        Me.cboAdjPara_H190.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H190.Name = "cboAdjPara_H190"
        Me.cboAdjPara_H190.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H190.TabIndex = 146
        Me.cboAdjPara_H190.Tag = "&H190"
        '
        'lblAdjPara_23
        '
        Me.lblAdjPara_23.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_23.Location = New System.Drawing.Point(9, 60)
        Me.lblAdjPara_23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_23.Name = "lblAdjPara_23"
        Me.lblAdjPara_23.Size = New System.Drawing.Size(100, 24)
        Me.lblAdjPara_23.TabIndex = 145
        Me.lblAdjPara_23.Tag = "4"
        Me.lblAdjPara_23.Text = "时间长度"
        Me.lblAdjPara_23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H191
        '
        Me.cboAdjPara_H191.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H191.FormattingEnabled = True
    End Sub

End Class
