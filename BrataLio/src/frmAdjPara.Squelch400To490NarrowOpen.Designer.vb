Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart14()
        Me.cboAdjPara_H0AB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0AB.Location = New System.Drawing.Point(96, 625)
        Me.cboAdjPara_H0AB.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0AB.Name = "cboAdjPara_H0AB"
        Me.cboAdjPara_H0AB.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0AB.TabIndex = 380
        Me.cboAdjPara_H0AB.Tag = "&H0AB"
        '
        'cboAdjPara_H0AC
        '
        Me.cboAdjPara_H0AC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0AC.Enabled = False
        Me.cboAdjPara_H0AC.FormattingEnabled = True
        Me.cboAdjPara_H0AC.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0AC.Location = New System.Drawing.Point(164, 592)
        Me.cboAdjPara_H0AC.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0AC.Name = "cboAdjPara_H0AC"
        Me.cboAdjPara_H0AC.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0AC.TabIndex = 381
        Me.cboAdjPara_H0AC.Tag = "&H0AC"
        '
        'cboAdjPara_H0AE
        '
        Me.cboAdjPara_H0AE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0AE.Enabled = False
        Me.cboAdjPara_H0AE.FormattingEnabled = True
        Me.cboAdjPara_H0AE.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0AE.Location = New System.Drawing.Point(232, 592)
        Me.cboAdjPara_H0AE.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0AE.Name = "cboAdjPara_H0AE"
        Me.cboAdjPara_H0AE.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0AE.TabIndex = 382
        Me.cboAdjPara_H0AE.Tag = "&H0AE"
        '
        'cboAdjPara_H0AD
        '
        Me.cboAdjPara_H0AD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0AD.Enabled = False
        Me.cboAdjPara_H0AD.FormattingEnabled = True
        Me.cboAdjPara_H0AD.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0AD.Location = New System.Drawing.Point(164, 626)
        Me.cboAdjPara_H0AD.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0AD.Name = "cboAdjPara_H0AD"
        Me.cboAdjPara_H0AD.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0AD.TabIndex = 383
        Me.cboAdjPara_H0AD.Tag = "&H0AD"
        '
        'cboAdjPara_H0AF
        '
        Me.cboAdjPara_H0AF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0AF.Enabled = False
        Me.cboAdjPara_H0AF.FormattingEnabled = True
        Me.cboAdjPara_H0AF.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0AF.Location = New System.Drawing.Point(232, 626)
        Me.cboAdjPara_H0AF.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0AF.Name = "cboAdjPara_H0AF"
        Me.cboAdjPara_H0AF.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0AF.TabIndex = 384
        Me.cboAdjPara_H0AF.Tag = "&H0AF"
        '
        'cboAdjPara_H096
        '
        Me.cboAdjPara_H096.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H096.Enabled = False
        Me.cboAdjPara_H096.FormattingEnabled = True
        Me.cboAdjPara_H096.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H096.Location = New System.Drawing.Point(96, 428)
        Me.cboAdjPara_H096.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H096.Name = "cboAdjPara_H096"
        Me.cboAdjPara_H096.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H096.TabIndex = 356
        Me.cboAdjPara_H096.Tag = "&H096"
        '
        'lblAdjPara_14
        '
        Me.lblAdjPara_14.ForeColor = System.Drawing.Color.Magenta
        Me.lblAdjPara_14.Location = New System.Drawing.Point(7, 429)
        Me.lblAdjPara_14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_14.Name = "lblAdjPara_14"
        Me.lblAdjPara_14.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_14.TabIndex = 355
        Me.lblAdjPara_14.Tag = "14"
        Me.lblAdjPara_14.Text = "窄带开启"
        Me.lblAdjPara_14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_15
        '
        Me.lblAdjPara_15.ForeColor = System.Drawing.Color.Magenta
        Me.lblAdjPara_15.Location = New System.Drawing.Point(7, 462)
        Me.lblAdjPara_15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_15.Name = "lblAdjPara_15"
        Me.lblAdjPara_15.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_15.TabIndex = 357
        Me.lblAdjPara_15.Tag = "15"
        Me.lblAdjPara_15.Text = "窄带关闭"
        Me.lblAdjPara_15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H097
        '
        Me.cboAdjPara_H097.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H097.Enabled = False
        Me.cboAdjPara_H097.FormattingEnabled = True
        Me.cboAdjPara_H097.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H097.Location = New System.Drawing.Point(96, 460)
        Me.cboAdjPara_H097.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H097.Name = "cboAdjPara_H097"
        Me.cboAdjPara_H097.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H097.TabIndex = 358
        Me.cboAdjPara_H097.Tag = "&H097"
        '
        'cboAdjPara_H098
        '
        Me.cboAdjPara_H098.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H098.Enabled = False
        Me.cboAdjPara_H098.FormattingEnabled = True
        Me.cboAdjPara_H098.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H098.Location = New System.Drawing.Point(164, 429)
        Me.cboAdjPara_H098.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H098.Name = "cboAdjPara_H098"
        Me.cboAdjPara_H098.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H098.TabIndex = 359
        Me.cboAdjPara_H098.Tag = "&H098"
        '
        'cboAdjPara_H09A
        '
        Me.cboAdjPara_H09A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H09A.Enabled = False
        Me.cboAdjPara_H09A.FormattingEnabled = True
        Me.cboAdjPara_H09A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H09A.Location = New System.Drawing.Point(232, 429)
        Me.cboAdjPara_H09A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H09A.Name = "cboAdjPara_H09A"
        Me.cboAdjPara_H09A.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H09A.TabIndex = 360
        Me.cboAdjPara_H09A.Tag = "&H09A"
        '
        'cboAdjPara_H09C
        '
        Me.cboAdjPara_H09C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H09C.Enabled = False
        Me.cboAdjPara_H09C.FormattingEnabled = True
        Me.cboAdjPara_H09C.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H09C.Location = New System.Drawing.Point(300, 428)
        Me.cboAdjPara_H09C.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H09C.Name = "cboAdjPara_H09C"
        Me.cboAdjPara_H09C.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H09C.TabIndex = 361
        Me.cboAdjPara_H09C.Tag = "&H09C"
        '
        'cboAdjPara_H09E
        '
        Me.cboAdjPara_H09E.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H09E.Enabled = False
        Me.cboAdjPara_H09E.FormattingEnabled = True
        Me.cboAdjPara_H09E.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H09E.Location = New System.Drawing.Point(368, 428)
        Me.cboAdjPara_H09E.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H09E.Name = "cboAdjPara_H09E"
        Me.cboAdjPara_H09E.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H09E.TabIndex = 362
        Me.cboAdjPara_H09E.Tag = "&H09E"
        '
        'cboAdjPara_H0A0
        '
        Me.cboAdjPara_H0A0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0A0.Enabled = False
        Me.cboAdjPara_H0A0.FormattingEnabled = True
        Me.cboAdjPara_H0A0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0A0.Location = New System.Drawing.Point(435, 428)
        Me.cboAdjPara_H0A0.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0A0.Name = "cboAdjPara_H0A0"
        Me.cboAdjPara_H0A0.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0A0.TabIndex = 363
        Me.cboAdjPara_H0A0.Tag = "&H0A0"
        '
        'cboAdjPara_H0A2
        '
        Me.cboAdjPara_H0A2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0A2.Enabled = False
        Me.cboAdjPara_H0A2.FormattingEnabled = True
        Me.cboAdjPara_H0A2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0A2.Location = New System.Drawing.Point(502, 427)
        Me.cboAdjPara_H0A2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0A2.Name = "cboAdjPara_H0A2"
        Me.cboAdjPara_H0A2.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0A2.TabIndex = 364
        Me.cboAdjPara_H0A2.Tag = "&H0A2"
        '
        'cboAdjPara_H0A4
        '
        Me.cboAdjPara_H0A4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0A4.Enabled = False
        Me.cboAdjPara_H0A4.FormattingEnabled = True
        Me.cboAdjPara_H0A4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0A4.Location = New System.Drawing.Point(569, 429)
        Me.cboAdjPara_H0A4.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0A4.Name = "cboAdjPara_H0A4"
        Me.cboAdjPara_H0A4.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0A4.TabIndex = 365
        Me.cboAdjPara_H0A4.Tag = "&H0A4"
        '
        'cboAdjPara_H0A6
        '
        Me.cboAdjPara_H0A6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0A6.Enabled = False
        Me.cboAdjPara_H0A6.FormattingEnabled = True
        Me.cboAdjPara_H0A6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0A6.Location = New System.Drawing.Point(636, 428)
        Me.cboAdjPara_H0A6.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0A6.Name = "cboAdjPara_H0A6"
        Me.cboAdjPara_H0A6.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0A6.TabIndex = 366
        Me.cboAdjPara_H0A6.Tag = "&H0A6"
        '
        'cboAdjPara_H0A8
        '
        Me.cboAdjPara_H0A8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0A8.Enabled = False
        Me.cboAdjPara_H0A8.FormattingEnabled = True
        Me.cboAdjPara_H0A8.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0A8.Location = New System.Drawing.Point(703, 428)
        Me.cboAdjPara_H0A8.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0A8.Name = "cboAdjPara_H0A8"
        Me.cboAdjPara_H0A8.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0A8.TabIndex = 367
        Me.cboAdjPara_H0A8.Tag = "&H0A8"
        '
        'cboAdjPara_H099
        '
        Me.cboAdjPara_H099.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H099.Enabled = False
        Me.cboAdjPara_H099.FormattingEnabled = True
    End Sub
End Class
