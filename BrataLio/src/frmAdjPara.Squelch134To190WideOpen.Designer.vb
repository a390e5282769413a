Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponentPart21()
    'cboAdjPara_H0C1 
    Me.cboAdjPara_H0C1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H0C1.Location = New System.Drawing.Point(164, 237)
    Me.cboAdjPara_H0C1.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H0C1.Name = "cboAdjPara_H0C1"
    Me.cboAdjPara_H0C1.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H0C1.TabIndex = 145
    Me.cboAdjPara_H0C1.Tag = "&H0C1"
    '
    'cboAdjPara_H0C3
    '
    Me.cboAdjPara_H0C3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H0C3.FormattingEnabled = True
    Me.cboAdjPara_H0C3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H0C3.Location = New System.Drawing.Point(232, 237)
    Me.cboAdjPara_H0C3.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H0C3.Name = "cboAdjPara_H0C3"
    Me.cboAdjPara_H0C3.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H0C3.TabIndex = 146
    Me.cboAdjPara_H0C3.Tag = "&H0C3"
    '
    'cboAdjPara_H0C5
    '
    Me.cboAdjPara_H0C5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H0C5.FormattingEnabled = True
    Me.cboAdjPara_H0C5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H0C5.Location = New System.Drawing.Point(300, 235)
    Me.cboAdjPara_H0C5.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H0C5.Name = "cboAdjPara_H0C5"
    Me.cboAdjPara_H0C5.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H0C5.TabIndex = 147
    Me.cboAdjPara_H0C5.Tag = "&H0C5"
    '
    'cboAdjPara_H0C7
    '
    Me.cboAdjPara_H0C7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H0C7.FormattingEnabled = True
    Me.cboAdjPara_H0C7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H0C7.Location = New System.Drawing.Point(368, 235)
    Me.cboAdjPara_H0C7.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H0C7.Name = "cboAdjPara_H0C7"
    Me.cboAdjPara_H0C7.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H0C7.TabIndex = 148
    Me.cboAdjPara_H0C7.Tag = "&H0C7"
    '
    'cboAdjPara_H0C9
    '
    Me.cboAdjPara_H0C9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H0C9.FormattingEnabled = True
    Me.cboAdjPara_H0C9.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H0C9.Location = New System.Drawing.Point(435, 235)
    Me.cboAdjPara_H0C9.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H0C9.Name = "cboAdjPara_H0C9"
    Me.cboAdjPara_H0C9.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H0C9.TabIndex = 149
    Me.cboAdjPara_H0C9.Tag = "&H0C9"
    '
    'cboAdjPara_H0CB
    '
    Me.cboAdjPara_H0CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H0CB.FormattingEnabled = True
    Me.cboAdjPara_H0CB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H0CB.Location = New System.Drawing.Point(502, 235)
    Me.cboAdjPara_H0CB.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H0CB.Name = "cboAdjPara_H0CB"
    Me.cboAdjPara_H0CB.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H0CB.TabIndex = 150
    Me.cboAdjPara_H0CB.Tag = "&H0CB"
    '
    'Label188
    '
    Me.Label188.ForeColor = System.Drawing.Color.Blue
    Me.Label188.Location = New System.Drawing.Point(633, 14)
    Me.Label188.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label188.Name = "Label188"
    Me.Label188.Size = New System.Drawing.Size(63, 24)
    Me.Label188.TabIndex = 130
    Me.Label188.Tag = "3"
    Me.Label188.Text = "180MHz"
    Me.Label188.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label187
    '
    Me.Label187.ForeColor = System.Drawing.Color.Blue
    Me.Label187.Location = New System.Drawing.Point(566, 14)
    Me.Label187.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label187.Name = "Label187"
    Me.Label187.Size = New System.Drawing.Size(63, 24)
    Me.Label187.TabIndex = 129
    Me.Label187.Tag = "3"
    Me.Label187.Text = "170MHz"
    Me.Label187.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label186
    '
    Me.Label186.ForeColor = System.Drawing.Color.Blue
    Me.Label186.Location = New System.Drawing.Point(499, 12)
    Me.Label186.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label186.Name = "Label186"
    Me.Label186.Size = New System.Drawing.Size(63, 24)
    Me.Label186.TabIndex = 128
    Me.Label186.Tag = "3"
    Me.Label186.Text = "160MHz"
    Me.Label186.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label185
    '
    Me.Label185.ForeColor = System.Drawing.Color.Blue
    Me.Label185.Location = New System.Drawing.Point(432, 14)
    Me.Label185.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label185.Name = "Label185"
    Me.Label185.Size = New System.Drawing.Size(63, 24)
    Me.Label185.TabIndex = 127
    Me.Label185.Tag = "3"
    Me.Label185.Text = "150MHz"
    Me.Label185.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label184
    '
    Me.Label184.ForeColor = System.Drawing.Color.Blue
    Me.Label184.Location = New System.Drawing.Point(365, 14)
    Me.Label184.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label184.Name = "Label184"
    Me.Label184.Size = New System.Drawing.Size(63, 24)
    Me.Label184.TabIndex = 126
    Me.Label184.Tag = "3"
    Me.Label184.Text = "140MHz"
    Me.Label184.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label183
    '
    Me.Label183.ForeColor = System.Drawing.Color.Blue
    Me.Label183.Location = New System.Drawing.Point(297, 14)
    Me.Label183.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label183.Name = "Label183"
    Me.Label183.Size = New System.Drawing.Size(63, 24)
    Me.Label183.TabIndex = 125
    Me.Label183.Tag = "3"
    Me.Label183.Text = "134MHz"
    Me.Label183.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'cboAdjPara_H0B0
    '
    Me.cboAdjPara_H0B0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H0B0.FormattingEnabled = True
    Me.cboAdjPara_H0B0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H0B0.Location = New System.Drawing.Point(300, 44)
    Me.cboAdjPara_H0B0.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H0B0.Name = "cboAdjPara_H0B0"
    Me.cboAdjPara_H0B0.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H0B0.TabIndex = 79
    Me.cboAdjPara_H0B0.Tag = "&H0B0"
    '
    'cboAdjPara_H0B2
    '
    Me.cboAdjPara_H0B2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H0B2.FormattingEnabled = True
    Me.cboAdjPara_H0B2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H0B2.Location = New System.Drawing.Point(368, 44)
    Me.cboAdjPara_H0B2.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H0B2.Name = "cboAdjPara_H0B2"
    Me.cboAdjPara_H0B2.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H0B2.TabIndex = 80
    Me.cboAdjPara_H0B2.Tag = "&H0B2"
    '
    'cboAdjPara_H0B4
    '
    Me.cboAdjPara_H0B4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H0B4.FormattingEnabled = True
    Me.cboAdjPara_H0B4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H0B4.Location = New System.Drawing.Point(435, 44)
    Me.cboAdjPara_H0B4.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H0B4.Name = "cboAdjPara_H0B4"
    Me.cboAdjPara_H0B4.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H0B4.TabIndex = 81
    Me.cboAdjPara_H0B4.Tag = "&H0B4"
    '
    'cboAdjPara_H0B6
    '
    Me.cboAdjPara_H0B6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H0B6.FormattingEnabled = True
    Me.cboAdjPara_H0B6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H0B6.Location = New System.Drawing.Point(502, 43)
    Me.cboAdjPara_H0B6.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H0B6.Name = "cboAdjPara_H0B6"
    Me.cboAdjPara_H0B6.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H0B6.TabIndex = 82
    Me.cboAdjPara_H0B6.Tag = "&H0B6"
    '
    'cboAdjPara_H0B8
    '
    Me.cboAdjPara_H0B8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H0B8.FormattingEnabled = True
    Me.cboAdjPara_H0B8.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H0B8.Location = New System.Drawing.Point(569, 45)
    Me.cboAdjPara_H0B8.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H0B8.Name = "cboAdjPara_H0B8"
    Me.cboAdjPara_H0B8.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H0B8.TabIndex = 83
    Me.cboAdjPara_H0B8.Tag = "&H0B8"
    '
    'cboAdjPara_H0BA
    '
    Me.cboAdjPara_H0BA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H0BA.FormattingEnabled = True
    Me.cboAdjPara_H0BA.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H0BA.Location = New System.Drawing.Point(636, 44)
    Me.cboAdjPara_H0BA.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H0BA.Name = "cboAdjPara_H0BA"
    Me.cboAdjPara_H0BA.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H0BA.TabIndex = 84
    Me.cboAdjPara_H0BA.Tag = "&H0BA"
    '
    'cboAdjPara_H060
    '
    Me.cboAdjPara_H060.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H060.Enabled = False
    Me.cboAdjPara_H060.FormattingEnabled = True
    Me.cboAdjPara_H060.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H060.Location = New System.Drawing.Point(300, 109)
    Me.cboAdjPara_H060.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H060.Name = "cboAdjPara_H060"
    Me.cboAdjPara_H060.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H060.TabIndex = 88
    Me.cboAdjPara_H060.Tag = "&H060"
    '
    'cboAdjPara_H062
    '
    Me.cboAdjPara_H062.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H062.Enabled = False
    Me.cboAdjPara_H062.FormattingEnabled = True
    Me.cboAdjPara_H062.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H062.Location = New System.Drawing.Point(368, 109)
    Me.cboAdjPara_H062.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H062.Name = "cboAdjPara_H062"
    Me.cboAdjPara_H062.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H062.TabIndex = 89
    Me.cboAdjPara_H062.Tag = "&H062"
    '
    'cboAdjPara_H064
    '
    Me.cboAdjPara_H064.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H064.Enabled = False
    Me.cboAdjPara_H064.FormattingEnabled = True
    Me.cboAdjPara_H064.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
    Me.cboAdjPara_H064.Location = New System.Drawing.Point(435, 109)
    Me.cboAdjPara_H064.Margin = New System.Windows.Forms.Padding(4)
    Me.cboAdjPara_H064.Name = "cboAdjPara_H064"
    Me.cboAdjPara_H064.Size = New System.Drawing.Size(62, 26)
    Me.cboAdjPara_H064.TabIndex = 90
    Me.cboAdjPara_H064.Tag = "&H064"
    '
    'cboAdjPara_H066
    '
    Me.cboAdjPara_H066.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboAdjPara_H066.Enabled = False
    Me.cboAdjPara_H066.FormattingEnabled = True
  End Sub
End Class
