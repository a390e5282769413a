Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    '需要由 Windows 窗体设计器使用，不要用代码编辑器修改它。
    '可使用 Windows 窗体设计器修改它。

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart15()
        Me.cboAdjPara_H099.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H099.Location = New System.Drawing.Point(164, 462)
        Me.cboAdjPara_H099.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H099.Name = "cboAdjPara_H099"
        Me.cboAdjPara_H099.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H099.TabIndex = 368
        Me.cboAdjPara_H099.Tag = "&H099"
        '
        'cboAdjPara_H09B
        '
        Me.cboAdjPara_H09B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H09B.Enabled = False
        Me.cboAdjPara_H09B.FormattingEnabled = True
        Me.cboAdjPara_H09B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H09B.Location = New System.Drawing.Point(232, 462)
        Me.cboAdjPara_H09B.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H09B.Name = "cboAdjPara_H09B"
        Me.cboAdjPara_H09B.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H09B.TabIndex = 369
        Me.cboAdjPara_H09B.Tag = "&H09B"
        '
        'cboAdjPara_H09D
        '
        Me.cboAdjPara_H09D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H09D.Enabled = False
        Me.cboAdjPara_H09D.FormattingEnabled = True
        Me.cboAdjPara_H09D.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H09D.Location = New System.Drawing.Point(300, 460)
        Me.cboAdjPara_H09D.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H09D.Name = "cboAdjPara_H09D"
        Me.cboAdjPara_H09D.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H09D.TabIndex = 370
        Me.cboAdjPara_H09D.Tag = "&H09D"
        '
        'cboAdjPara_H09F
        '
        Me.cboAdjPara_H09F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H09F.Enabled = False
        Me.cboAdjPara_H09F.FormattingEnabled = True
        Me.cboAdjPara_H09F.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H09F.Location = New System.Drawing.Point(368, 460)
        Me.cboAdjPara_H09F.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H09F.Name = "cboAdjPara_H09F"
        Me.cboAdjPara_H09F.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H09F.TabIndex = 371
        Me.cboAdjPara_H09F.Tag = "&H09F"
        '
        'cboAdjPara_H0A1
        '
        Me.cboAdjPara_H0A1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0A1.Enabled = False
        Me.cboAdjPara_H0A1.FormattingEnabled = True
        Me.cboAdjPara_H0A1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0A1.Location = New System.Drawing.Point(435, 460)
        Me.cboAdjPara_H0A1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0A1.Name = "cboAdjPara_H0A1"
        Me.cboAdjPara_H0A1.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0A1.TabIndex = 372
        Me.cboAdjPara_H0A1.Tag = "&H0A1"
        '
        'cboAdjPara_H0A3
        '
        Me.cboAdjPara_H0A3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0A3.Enabled = False
        Me.cboAdjPara_H0A3.FormattingEnabled = True
        Me.cboAdjPara_H0A3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0A3.Location = New System.Drawing.Point(502, 460)
        Me.cboAdjPara_H0A3.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0A3.Name = "cboAdjPara_H0A3"
        Me.cboAdjPara_H0A3.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0A3.TabIndex = 373
        Me.cboAdjPara_H0A3.Tag = "&H0A3"
        '
        'cboAdjPara_H0A5
        '
        Me.cboAdjPara_H0A5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0A5.Enabled = False
        Me.cboAdjPara_H0A5.FormattingEnabled = True
        Me.cboAdjPara_H0A5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0A5.Location = New System.Drawing.Point(569, 462)
        Me.cboAdjPara_H0A5.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0A5.Name = "cboAdjPara_H0A5"
        Me.cboAdjPara_H0A5.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0A5.TabIndex = 374
        Me.cboAdjPara_H0A5.Tag = "&H0A5"
        '
        'cboAdjPara_H0A7
        '
        Me.cboAdjPara_H0A7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0A7.Enabled = False
        Me.cboAdjPara_H0A7.FormattingEnabled = True
        Me.cboAdjPara_H0A7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0A7.Location = New System.Drawing.Point(636, 460)
        Me.cboAdjPara_H0A7.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0A7.Name = "cboAdjPara_H0A7"
        Me.cboAdjPara_H0A7.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0A7.TabIndex = 375
        Me.cboAdjPara_H0A7.Tag = "&H0A7"
        '
        'cboAdjPara_H0A9
        '
        Me.cboAdjPara_H0A9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0A9.Enabled = False
        Me.cboAdjPara_H0A9.FormattingEnabled = True
        Me.cboAdjPara_H0A9.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0A9.Location = New System.Drawing.Point(703, 460)
        Me.cboAdjPara_H0A9.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0A9.Name = "cboAdjPara_H0A9"
        Me.cboAdjPara_H0A9.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0A9.TabIndex = 376
        Me.cboAdjPara_H0A9.Tag = "&H0A9"
        '
        'cboAdjPara_H06E
        '
        Me.cboAdjPara_H06E.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H06E.Enabled = False
        Me.cboAdjPara_H06E.FormattingEnabled = True
        Me.cboAdjPara_H06E.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H06E.Location = New System.Drawing.Point(96, 267)
        Me.cboAdjPara_H06E.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H06E.Name = "cboAdjPara_H06E"
        Me.cboAdjPara_H06E.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H06E.TabIndex = 312
        Me.cboAdjPara_H06E.Tag = "&H06E"
        '
        'lblAdjPara_6
        '
        Me.lblAdjPara_6.ForeColor = System.Drawing.Color.Magenta
        Me.lblAdjPara_6.Location = New System.Drawing.Point(7, 268)
        Me.lblAdjPara_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_6.Name = "lblAdjPara_6"
        Me.lblAdjPara_6.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_6.TabIndex = 311
        Me.lblAdjPara_6.Tag = "6"
        Me.lblAdjPara_6.Text = "窄带开启"
        Me.lblAdjPara_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_7
        '
        Me.lblAdjPara_7.ForeColor = System.Drawing.Color.Magenta
        Me.lblAdjPara_7.Location = New System.Drawing.Point(7, 301)
        Me.lblAdjPara_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_7.Name = "lblAdjPara_7"
        Me.lblAdjPara_7.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_7.TabIndex = 313
        Me.lblAdjPara_7.Tag = "7"
        Me.lblAdjPara_7.Text = "窄带关闭"
        Me.lblAdjPara_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H06F
        '
        Me.cboAdjPara_H06F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H06F.Enabled = False
        Me.cboAdjPara_H06F.FormattingEnabled = True
        Me.cboAdjPara_H06F.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H06F.Location = New System.Drawing.Point(96, 299)
        Me.cboAdjPara_H06F.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H06F.Name = "cboAdjPara_H06F"
        Me.cboAdjPara_H06F.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H06F.TabIndex = 314
        Me.cboAdjPara_H06F.Tag = "&H06F"
        '
        'cboAdjPara_H070
        '
        Me.cboAdjPara_H070.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H070.Enabled = False
        Me.cboAdjPara_H070.FormattingEnabled = True
        Me.cboAdjPara_H070.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H070.Location = New System.Drawing.Point(164, 268)
        Me.cboAdjPara_H070.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H070.Name = "cboAdjPara_H070"
        Me.cboAdjPara_H070.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H070.TabIndex = 315
        Me.cboAdjPara_H070.Tag = "&H070"
        '
        'cboAdjPara_H072
        '
        Me.cboAdjPara_H072.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H072.Enabled = False
        Me.cboAdjPara_H072.FormattingEnabled = True
        Me.cboAdjPara_H072.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H072.Location = New System.Drawing.Point(232, 268)
        Me.cboAdjPara_H072.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H072.Name = "cboAdjPara_H072"
        Me.cboAdjPara_H072.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H072.TabIndex = 316
        Me.cboAdjPara_H072.Tag = "&H072"
        '
        'cboAdjPara_H074
        '
        Me.cboAdjPara_H074.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H074.Enabled = False
        Me.cboAdjPara_H074.FormattingEnabled = True
        Me.cboAdjPara_H074.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H074.Location = New System.Drawing.Point(300, 267)
        Me.cboAdjPara_H074.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H074.Name = "cboAdjPara_H074"
        Me.cboAdjPara_H074.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H074.TabIndex = 317
        Me.cboAdjPara_H074.Tag = "&H074"
        '
        'cboAdjPara_H076
        '
        Me.cboAdjPara_H076.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H076.Enabled = False
        Me.cboAdjPara_H076.FormattingEnabled = True
        Me.cboAdjPara_H076.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H076.Location = New System.Drawing.Point(368, 267)
        Me.cboAdjPara_H076.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H076.Name = "cboAdjPara_H076"
        Me.cboAdjPara_H076.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H076.TabIndex = 318
        Me.cboAdjPara_H076.Tag = "&H076"
        '
        'cboAdjPara_H078
        '
        Me.cboAdjPara_H078.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H078.Enabled = False
        Me.cboAdjPara_H078.FormattingEnabled = True
        Me.cboAdjPara_H078.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H078.Location = New System.Drawing.Point(435, 267)
        Me.cboAdjPara_H078.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H078.Name = "cboAdjPara_H078"
        Me.cboAdjPara_H078.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H078.TabIndex = 319
        Me.cboAdjPara_H078.Tag = "&H078"
        '
        'cboAdjPara_H07A
        '
        Me.cboAdjPara_H07A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H07A.Enabled = False
        Me.cboAdjPara_H07A.FormattingEnabled = True
    End Sub
End Class
