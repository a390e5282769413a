Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'cboAdjPara_H185
        '
        Me.cboAdjPara_H185.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H185.Location = New System.Drawing.Point(476, 57)
        Me.cboAdjPara_H185.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H185.Name = "cboAdjPara_H185"
        Me.cboAdjPara_H185.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H185.TabIndex = 151
        Me.cboAdjPara_H185.Tag = "&H185"
        '
        'cboAdjPara_H186
        '
        Me.cboAdjPara_H186.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H186.FormattingEnabled = True
        Me.cboAdjPara_H186.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H186.Location = New System.Drawing.Point(548, 57)
        Me.cboAdjPara_H186.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H186.Name = "cboAdjPara_H186"
        Me.cboAdjPara_H186.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H186.TabIndex = 152
        Me.cboAdjPara_H186.Tag = "&H186"
        '
        'cboAdjPara_H187
        '
        Me.cboAdjPara_H187.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H187.FormattingEnabled = True
        Me.cboAdjPara_H187.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H187.Location = New System.Drawing.Point(620, 57)
        Me.cboAdjPara_H187.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H187.Name = "cboAdjPara_H187"
        Me.cboAdjPara_H187.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H187.TabIndex = 153
        Me.cboAdjPara_H187.Tag = "&H187"
        '
        'cboAdjPara_H188
        '
        Me.cboAdjPara_H188.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H188.FormattingEnabled = True
        Me.cboAdjPara_H188.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H188.Location = New System.Drawing.Point(692, 57)
        Me.cboAdjPara_H188.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H188.Name = "cboAdjPara_H188"
        Me.cboAdjPara_H188.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H188.TabIndex = 154
        Me.cboAdjPara_H188.Tag = "&H188"
        '
        'cboAdjPara_H189
        '
        Me.cboAdjPara_H189.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H189.FormattingEnabled = True
        Me.cboAdjPara_H189.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H189.Location = New System.Drawing.Point(764, 57)
        Me.cboAdjPara_H189.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H189.Name = "cboAdjPara_H189"
        Me.cboAdjPara_H189.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H189.TabIndex = 155
        Me.cboAdjPara_H189.Tag = "&H189"
        '
        'tp_Rda1
        '
        Me.tp_Rda1.Controls.Add(Me.grbAdjPara_10)
        Me.tp_Rda1.Controls.Add(Me.GroupBox34)
        Me.tp_Rda1.Controls.Add(Me.GroupBox30)
        Me.tp_Rda1.Controls.Add(Me.GroupBox29)
        Me.tp_Rda1.Controls.Add(Me.grbAdjPara_9)
        Me.tp_Rda1.Controls.Add(Me.grbAdjPara_5)
        Me.tp_Rda1.Controls.Add(Me.tp_RDA_Sql)
        Me.tp_Rda1.Location = New System.Drawing.Point(4, 49)
        Me.tp_Rda1.Margin = New System.Windows.Forms.Padding(4)
        Me.tp_Rda1.Name = "tp_Rda1"
        Me.tp_Rda1.Padding = New System.Windows.Forms.Padding(4)
        Me.tp_Rda1.Size = New System.Drawing.Size(1587, 782)
        Me.tp_Rda1.TabIndex = 0
        Me.tp_Rda1.Text = "RDA1846S参数1"
        Me.tp_Rda1.UseVisualStyleBackColor = True
        '
        'grbAdjPara_10
        '
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H16C)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H176)
        Me.grbAdjPara_10.Controls.Add(Me.Label302)
        Me.grbAdjPara_10.Controls.Add(Me.btnAdjPara_2)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_HF059)
        Me.grbAdjPara_10.Controls.Add(Me.Label301)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_HF05A)
        Me.grbAdjPara_10.Controls.Add(Me.Label300)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H175)
        Me.grbAdjPara_10.Controls.Add(Me.Label299)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H17F)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H174)
        Me.grbAdjPara_10.Controls.Add(Me.Label298)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H17E)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H173)
        Me.grbAdjPara_10.Controls.Add(Me.Label297)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H17D)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H172)
        Me.grbAdjPara_10.Controls.Add(Me.Label296)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H17C)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H171)
        Me.grbAdjPara_10.Controls.Add(Me.Label295)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H17B)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H170)
        Me.grbAdjPara_10.Controls.Add(Me.Label294)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H17A)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H16F)
        Me.grbAdjPara_10.Controls.Add(Me.Label293)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H179)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H16E)
        Me.grbAdjPara_10.Controls.Add(Me.Label246)
        Me.grbAdjPara_10.Controls.Add(Me.Label247)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H178)
        Me.grbAdjPara_10.Controls.Add(Me.Label291)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H16D)
        Me.grbAdjPara_10.Controls.Add(Me.cboAdjPara_H177)
        Me.grbAdjPara_10.Controls.Add(Me.Label292)
        Me.grbAdjPara_10.Location = New System.Drawing.Point(1185, 396)
        Me.grbAdjPara_10.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_10.Name = "grbAdjPara_10"
        Me.grbAdjPara_10.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_10.Size = New System.Drawing.Size(396, 379)
        Me.grbAdjPara_10.TabIndex = 6
        Me.grbAdjPara_10.TabStop = False
        Me.grbAdjPara_10.Text = "模拟/数字音量参数"
        '
        'cboAdjPara_H16C
        '
        Me.cboAdjPara_H16C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H16C.FormattingEnabled = True
        Me.cboAdjPara_H16C.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H16C.Location = New System.Drawing.Point(253, 41)
        Me.cboAdjPara_H16C.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H16C.Name = "cboAdjPara_H16C"
        Me.cboAdjPara_H16C.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H16C.TabIndex = 383
        Me.cboAdjPara_H16C.Tag = "&H16C"
        '
        'cboAdjPara_H176
        '
        Me.cboAdjPara_H176.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H176.FormattingEnabled = True
        Me.cboAdjPara_H176.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H176.Location = New System.Drawing.Point(325, 41)
        Me.cboAdjPara_H176.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H176.Name = "cboAdjPara_H176"
        Me.cboAdjPara_H176.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H176.TabIndex = 385
        Me.cboAdjPara_H176.Tag = "&H176"
        Me.cboAdjPara_H176.Visible = False
        '
        'Label302
        '
        Me.Label302.ForeColor = System.Drawing.Color.Black
        Me.Label302.Location = New System.Drawing.Point(136, 45)
        Me.Label302.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(111, 24)
        Me.Label302.TabIndex = 384
        Me.Label302.Tag = "3"
        Me.Label302.Text = "Vol 0"
        Me.Label302.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAdjPara_2
        '
        Me.btnAdjPara_2.Location = New System.Drawing.Point(25, 306)
        Me.btnAdjPara_2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdjPara_2.Name = "btnAdjPara_2"
        Me.btnAdjPara_2.Size = New System.Drawing.Size(74, 33)
        Me.btnAdjPara_2.TabIndex = 382
        Me.btnAdjPara_2.Tag = "2"
        Me.btnAdjPara_2.Text = "Def"
        Me.btnAdjPara_2.UseVisualStyleBackColor = True
        '
        'cboAdjPara_HF059
        '
        Me.cboAdjPara_HF059.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_HF059.FormattingEnabled = True
        Me.cboAdjPara_HF059.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cboAdjPara_HF059.Location = New System.Drawing.Point(26, 166)
        Me.cboAdjPara_HF059.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_HF059.Name = "cboAdjPara_HF059"
        Me.cboAdjPara_HF059.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_HF059.TabIndex = 381
        Me.cboAdjPara_HF059.Tag = "&HF059"
        '
        'Label301
        '
        Me.Label301.ForeColor = System.Drawing.Color.Black
        Me.Label301.Location = New System.Drawing.Point(27, 138)
        Me.Label301.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New System.Drawing.Size(124, 24)
        Me.Label301.TabIndex = 380
        Me.Label301.Tag = "3"
        Me.Label301.Text = "Digital Level"
        Me.Label301.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboAdjPara_HF05A
        '
        Me.cboAdjPara_HF05A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_HF05A.FormattingEnabled = True
        Me.cboAdjPara_HF05A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cboAdjPara_HF05A.Location = New System.Drawing.Point(26, 84)
        Me.cboAdjPara_HF05A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_HF05A.Name = "cboAdjPara_HF05A"
        Me.cboAdjPara_HF05A.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_HF05A.TabIndex = 379
        Me.cboAdjPara_HF05A.Tag = "&HF05A"
        '
        'Label300
        '
        Me.Label300.ForeColor = System.Drawing.Color.Black
        Me.Label300.Location = New System.Drawing.Point(22, 56)
        Me.Label300.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(132, 24)
        Me.Label300.TabIndex = 378
        Me.Label300.Tag = "3"
        Me.Label300.Text = "Analog Level"
        Me.Label300.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboAdjPara_H175
        '
        Me.cboAdjPara_H175.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H175.FormattingEnabled = True
    End Sub

End Class
