Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'cboAdjPara_H16D
        '
        Me.cboAdjPara_H16D.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H16D.Location = New System.Drawing.Point(254, 73)
        Me.cboAdjPara_H16D.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H16D.Name = "cboAdjPara_H16D"
        Me.cboAdjPara_H16D.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H16D.TabIndex = 349
        Me.cboAdjPara_H16D.Tag = "&H16D"
        '
        'cboAdjPara_H177
        '
        Me.cboAdjPara_H177.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H177.FormattingEnabled = True
        Me.cboAdjPara_H177.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H177.Location = New System.Drawing.Point(325, 73)
        Me.cboAdjPara_H177.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H177.Name = "cboAdjPara_H177"
        Me.cboAdjPara_H177.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H177.TabIndex = 351
        Me.cboAdjPara_H177.Tag = "&H177"
        Me.cboAdjPara_H177.Visible = False
        '
        'Label292
        '
        Me.Label292.ForeColor = System.Drawing.Color.Black
        Me.Label292.Location = New System.Drawing.Point(138, 76)
        Me.Label292.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(111, 24)
        Me.Label292.TabIndex = 350
        Me.Label292.Tag = "3"
        Me.Label292.Text = "Vol 1"
        Me.Label292.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.cboAdjPara_H157)
        Me.GroupBox34.Controls.Add(Me.Label229)
        Me.GroupBox34.Controls.Add(Me.Label233)
        Me.GroupBox34.Controls.Add(Me.cboAdjPara_H155)
        Me.GroupBox34.Controls.Add(Me.Label234)
        Me.GroupBox34.Controls.Add(Me.cboAdjPara_H156)
        Me.GroupBox34.Controls.Add(Me.cboAdjPara_H154)
        Me.GroupBox34.Controls.Add(Me.Label245)
        Me.GroupBox34.Location = New System.Drawing.Point(1185, 286)
        Me.GroupBox34.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox34.Size = New System.Drawing.Size(394, 109)
        Me.GroupBox34.TabIndex = 5
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "7AH  DTMF Para"
        '
        'cboAdjPara_H157
        '
        Me.cboAdjPara_H157.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H157.FormattingEnabled = True
        Me.cboAdjPara_H157.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63"})
        Me.cboAdjPara_H157.Location = New System.Drawing.Point(255, 77)
        Me.cboAdjPara_H157.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H157.Name = "cboAdjPara_H157"
        Me.cboAdjPara_H157.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H157.TabIndex = 352
        Me.cboAdjPara_H157.Tag = "&H157"
        '
        'Label229
        '
        Me.Label229.ForeColor = System.Drawing.Color.Black
        Me.Label229.Location = New System.Drawing.Point(9, 80)
        Me.Label229.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(241, 24)
        Me.Label229.TabIndex = 353
        Me.Label229.Tag = "3"
        Me.Label229.Text = "DTMF Tx Gain"
        Me.Label229.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label233
        '
        Me.Label233.ForeColor = System.Drawing.Color.Black
        Me.Label233.Location = New System.Drawing.Point(253, 15)
        Me.Label233.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(74, 24)
        Me.Label233.TabIndex = 355
        Me.Label233.Tag = "3"
        Me.Label233.Text = "Narrow"
        Me.Label233.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H155
        '
        Me.cboAdjPara_H155.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H155.FormattingEnabled = True
        Me.cboAdjPara_H155.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63"})
        Me.cboAdjPara_H155.Location = New System.Drawing.Point(324, 77)
        Me.cboAdjPara_H155.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H155.Name = "cboAdjPara_H155"
        Me.cboAdjPara_H155.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H155.TabIndex = 354
        Me.cboAdjPara_H155.Tag = "&H155"
        '
        'Label234
        '
        Me.Label234.ForeColor = System.Drawing.Color.Black
        Me.Label234.Location = New System.Drawing.Point(321, 15)
        Me.Label234.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(74, 24)
        Me.Label234.TabIndex = 356
        Me.Label234.Tag = "3"
        Me.Label234.Text = "Wide"
        Me.Label234.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H156
        '
        Me.cboAdjPara_H156.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H156.FormattingEnabled = True
        Me.cboAdjPara_H156.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H156.Location = New System.Drawing.Point(255, 44)
        Me.cboAdjPara_H156.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H156.Name = "cboAdjPara_H156"
        Me.cboAdjPara_H156.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H156.TabIndex = 349
        Me.cboAdjPara_H156.Tag = "&H156"
        '
        'cboAdjPara_H154
        '
        Me.cboAdjPara_H154.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H154.FormattingEnabled = True
        Me.cboAdjPara_H154.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H154.Location = New System.Drawing.Point(324, 44)
        Me.cboAdjPara_H154.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H154.Name = "cboAdjPara_H154"
        Me.cboAdjPara_H154.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H154.TabIndex = 351
        Me.cboAdjPara_H154.Tag = "&H154"
        '
        'Label245
        '
        Me.Label245.ForeColor = System.Drawing.Color.Black
        Me.Label245.Location = New System.Drawing.Point(9, 47)
        Me.Label245.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(241, 24)
        Me.Label245.TabIndex = 350
        Me.Label245.Tag = "3"
        Me.Label245.Text = "DTMF Decoding time factor"
        Me.Label245.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.cboAdjPara_H160)
        Me.GroupBox30.Controls.Add(Me.cboAdjPara_H161)
        Me.GroupBox30.Controls.Add(Me.cboAdjPara_H15D)
        Me.GroupBox30.Controls.Add(Me.Label226)
        Me.GroupBox30.Controls.Add(Me.cboAdjPara_H15F)
        Me.GroupBox30.Controls.Add(Me.Label227)
        Me.GroupBox30.Controls.Add(Me.cboAdjPara_H15C)
        Me.GroupBox30.Controls.Add(Me.cboAdjPara_H15E)
        Me.GroupBox30.Controls.Add(Me.lblAdjPara_41)
        Me.GroupBox30.Controls.Add(Me.cboAdjPara_H152)
        Me.GroupBox30.Controls.Add(Me.cboAdjPara_H153)
        Me.GroupBox30.Controls.Add(Me.cboAdjPara_H14F)
        Me.GroupBox30.Controls.Add(Me.lblAdjPara_42)
        Me.GroupBox30.Controls.Add(Me.Label286)
        Me.GroupBox30.Controls.Add(Me.cboAdjPara_H151)
        Me.GroupBox30.Controls.Add(Me.Label287)
        Me.GroupBox30.Controls.Add(Me.cboAdjPara_H14E)
        Me.GroupBox30.Controls.Add(Me.cboAdjPara_H150)
        Me.GroupBox30.Controls.Add(Me.lblAdjPara_40)
        Me.GroupBox30.Location = New System.Drawing.Point(1185, 131)
        Me.GroupBox30.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox30.Size = New System.Drawing.Size(393, 149)
        Me.GroupBox30.TabIndex = 4
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "59H  Xmitter_Dev / C_Dev"
        '
        'cboAdjPara_H160
        '
        Me.cboAdjPara_H160.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H160.FormattingEnabled = True
        Me.cboAdjPara_H160.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cboAdjPara_H160.Location = New System.Drawing.Point(259, 81)
        Me.cboAdjPara_H160.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H160.Name = "cboAdjPara_H160"
        Me.cboAdjPara_H160.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H160.TabIndex = 366
        Me.cboAdjPara_H160.Tag = "&H160"
        '
        'cboAdjPara_H161
        '
        Me.cboAdjPara_H161.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H161.FormattingEnabled = True
        Me.cboAdjPara_H161.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cboAdjPara_H161.Location = New System.Drawing.Point(326, 81)
        Me.cboAdjPara_H161.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H161.Name = "cboAdjPara_H161"
        Me.cboAdjPara_H161.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H161.TabIndex = 367
        Me.cboAdjPara_H161.Tag = "&H161"
        '
        'cboAdjPara_H15D
        '
        Me.cboAdjPara_H15D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H15D.FormattingEnabled = True
        Me.cboAdjPara_H15D.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63"})
        Me.cboAdjPara_H15D.Location = New System.Drawing.Point(260, 114)
        Me.cboAdjPara_H15D.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H15D.Name = "cboAdjPara_H15D"
        Me.cboAdjPara_H15D.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H15D.TabIndex = 362
        Me.cboAdjPara_H15D.Tag = "&H15D"
        '
        'Label226
        '
        Me.Label226.ForeColor = System.Drawing.Color.Black
        Me.Label226.Location = New System.Drawing.Point(257, 20)
        Me.Label226.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(74, 24)
        Me.Label226.TabIndex = 364
        Me.Label226.Tag = "3"
        Me.Label226.Text = "N_DCS"
        Me.Label226.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H15F
        '
        Me.cboAdjPara_H15F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H15F.FormattingEnabled = True
        Me.cboAdjPara_H15F.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63"})
        Me.cboAdjPara_H15F.Location = New System.Drawing.Point(327, 114)
        Me.cboAdjPara_H15F.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H15F.Name = "cboAdjPara_H15F"
        Me.cboAdjPara_H15F.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H15F.TabIndex = 363
        Me.cboAdjPara_H15F.Tag = "&H15F"
        '
        'Label227
        '
        Me.Label227.ForeColor = System.Drawing.Color.Black
        Me.Label227.Location = New System.Drawing.Point(325, 20)
        Me.Label227.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(74, 24)
        Me.Label227.TabIndex = 365
        Me.Label227.Tag = "3"
        Me.Label227.Text = "W_DCS"
        Me.Label227.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H15C
        '
        Me.cboAdjPara_H15C.AutoCompleteCustomSource.AddRange(New String() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H15C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H15C.FormattingEnabled = True
        Me.cboAdjPara_H15C.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H15C.Location = New System.Drawing.Point(260, 49)
        Me.cboAdjPara_H15C.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H15C.Name = "cboAdjPara_H15C"
        Me.cboAdjPara_H15C.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H15C.TabIndex = 360
        Me.cboAdjPara_H15C.Tag = "&H15C"

    End Sub
End Class
