Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Me.cboAdjPara_H15E.AutoCompleteCustomSource.AddRange(New String() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H15E.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H15E.FormattingEnabled = True
        Me.cboAdjPara_H15E.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H15E.Location = New System.Drawing.Point(327, 47)
        Me.cboAdjPara_H15E.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H15E.Name = "cboAdjPara_H15E"
        Me.cboAdjPara_H15E.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H15E.TabIndex = 361
        Me.cboAdjPara_H15E.Tag = "&H15E"
        '
        'lblAdjPara_41
        '
        Me.lblAdjPara_41.ForeColor = System.Drawing.Color.Black
        Me.lblAdjPara_41.Location = New System.Drawing.Point(8, 83)
        Me.lblAdjPara_41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_41.Name = "lblAdjPara_41"
        Me.lblAdjPara_41.Size = New System.Drawing.Size(117, 24)
        Me.lblAdjPara_41.TabIndex = 359
        Me.lblAdjPara_41.Tag = "3"
        Me.lblAdjPara_41.Text = "CV Dev[细调]"
        Me.lblAdjPara_41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H152
        '
        Me.cboAdjPara_H152.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H152.FormattingEnabled = True
        Me.cboAdjPara_H152.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cboAdjPara_H152.Location = New System.Drawing.Point(126, 80)
        Me.cboAdjPara_H152.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H152.Name = "cboAdjPara_H152"
        Me.cboAdjPara_H152.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H152.TabIndex = 357
        Me.cboAdjPara_H152.Tag = "&H152"
        '
        'cboAdjPara_H153
        '
        Me.cboAdjPara_H153.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H153.FormattingEnabled = True
        Me.cboAdjPara_H153.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cboAdjPara_H153.Location = New System.Drawing.Point(192, 80)
        Me.cboAdjPara_H153.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H153.Name = "cboAdjPara_H153"
        Me.cboAdjPara_H153.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H153.TabIndex = 358
        Me.cboAdjPara_H153.Tag = "&H153"
        '
        'cboAdjPara_H14F
        '
        Me.cboAdjPara_H14F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H14F.FormattingEnabled = True
        Me.cboAdjPara_H14F.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63"})
        Me.cboAdjPara_H14F.Location = New System.Drawing.Point(126, 113)
        Me.cboAdjPara_H14F.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H14F.Name = "cboAdjPara_H14F"
        Me.cboAdjPara_H14F.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H14F.TabIndex = 352
        Me.cboAdjPara_H14F.Tag = "&H14F"
        '
        'lblAdjPara_42
        '
        Me.lblAdjPara_42.ForeColor = System.Drawing.Color.Black
        Me.lblAdjPara_42.Location = New System.Drawing.Point(6, 113)
        Me.lblAdjPara_42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_42.Name = "lblAdjPara_42"
        Me.lblAdjPara_42.Size = New System.Drawing.Size(117, 24)
        Me.lblAdjPara_42.TabIndex = 353
        Me.lblAdjPara_42.Tag = "3"
        Me.lblAdjPara_42.Text = "亚音频偏"
        Me.lblAdjPara_42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label286
        '
        Me.Label286.ForeColor = System.Drawing.Color.Black
        Me.Label286.Location = New System.Drawing.Point(123, 19)
        Me.Label286.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(74, 24)
        Me.Label286.TabIndex = 355
        Me.Label286.Tag = "3"
        Me.Label286.Text = "Narrow"
        Me.Label286.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H151
        '
        Me.cboAdjPara_H151.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H151.FormattingEnabled = True
        Me.cboAdjPara_H151.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63"})
        Me.cboAdjPara_H151.Location = New System.Drawing.Point(192, 113)
        Me.cboAdjPara_H151.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H151.Name = "cboAdjPara_H151"
        Me.cboAdjPara_H151.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H151.TabIndex = 354
        Me.cboAdjPara_H151.Tag = "&H151"
        '
        'Label287
        '
        Me.Label287.ForeColor = System.Drawing.Color.Black
        Me.Label287.Location = New System.Drawing.Point(188, 19)
        Me.Label287.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(74, 24)
        Me.Label287.TabIndex = 356
        Me.Label287.Tag = "3"
        Me.Label287.Text = "Wide"
        Me.Label287.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H14E
        '
        Me.cboAdjPara_H14E.AutoCompleteCustomSource.AddRange(New String() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H14E.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H14E.FormattingEnabled = True
        Me.cboAdjPara_H14E.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H14E.Location = New System.Drawing.Point(126, 47)
        Me.cboAdjPara_H14E.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H14E.Name = "cboAdjPara_H14E"
        Me.cboAdjPara_H14E.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H14E.TabIndex = 349
        Me.cboAdjPara_H14E.Tag = "&H14E"
        '
        'cboAdjPara_H150
        '
        Me.cboAdjPara_H150.AutoCompleteCustomSource.AddRange(New String() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H150.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H150.FormattingEnabled = True
        Me.cboAdjPara_H150.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H150.Location = New System.Drawing.Point(192, 45)
        Me.cboAdjPara_H150.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H150.Name = "cboAdjPara_H150"
        Me.cboAdjPara_H150.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H150.TabIndex = 351
        Me.cboAdjPara_H150.Tag = "&H150"
        '
        'lblAdjPara_40
        '
        Me.lblAdjPara_40.ForeColor = System.Drawing.Color.Black
        Me.lblAdjPara_40.Location = New System.Drawing.Point(6, 47)
        Me.lblAdjPara_40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_40.Name = "lblAdjPara_40"
        Me.lblAdjPara_40.Size = New System.Drawing.Size(117, 24)
        Me.lblAdjPara_40.TabIndex = 350
        Me.lblAdjPara_40.Tag = "3"
        Me.lblAdjPara_40.Text = "CV Dev[粗调]"
        Me.lblAdjPara_40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.cboAdjPara_H14B)
        Me.GroupBox29.Controls.Add(Me.Label282)
        Me.GroupBox29.Controls.Add(Me.Label283)
        Me.GroupBox29.Controls.Add(Me.cboAdjPara_H14D)
        Me.GroupBox29.Controls.Add(Me.Label284)
        Me.GroupBox29.Controls.Add(Me.cboAdjPara_H14A)
        Me.GroupBox29.Controls.Add(Me.cboAdjPara_H14C)
        Me.GroupBox29.Controls.Add(Me.Label285)
        Me.GroupBox29.Location = New System.Drawing.Point(1184, 12)
        Me.GroupBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox29.Size = New System.Drawing.Size(391, 112)
        Me.GroupBox29.TabIndex = 3
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "0AH  RF POWER / Voice Analog Gain"
        '
        'cboAdjPara_H14B
        '
        Me.cboAdjPara_H14B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H14B.FormattingEnabled = True
        Me.cboAdjPara_H14B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboAdjPara_H14B.Location = New System.Drawing.Point(247, 80)
        Me.cboAdjPara_H14B.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H14B.Name = "cboAdjPara_H14B"
        Me.cboAdjPara_H14B.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H14B.TabIndex = 352
        Me.cboAdjPara_H14B.Tag = "&H14B"
        '
        'Label282
        '
        Me.Label282.ForeColor = System.Drawing.Color.Black
        Me.Label282.Location = New System.Drawing.Point(10, 83)
        Me.Label282.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(231, 24)
        Me.Label282.TabIndex = 353
        Me.Label282.Tag = "3"
        Me.Label282.Text = "Voice Analog Gain"
        Me.Label282.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label283
        '
        Me.Label283.ForeColor = System.Drawing.Color.Black
        Me.Label283.Location = New System.Drawing.Point(245, 18)
        Me.Label283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(74, 24)
        Me.Label283.TabIndex = 355
        Me.Label283.Tag = "3"
        Me.Label283.Text = "Narrow"
        Me.Label283.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H14D
        '
        Me.cboAdjPara_H14D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H14D.FormattingEnabled = True
        Me.cboAdjPara_H14D.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboAdjPara_H14D.Location = New System.Drawing.Point(321, 80)
        Me.cboAdjPara_H14D.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H14D.Name = "cboAdjPara_H14D"
        Me.cboAdjPara_H14D.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H14D.TabIndex = 354
        Me.cboAdjPara_H14D.Tag = "&H14D"
        '
        'Label284
        '
        Me.Label284.ForeColor = System.Drawing.Color.Black
        Me.Label284.Location = New System.Drawing.Point(318, 18)
        Me.Label284.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(74, 24)
        Me.Label284.TabIndex = 356
        Me.Label284.Tag = "3"
        Me.Label284.Text = "Wide"
        Me.Label284.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H14A
        '
        Me.cboAdjPara_H14A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H14A.FormattingEnabled = True
        Me.cboAdjPara_H14A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cboAdjPara_H14A.Location = New System.Drawing.Point(247, 47)
        Me.cboAdjPara_H14A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H14A.Name = "cboAdjPara_H14A"
        Me.cboAdjPara_H14A.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H14A.TabIndex = 349
        Me.cboAdjPara_H14A.Tag = "&H14A"
        '
        'cboAdjPara_H14C
        '
        Me.cboAdjPara_H14C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H14C.FormattingEnabled = True
        Me.cboAdjPara_H14C.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cboAdjPara_H14C.Location = New System.Drawing.Point(321, 47)
        Me.cboAdjPara_H14C.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H14C.Name = "cboAdjPara_H14C"
        Me.cboAdjPara_H14C.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H14C.TabIndex = 351
        Me.cboAdjPara_H14C.Tag = "&H14C"
        '
        'Label285
        '
        Me.Label285.ForeColor = System.Drawing.Color.Black
        Me.Label285.Location = New System.Drawing.Point(10, 50)
        Me.Label285.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(231, 24)
        Me.Label285.TabIndex = 350
        Me.Label285.Tag = "3"
        Me.Label285.Text = "RDA Output Power"
        Me.Label285.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grbAdjPara_9
        '
        Me.grbAdjPara_9.Controls.Add(Me.GroupBox28)
        Me.grbAdjPara_9.Controls.Add(Me.GroupBox27)
        Me.grbAdjPara_9.Controls.Add(Me.GroupBox26)
        Me.grbAdjPara_9.Location = New System.Drawing.Point(788, 413)
        Me.grbAdjPara_9.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_9.Name = "grbAdjPara_9"
        Me.grbAdjPara_9.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_9.Size = New System.Drawing.Size(389, 363)
        Me.grbAdjPara_9.TabIndex = 2
        Me.grbAdjPara_9.TabStop = False
        Me.grbAdjPara_9.Text = "接收响应和频偏"
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.cboAdjPara_H147)
        Me.GroupBox28.Controls.Add(Me.cboAdjPara_H196)
        Me.GroupBox28.Controls.Add(Me.lblAdjPara_39)
        Me.GroupBox28.Controls.Add(Me.cboAdjPara_H149)
        Me.GroupBox28.Controls.Add(Me.Label277)
        Me.GroupBox28.Controls.Add(Me.Label278)
        Me.GroupBox28.Controls.Add(Me.cboAdjPara_H146)
        Me.GroupBox28.Controls.Add(Me.cboAdjPara_H148)
        Me.GroupBox28.Controls.Add(Me.lblAdjPara_38)
        Me.GroupBox28.Location = New System.Drawing.Point(4, 224)
        Me.GroupBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox28.Size = New System.Drawing.Size(376, 130)
        Me.GroupBox28.TabIndex = 2
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "44H  Gain Tx / Dac Vgain / Volume"
        '
        'cboAdjPara_H147
        '
        Me.cboAdjPara_H147.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H147.Enabled = False
        Me.cboAdjPara_H147.FormattingEnabled = True
    End Sub

End Class
