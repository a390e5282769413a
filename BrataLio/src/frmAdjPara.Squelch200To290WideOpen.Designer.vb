Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart20()
        Me.cboAdjPara_H0ED.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0ED.Location = New System.Drawing.Point(300, 394)
        Me.cboAdjPara_H0ED.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0ED.Name = "cboAdjPara_H0ED"
        Me.cboAdjPara_H0ED.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0ED.TabIndex = 211
        Me.cboAdjPara_H0ED.Tag = "&H0ED"
        '
        'cboAdjPara_H0EF
        '
        Me.cboAdjPara_H0EF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0EF.FormattingEnabled = True
        Me.cboAdjPara_H0EF.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0EF.Location = New System.Drawing.Point(368, 394)
        Me.cboAdjPara_H0EF.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0EF.Name = "cboAdjPara_H0EF"
        Me.cboAdjPara_H0EF.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0EF.TabIndex = 212
        Me.cboAdjPara_H0EF.Tag = "&H0EF"
        '
        'cboAdjPara_H0F1
        '
        Me.cboAdjPara_H0F1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0F1.FormattingEnabled = True
        Me.cboAdjPara_H0F1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0F1.Location = New System.Drawing.Point(435, 394)
        Me.cboAdjPara_H0F1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0F1.Name = "cboAdjPara_H0F1"
        Me.cboAdjPara_H0F1.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0F1.TabIndex = 213
        Me.cboAdjPara_H0F1.Tag = "&H0F1"
        '
        'cboAdjPara_H0F3
        '
        Me.cboAdjPara_H0F3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0F3.FormattingEnabled = True
        Me.cboAdjPara_H0F3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0F3.Location = New System.Drawing.Point(502, 394)
        Me.cboAdjPara_H0F3.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0F3.Name = "cboAdjPara_H0F3"
        Me.cboAdjPara_H0F3.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0F3.TabIndex = 214
        Me.cboAdjPara_H0F3.Tag = "&H0F3"
        '
        'cboAdjPara_H0F5
        '
        Me.cboAdjPara_H0F5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0F5.FormattingEnabled = True
        Me.cboAdjPara_H0F5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0F5.Location = New System.Drawing.Point(569, 396)
        Me.cboAdjPara_H0F5.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0F5.Name = "cboAdjPara_H0F5"
        Me.cboAdjPara_H0F5.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0F5.TabIndex = 215
        Me.cboAdjPara_H0F5.Tag = "&H0F5"
        '
        'cboAdjPara_H0F7
        '
        Me.cboAdjPara_H0F7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0F7.FormattingEnabled = True
        Me.cboAdjPara_H0F7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0F7.Location = New System.Drawing.Point(636, 394)
        Me.cboAdjPara_H0F7.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0F7.Name = "cboAdjPara_H0F7"
        Me.cboAdjPara_H0F7.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0F7.TabIndex = 216
        Me.cboAdjPara_H0F7.Tag = "&H0F7"
        '
        'cboAdjPara_H0F9
        '
        Me.cboAdjPara_H0F9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0F9.FormattingEnabled = True
        Me.cboAdjPara_H0F9.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0F9.Location = New System.Drawing.Point(703, 394)
        Me.cboAdjPara_H0F9.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0F9.Name = "cboAdjPara_H0F9"
        Me.cboAdjPara_H0F9.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0F9.TabIndex = 217
        Me.cboAdjPara_H0F9.Tag = "&H0F9"
        '
        'Label190
        '
        Me.Label190.ForeColor = System.Drawing.Color.Blue
        Me.Label190.Location = New System.Drawing.Point(499, 170)
        Me.Label190.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(63, 24)
        Me.Label190.TabIndex = 160
        Me.Label190.Tag = "3"
        Me.Label190.Text = "260MHz"
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label191
        '
        Me.Label191.ForeColor = System.Drawing.Color.Blue
        Me.Label191.Location = New System.Drawing.Point(432, 172)
        Me.Label191.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(63, 24)
        Me.Label191.TabIndex = 159
        Me.Label191.Tag = "3"
        Me.Label191.Text = "250MHz"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label192
        '
        Me.Label192.ForeColor = System.Drawing.Color.Blue
        Me.Label192.Location = New System.Drawing.Point(365, 172)
        Me.Label192.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(63, 24)
        Me.Label192.TabIndex = 158
        Me.Label192.Tag = "3"
        Me.Label192.Text = "240MHz"
        Me.Label192.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label193
        '
        Me.Label193.ForeColor = System.Drawing.Color.Blue
        Me.Label193.Location = New System.Drawing.Point(297, 172)
        Me.Label193.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(63, 24)
        Me.Label193.TabIndex = 157
        Me.Label193.Tag = "3"
        Me.Label193.Text = "230MHz"
        Me.Label193.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label194
        '
        Me.Label194.ForeColor = System.Drawing.Color.Blue
        Me.Label194.Location = New System.Drawing.Point(229, 172)
        Me.Label194.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(63, 24)
        Me.Label194.TabIndex = 156
        Me.Label194.Tag = "3"
        Me.Label194.Text = "220MHz"
        Me.Label194.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label195
        '
        Me.Label195.ForeColor = System.Drawing.Color.Blue
        Me.Label195.Location = New System.Drawing.Point(161, 172)
        Me.Label195.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(63, 24)
        Me.Label195.TabIndex = 155
        Me.Label195.Tag = "3"
        Me.Label195.Text = "210MHz"
        Me.Label195.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H0BE
        '
        Me.cboAdjPara_H0BE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0BE.FormattingEnabled = True
        Me.cboAdjPara_H0BE.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0BE.Location = New System.Drawing.Point(96, 202)
        Me.cboAdjPara_H0BE.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0BE.Name = "cboAdjPara_H0BE"
        Me.cboAdjPara_H0BE.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0BE.TabIndex = 133
        Me.cboAdjPara_H0BE.Tag = "&H0BE"
        '
        'Label196
        '
        Me.Label196.ForeColor = System.Drawing.Color.Blue
        Me.Label196.Location = New System.Drawing.Point(93, 176)
        Me.Label196.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(63, 24)
        Me.Label196.TabIndex = 154
        Me.Label196.Tag = "3"
        Me.Label196.Text = "200MHz"
        Me.Label196.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_4
        '
        Me.lblAdjPara_4.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_4.Location = New System.Drawing.Point(7, 203)
        Me.lblAdjPara_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_4.Name = "lblAdjPara_4"
        Me.lblAdjPara_4.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_4.TabIndex = 132
        Me.lblAdjPara_4.Tag = "4"
        Me.lblAdjPara_4.Text = "宽带开启"
        Me.lblAdjPara_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_5
        '
        Me.lblAdjPara_5.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_5.Location = New System.Drawing.Point(7, 237)
        Me.lblAdjPara_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_5.Name = "lblAdjPara_5"
        Me.lblAdjPara_5.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_5.TabIndex = 134
        Me.lblAdjPara_5.Tag = "5"
        Me.lblAdjPara_5.Text = "宽带关闭"
        Me.lblAdjPara_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H0BF
        '
        Me.cboAdjPara_H0BF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0BF.FormattingEnabled = True
        Me.cboAdjPara_H0BF.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0BF.Location = New System.Drawing.Point(96, 235)
        Me.cboAdjPara_H0BF.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0BF.Name = "cboAdjPara_H0BF"
        Me.cboAdjPara_H0BF.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0BF.TabIndex = 135
        Me.cboAdjPara_H0BF.Tag = "&H0BF"
        '
        'cboAdjPara_H0C0
        '
        Me.cboAdjPara_H0C0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0C0.FormattingEnabled = True
        Me.cboAdjPara_H0C0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0C0.Location = New System.Drawing.Point(164, 203)
        Me.cboAdjPara_H0C0.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0C0.Name = "cboAdjPara_H0C0"
        Me.cboAdjPara_H0C0.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0C0.TabIndex = 136
        Me.cboAdjPara_H0C0.Tag = "&H0C0"
        '
        'cboAdjPara_H0C2
        '
        Me.cboAdjPara_H0C2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0C2.FormattingEnabled = True
        Me.cboAdjPara_H0C2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0C2.Location = New System.Drawing.Point(232, 203)
        Me.cboAdjPara_H0C2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0C2.Name = "cboAdjPara_H0C2"
        Me.cboAdjPara_H0C2.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0C2.TabIndex = 137
        Me.cboAdjPara_H0C2.Tag = "&H0C2"
        '
        'cboAdjPara_H0C4
        '
        Me.cboAdjPara_H0C4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0C4.FormattingEnabled = True
        Me.cboAdjPara_H0C4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0C4.Location = New System.Drawing.Point(300, 202)
        Me.cboAdjPara_H0C4.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0C4.Name = "cboAdjPara_H0C4"
        Me.cboAdjPara_H0C4.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0C4.TabIndex = 138
        Me.cboAdjPara_H0C4.Tag = "&H0C4"
        '
        'cboAdjPara_H0C6
        '
        Me.cboAdjPara_H0C6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0C6.FormattingEnabled = True
        Me.cboAdjPara_H0C6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0C6.Location = New System.Drawing.Point(368, 202)
        Me.cboAdjPara_H0C6.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0C6.Name = "cboAdjPara_H0C6"
        Me.cboAdjPara_H0C6.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0C6.TabIndex = 139
        Me.cboAdjPara_H0C6.Tag = "&H0C6"
        '
        'cboAdjPara_H0C8
        '
        Me.cboAdjPara_H0C8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0C8.FormattingEnabled = True
        Me.cboAdjPara_H0C8.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0C8.Location = New System.Drawing.Point(435, 202)
        Me.cboAdjPara_H0C8.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0C8.Name = "cboAdjPara_H0C8"
        Me.cboAdjPara_H0C8.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0C8.TabIndex = 140
        Me.cboAdjPara_H0C8.Tag = "&H0C8"
        '
        'cboAdjPara_H0CA
        '
        Me.cboAdjPara_H0CA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0CA.FormattingEnabled = True
        Me.cboAdjPara_H0CA.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0CA.Location = New System.Drawing.Point(502, 201)
        Me.cboAdjPara_H0CA.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0CA.Name = "cboAdjPara_H0CA"
        Me.cboAdjPara_H0CA.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0CA.TabIndex = 141
        Me.cboAdjPara_H0CA.Tag = "&H0CA"
        '
        'cboAdjPara_H0C1
        '
        Me.cboAdjPara_H0C1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0C1.FormattingEnabled = True
    End Sub

End Class
