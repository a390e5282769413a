Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        '
        'cboAdjPara_H13D
        '
        Me.cboAdjPara_H13D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H13D.FormattingEnabled = True
        Me.cboAdjPara_H13D.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H13D.Location = New System.Drawing.Point(314, 42)
        Me.cboAdjPara_H13D.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H13D.Name = "cboAdjPara_H13D"
        Me.cboAdjPara_H13D.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H13D.TabIndex = 341
        Me.cboAdjPara_H13D.Tag = "&H13D"
        '
        'cboAdjPara_H13F
        '
        Me.cboAdjPara_H13F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H13F.FormattingEnabled = True
        Me.cboAdjPara_H13F.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H13F.Location = New System.Drawing.Point(182, 75)
        Me.cboAdjPara_H13F.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H13F.Name = "cboAdjPara_H13F"
        Me.cboAdjPara_H13F.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H13F.TabIndex = 344
        Me.cboAdjPara_H13F.Tag = "&H13F"
        '
        'Label269
        '
        Me.Label269.ForeColor = System.Drawing.Color.Black
        Me.Label269.Location = New System.Drawing.Point(185, 14)
        Me.Label269.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(57, 24)
        Me.Label269.TabIndex = 348
        Me.Label269.Tag = "3"
        Me.Label269.Text = "Nar_L"
        Me.Label269.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H13C
        '
        Me.cboAdjPara_H13C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H13C.FormattingEnabled = True
        Me.cboAdjPara_H13C.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H13C.Location = New System.Drawing.Point(247, 42)
        Me.cboAdjPara_H13C.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H13C.Name = "cboAdjPara_H13C"
        Me.cboAdjPara_H13C.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H13C.TabIndex = 340
        Me.cboAdjPara_H13C.Tag = "&H13C"
        '
        'cboAdjPara_H140
        '
        Me.cboAdjPara_H140.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H140.FormattingEnabled = True
        Me.cboAdjPara_H140.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H140.Location = New System.Drawing.Point(247, 75)
        Me.cboAdjPara_H140.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H140.Name = "cboAdjPara_H140"
        Me.cboAdjPara_H140.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H140.TabIndex = 345
        Me.cboAdjPara_H140.Tag = "&H140"
        '
        'cboAdjPara_H13A
        '
        Me.cboAdjPara_H13A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H13A.FormattingEnabled = True
        Me.cboAdjPara_H13A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H13A.Location = New System.Drawing.Point(116, 42)
        Me.cboAdjPara_H13A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H13A.Name = "cboAdjPara_H13A"
        Me.cboAdjPara_H13A.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H13A.TabIndex = 337
        Me.cboAdjPara_H13A.Tag = "&H13A"
        '
        'cboAdjPara_H13B
        '
        Me.cboAdjPara_H13B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H13B.FormattingEnabled = True
        Me.cboAdjPara_H13B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H13B.Location = New System.Drawing.Point(182, 42)
        Me.cboAdjPara_H13B.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H13B.Name = "cboAdjPara_H13B"
        Me.cboAdjPara_H13B.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H13B.TabIndex = 339
        Me.cboAdjPara_H13B.Tag = "&H13B"
        '
        'Label270
        '
        Me.Label270.ForeColor = System.Drawing.Color.Black
        Me.Label270.Location = New System.Drawing.Point(2, 46)
        Me.Label270.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(111, 24)
        Me.Label270.TabIndex = 338
        Me.Label270.Tag = "3"
        Me.Label270.Text = "42H[Resp]"
        Me.Label270.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H141
        '
        Me.cboAdjPara_H141.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H141.FormattingEnabled = True
        Me.cboAdjPara_H141.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H141.Location = New System.Drawing.Point(314, 75)
        Me.cboAdjPara_H141.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H141.Name = "cboAdjPara_H141"
        Me.cboAdjPara_H141.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H141.TabIndex = 346
        Me.cboAdjPara_H141.Tag = "&H141"
        '
        'grbAdjPara_5
        '
        Me.grbAdjPara_5.Controls.Add(Me.grbAdjPara_8)
        Me.grbAdjPara_5.Controls.Add(Me.grbAdjPara_7)
        Me.grbAdjPara_5.Location = New System.Drawing.Point(789, 10)
        Me.grbAdjPara_5.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_5.Name = "grbAdjPara_5"
        Me.grbAdjPara_5.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_5.Size = New System.Drawing.Size(388, 390)
        Me.grbAdjPara_5.TabIndex = 1
        Me.grbAdjPara_5.TabStop = False
        Me.grbAdjPara_5.Text = "SQL参数"
        '
        'grbAdjPara_8
        '
        Me.grbAdjPara_8.Controls.Add(Me.Label263)
        Me.grbAdjPara_8.Controls.Add(Me.Label264)
        Me.grbAdjPara_8.Controls.Add(Me.chkAdjPara_7)
        Me.grbAdjPara_8.Controls.Add(Me.chkAdjPara_3)
        Me.grbAdjPara_8.Controls.Add(Me.chkAdjPara_6)
        Me.grbAdjPara_8.Controls.Add(Me.chkAdjPara_2)
        Me.grbAdjPara_8.Controls.Add(Me.chkAdjPara_5)
        Me.grbAdjPara_8.Controls.Add(Me.chkAdjPara_1)
        Me.grbAdjPara_8.Controls.Add(Me.chkAdjPara_4)
        Me.grbAdjPara_8.Controls.Add(Me.chkAdjPara_0)
        Me.grbAdjPara_8.Dock = System.Windows.Forms.DockStyle.Top
        Me.grbAdjPara_8.Enabled = False
        Me.grbAdjPara_8.Location = New System.Drawing.Point(4, 237)
        Me.grbAdjPara_8.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_8.Name = "grbAdjPara_8"
        Me.grbAdjPara_8.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_8.Size = New System.Drawing.Size(380, 148)
        Me.grbAdjPara_8.TabIndex = 339
        Me.grbAdjPara_8.TabStop = False
        Me.grbAdjPara_8.Text = "检测开关"
        '
        'Label263
        '
        Me.Label263.ForeColor = System.Drawing.Color.Black
        Me.Label263.Location = New System.Drawing.Point(148, 14)
        Me.Label263.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(60, 24)
        Me.Label263.TabIndex = 346
        Me.Label263.Tag = "3"
        Me.Label263.Text = "Wide"
        Me.Label263.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label264
        '
        Me.Label264.ForeColor = System.Drawing.Color.Black
        Me.Label264.Location = New System.Drawing.Point(307, 14)
        Me.Label264.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(65, 24)
        Me.Label264.TabIndex = 347
        Me.Label264.Tag = "3"
        Me.Label264.Text = "Narrow"
        Me.Label264.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAdjPara_7
        '
        Me.chkAdjPara_7.Location = New System.Drawing.Point(213, 119)
        Me.chkAdjPara_7.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAdjPara_7.Name = "chkAdjPara_7"
        Me.chkAdjPara_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAdjPara_7.Size = New System.Drawing.Size(161, 24)
        Me.chkAdjPara_7.TabIndex = 108
        Me.chkAdjPara_7.Tag = "7"
        Me.chkAdjPara_7.Text = "Enable PkDet"
        Me.chkAdjPara_7.UseVisualStyleBackColor = True
        '
        'chkAdjPara_3
        '
        Me.chkAdjPara_3.Location = New System.Drawing.Point(9, 119)
        Me.chkAdjPara_3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAdjPara_3.Name = "chkAdjPara_3"
        Me.chkAdjPara_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAdjPara_3.Size = New System.Drawing.Size(195, 24)
        Me.chkAdjPara_3.TabIndex = 107
        Me.chkAdjPara_3.Tag = "3"
        Me.chkAdjPara_3.Text = "Enable PkDet"
        Me.chkAdjPara_3.UseVisualStyleBackColor = True
        '
        'chkAdjPara_6
        '
        Me.chkAdjPara_6.Location = New System.Drawing.Point(213, 92)
        Me.chkAdjPara_6.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAdjPara_6.Name = "chkAdjPara_6"
        Me.chkAdjPara_6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAdjPara_6.Size = New System.Drawing.Size(161, 24)
        Me.chkAdjPara_6.TabIndex = 106
        Me.chkAdjPara_6.Tag = "6"
        Me.chkAdjPara_6.Text = "Enable FM MOD"
        Me.chkAdjPara_6.UseVisualStyleBackColor = True
        '
        'chkAdjPara_2
        '
        Me.chkAdjPara_2.Location = New System.Drawing.Point(9, 92)
        Me.chkAdjPara_2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAdjPara_2.Name = "chkAdjPara_2"
        Me.chkAdjPara_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAdjPara_2.Size = New System.Drawing.Size(195, 24)
        Me.chkAdjPara_2.TabIndex = 105
        Me.chkAdjPara_2.Tag = "2"
        Me.chkAdjPara_2.Text = "Enable FM MOD"
        Me.chkAdjPara_2.UseVisualStyleBackColor = True
        '
        'chkAdjPara_5
        '
        Me.chkAdjPara_5.Location = New System.Drawing.Point(213, 64)
        Me.chkAdjPara_5.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAdjPara_5.Name = "chkAdjPara_5"
        Me.chkAdjPara_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAdjPara_5.Size = New System.Drawing.Size(161, 24)
        Me.chkAdjPara_5.TabIndex = 104
        Me.chkAdjPara_5.Tag = "5"
        Me.chkAdjPara_5.Text = "Enable NOISE"
        Me.chkAdjPara_5.UseVisualStyleBackColor = True
        '
        'chkAdjPara_1
        '
        Me.chkAdjPara_1.Location = New System.Drawing.Point(9, 64)
        Me.chkAdjPara_1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAdjPara_1.Name = "chkAdjPara_1"
        Me.chkAdjPara_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAdjPara_1.Size = New System.Drawing.Size(195, 24)
        Me.chkAdjPara_1.TabIndex = 103
        Me.chkAdjPara_1.Tag = "1"
        Me.chkAdjPara_1.Text = "Enable NOISE"
        Me.chkAdjPara_1.UseVisualStyleBackColor = True
        '
        'chkAdjPara_4
        '
        Me.chkAdjPara_4.Location = New System.Drawing.Point(213, 37)
        Me.chkAdjPara_4.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAdjPara_4.Name = "chkAdjPara_4"
        Me.chkAdjPara_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAdjPara_4.Size = New System.Drawing.Size(161, 24)
        Me.chkAdjPara_4.TabIndex = 102
        Me.chkAdjPara_4.Tag = "4"
        Me.chkAdjPara_4.Text = "Enable RSSI"
        Me.chkAdjPara_4.UseVisualStyleBackColor = True
        '
        'chkAdjPara_0
        '
        Me.chkAdjPara_0.Location = New System.Drawing.Point(9, 37)
        Me.chkAdjPara_0.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAdjPara_0.Name = "chkAdjPara_0"
        Me.chkAdjPara_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAdjPara_0.Size = New System.Drawing.Size(195, 24)
        Me.chkAdjPara_0.TabIndex = 101
        Me.chkAdjPara_0.Tag = "0"
        Me.chkAdjPara_0.Text = "Enable RSSI"
        Me.chkAdjPara_0.UseVisualStyleBackColor = True
        '
        'grbAdjPara_7
        '
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H130)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H124)
        Me.grbAdjPara_7.Controls.Add(Me.Label255)
        Me.grbAdjPara_7.Controls.Add(Me.Label179)
        Me.grbAdjPara_7.Controls.Add(Me.Label252)
        Me.grbAdjPara_7.Controls.Add(Me.Label251)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H12A)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H12F)
        Me.grbAdjPara_7.Controls.Add(Me.Label254)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H123)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H129)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H125)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H131)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H12B)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H12E)
        Me.grbAdjPara_7.Controls.Add(Me.Label253)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H122)
        Me.grbAdjPara_7.Controls.Add(Me.Label249)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H126)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H120)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H132)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H12C)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H12D)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H128)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H121)
        Me.grbAdjPara_7.Controls.Add(Me.Label178)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H127)
        Me.grbAdjPara_7.Controls.Add(Me.Label250)
        Me.grbAdjPara_7.Controls.Add(Me.cboAdjPara_H133)
        Me.grbAdjPara_7.Dock = System.Windows.Forms.DockStyle.Top
        Me.grbAdjPara_7.Location = New System.Drawing.Point(4, 25)
        Me.grbAdjPara_7.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_7.Name = "grbAdjPara_7"
        Me.grbAdjPara_7.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_7.Size = New System.Drawing.Size(380, 212)
        Me.grbAdjPara_7.TabIndex = 338
        Me.grbAdjPara_7.TabStop = False
        Me.grbAdjPara_7.Text = "静噪检测阀值"
        '
        'cboAdjPara_H130
        '
        Me.cboAdjPara_H130.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H130.FormattingEnabled = True
    End Sub

End Class
