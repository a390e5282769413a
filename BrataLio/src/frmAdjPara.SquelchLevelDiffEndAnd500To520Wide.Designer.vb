Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart18()
        Me.cboAdjPara_H10A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H10A.Location = New System.Drawing.Point(92, 40)
        Me.cboAdjPara_H10A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H10A.Name = "cboAdjPara_H10A"
        Me.cboAdjPara_H10A.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H10A.TabIndex = 261
        Me.cboAdjPara_H10A.Tag = "&H10A"
        '
        'cboAdjPara_H112
        '
        Me.cboAdjPara_H112.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H112.FormattingEnabled = True
        Me.cboAdjPara_H112.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H112.Location = New System.Drawing.Point(628, 40)
        Me.cboAdjPara_H112.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H112.Name = "cboAdjPara_H112"
        Me.cboAdjPara_H112.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H112.TabIndex = 271
        Me.cboAdjPara_H112.Tag = "&H112"
        '
        'Label244
        '
        Me.Label244.ForeColor = System.Drawing.Color.Blue
        Me.Label244.Location = New System.Drawing.Point(88, 19)
        Me.Label244.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(63, 19)
        Me.Label244.TabIndex = 282
        Me.Label244.Tag = "3"
        Me.Label244.Text = "1"
        Me.Label244.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H111
        '
        Me.cboAdjPara_H111.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H111.FormattingEnabled = True
        Me.cboAdjPara_H111.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H111.Location = New System.Drawing.Point(561, 41)
        Me.cboAdjPara_H111.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H111.Name = "cboAdjPara_H111"
        Me.cboAdjPara_H111.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H111.TabIndex = 270
        Me.cboAdjPara_H111.Tag = "&H111"
        '
        'cboAdjPara_H110
        '
        Me.cboAdjPara_H110.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H110.FormattingEnabled = True
        Me.cboAdjPara_H110.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H110.Location = New System.Drawing.Point(494, 41)
        Me.cboAdjPara_H110.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H110.Name = "cboAdjPara_H110"
        Me.cboAdjPara_H110.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H110.TabIndex = 269
        Me.cboAdjPara_H110.Tag = "&H110"
        '
        'lblAdjPara_21
        '
        Me.lblAdjPara_21.ForeColor = System.Drawing.Color.Magenta
        Me.lblAdjPara_21.Location = New System.Drawing.Point(6, 71)
        Me.lblAdjPara_21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_21.Name = "lblAdjPara_21"
        Me.lblAdjPara_21.Size = New System.Drawing.Size(82, 26)
        Me.lblAdjPara_21.TabIndex = 262
        Me.lblAdjPara_21.Tag = "21"
        Me.lblAdjPara_21.Text = "窄带正差"
        Me.lblAdjPara_21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H10F
        '
        Me.cboAdjPara_H10F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H10F.FormattingEnabled = True
        Me.cboAdjPara_H10F.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H10F.Location = New System.Drawing.Point(427, 40)
        Me.cboAdjPara_H10F.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H10F.Name = "cboAdjPara_H10F"
        Me.cboAdjPara_H10F.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H10F.TabIndex = 268
        Me.cboAdjPara_H10F.Tag = "&H10F"
        '
        'cboAdjPara_H100
        '
        Me.cboAdjPara_H100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H100.FormattingEnabled = True
        Me.cboAdjPara_H100.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H100.Location = New System.Drawing.Point(92, 72)
        Me.cboAdjPara_H100.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H100.Name = "cboAdjPara_H100"
        Me.cboAdjPara_H100.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H100.TabIndex = 263
        Me.cboAdjPara_H100.Tag = "&H100"
        '
        'cboAdjPara_H10E
        '
        Me.cboAdjPara_H10E.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H10E.FormattingEnabled = True
        Me.cboAdjPara_H10E.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H10E.Location = New System.Drawing.Point(360, 40)
        Me.cboAdjPara_H10E.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H10E.Name = "cboAdjPara_H10E"
        Me.cboAdjPara_H10E.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H10E.TabIndex = 267
        Me.cboAdjPara_H10E.Tag = "&H10E"
        '
        'cboAdjPara_H10B
        '
        Me.cboAdjPara_H10B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H10B.FormattingEnabled = True
        Me.cboAdjPara_H10B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H10B.Location = New System.Drawing.Point(159, 41)
        Me.cboAdjPara_H10B.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H10B.Name = "cboAdjPara_H10B"
        Me.cboAdjPara_H10B.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H10B.TabIndex = 264
        Me.cboAdjPara_H10B.Tag = "&H10B"
        '
        'cboAdjPara_H10D
        '
        Me.cboAdjPara_H10D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H10D.FormattingEnabled = True
        Me.cboAdjPara_H10D.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H10D.Location = New System.Drawing.Point(293, 40)
        Me.cboAdjPara_H10D.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H10D.Name = "cboAdjPara_H10D"
        Me.cboAdjPara_H10D.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H10D.TabIndex = 266
        Me.cboAdjPara_H10D.Tag = "&H10D"
        '
        'cboAdjPara_H10C
        '
        Me.cboAdjPara_H10C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H10C.FormattingEnabled = True
        Me.cboAdjPara_H10C.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H10C.Location = New System.Drawing.Point(226, 41)
        Me.cboAdjPara_H10C.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H10C.Name = "cboAdjPara_H10C"
        Me.cboAdjPara_H10C.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H10C.TabIndex = 265
        Me.cboAdjPara_H10C.Tag = "&H10C"
        '
        'Label230
        '
        Me.Label230.ForeColor = System.Drawing.Color.Blue
        Me.Label230.Location = New System.Drawing.Point(229, 494)
        Me.Label230.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(63, 24)
        Me.Label230.TabIndex = 252
        Me.Label230.Tag = "3"
        Me.Label230.Text = "520MHz"
        Me.Label230.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label231
        '
        Me.Label231.ForeColor = System.Drawing.Color.Blue
        Me.Label231.Location = New System.Drawing.Point(161, 494)
        Me.Label231.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(63, 24)
        Me.Label231.TabIndex = 251
        Me.Label231.Tag = "3"
        Me.Label231.Text = "510MHz"
        Me.Label231.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H0FA
        '
        Me.cboAdjPara_H0FA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0FA.FormattingEnabled = True
        Me.cboAdjPara_H0FA.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0FA.Location = New System.Drawing.Point(96, 524)
        Me.cboAdjPara_H0FA.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0FA.Name = "cboAdjPara_H0FA"
        Me.cboAdjPara_H0FA.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0FA.TabIndex = 229
        Me.cboAdjPara_H0FA.Tag = "&H0FA"
        '
        'Label232
        '
        Me.Label232.ForeColor = System.Drawing.Color.Blue
        Me.Label232.Location = New System.Drawing.Point(93, 494)
        Me.Label232.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(63, 24)
        Me.Label232.TabIndex = 250
        Me.Label232.Tag = "3"
        Me.Label232.Text = "500MHz"
        Me.Label232.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_16
        '
        Me.lblAdjPara_16.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_16.Location = New System.Drawing.Point(7, 526)
        Me.lblAdjPara_16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_16.Name = "lblAdjPara_16"
        Me.lblAdjPara_16.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_16.TabIndex = 228
        Me.lblAdjPara_16.Tag = "16"
        Me.lblAdjPara_16.Text = "宽带开启"
        Me.lblAdjPara_16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_17
        '
        Me.lblAdjPara_17.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_17.Location = New System.Drawing.Point(7, 560)
        Me.lblAdjPara_17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_17.Name = "lblAdjPara_17"
        Me.lblAdjPara_17.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_17.TabIndex = 230
        Me.lblAdjPara_17.Tag = "17"
        Me.lblAdjPara_17.Text = "宽带关闭"
        Me.lblAdjPara_17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H0FB
        '
        Me.cboAdjPara_H0FB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0FB.FormattingEnabled = True
        Me.cboAdjPara_H0FB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0FB.Location = New System.Drawing.Point(96, 559)
        Me.cboAdjPara_H0FB.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0FB.Name = "cboAdjPara_H0FB"
        Me.cboAdjPara_H0FB.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0FB.TabIndex = 231
        Me.cboAdjPara_H0FB.Tag = "&H0FB"
        '
        'cboAdjPara_H0FC
        '
        Me.cboAdjPara_H0FC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0FC.FormattingEnabled = True
        Me.cboAdjPara_H0FC.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0FC.Location = New System.Drawing.Point(164, 526)
        Me.cboAdjPara_H0FC.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0FC.Name = "cboAdjPara_H0FC"
        Me.cboAdjPara_H0FC.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0FC.TabIndex = 232
        Me.cboAdjPara_H0FC.Tag = "&H0FC"
        '
        'cboAdjPara_H0FE
        '
        Me.cboAdjPara_H0FE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0FE.FormattingEnabled = True
        Me.cboAdjPara_H0FE.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0FE.Location = New System.Drawing.Point(232, 526)
        Me.cboAdjPara_H0FE.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0FE.Name = "cboAdjPara_H0FE"
        Me.cboAdjPara_H0FE.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0FE.TabIndex = 233
        Me.cboAdjPara_H0FE.Tag = "&H0FE"
        '
        'cboAdjPara_H0FD
        '
        Me.cboAdjPara_H0FD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0FD.FormattingEnabled = True
        Me.cboAdjPara_H0FD.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0FD.Location = New System.Drawing.Point(164, 560)
        Me.cboAdjPara_H0FD.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0FD.Name = "cboAdjPara_H0FD"
        Me.cboAdjPara_H0FD.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0FD.TabIndex = 241
        Me.cboAdjPara_H0FD.Tag = "&H0FD"
        '
        'cboAdjPara_H0FF
        '
        Me.cboAdjPara_H0FF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0FF.FormattingEnabled = True
    End Sub
End Class
