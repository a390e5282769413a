Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart19()
        Me.cboAdjPara_H0FF.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0FF.Location = New System.Drawing.Point(232, 560)
        Me.cboAdjPara_H0FF.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0FF.Name = "cboAdjPara_H0FF"
        Me.cboAdjPara_H0FF.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0FF.TabIndex = 242
        Me.cboAdjPara_H0FF.Tag = "&H0FF"
        '
        'Label211
        '
        Me.Label211.ForeColor = System.Drawing.Color.Blue
        Me.Label211.Location = New System.Drawing.Point(700, 332)
        Me.Label211.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(63, 24)
        Me.Label211.TabIndex = 227
        Me.Label211.Tag = "3"
        Me.Label211.Text = "490MHz"
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label212
        '
        Me.Label212.ForeColor = System.Drawing.Color.Blue
        Me.Label212.Location = New System.Drawing.Point(633, 332)
        Me.Label212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(63, 24)
        Me.Label212.TabIndex = 226
        Me.Label212.Tag = "3"
        Me.Label212.Text = "480MHz"
        Me.Label212.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label213
        '
        Me.Label213.ForeColor = System.Drawing.Color.Blue
        Me.Label213.Location = New System.Drawing.Point(566, 332)
        Me.Label213.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(63, 24)
        Me.Label213.TabIndex = 225
        Me.Label213.Tag = "3"
        Me.Label213.Text = "470MHz"
        Me.Label213.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label214
        '
        Me.Label214.ForeColor = System.Drawing.Color.Blue
        Me.Label214.Location = New System.Drawing.Point(499, 330)
        Me.Label214.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(63, 24)
        Me.Label214.TabIndex = 224
        Me.Label214.Tag = "3"
        Me.Label214.Text = "460MHz"
        Me.Label214.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label215
        '
        Me.Label215.ForeColor = System.Drawing.Color.Blue
        Me.Label215.Location = New System.Drawing.Point(432, 332)
        Me.Label215.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(63, 24)
        Me.Label215.TabIndex = 223
        Me.Label215.Tag = "3"
        Me.Label215.Text = "450MHz"
        Me.Label215.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label216
        '
        Me.Label216.ForeColor = System.Drawing.Color.Blue
        Me.Label216.Location = New System.Drawing.Point(365, 332)
        Me.Label216.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(63, 24)
        Me.Label216.TabIndex = 222
        Me.Label216.Tag = "3"
        Me.Label216.Text = "440MHz"
        Me.Label216.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label217
        '
        Me.Label217.ForeColor = System.Drawing.Color.Blue
        Me.Label217.Location = New System.Drawing.Point(297, 332)
        Me.Label217.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(63, 24)
        Me.Label217.TabIndex = 221
        Me.Label217.Tag = "3"
        Me.Label217.Text = "430MHz"
        Me.Label217.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label218
        '
        Me.Label218.ForeColor = System.Drawing.Color.Blue
        Me.Label218.Location = New System.Drawing.Point(229, 332)
        Me.Label218.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(63, 24)
        Me.Label218.TabIndex = 220
        Me.Label218.Tag = "3"
        Me.Label218.Text = "420MHz"
        Me.Label218.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label219
        '
        Me.Label219.ForeColor = System.Drawing.Color.Blue
        Me.Label219.Location = New System.Drawing.Point(161, 332)
        Me.Label219.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(63, 24)
        Me.Label219.TabIndex = 219
        Me.Label219.Tag = "3"
        Me.Label219.Text = "410MHz"
        Me.Label219.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H0E6
        '
        Me.cboAdjPara_H0E6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0E6.FormattingEnabled = True
        Me.cboAdjPara_H0E6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0E6.Location = New System.Drawing.Point(96, 362)
        Me.cboAdjPara_H0E6.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0E6.Name = "cboAdjPara_H0E6"
        Me.cboAdjPara_H0E6.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0E6.TabIndex = 197
        Me.cboAdjPara_H0E6.Tag = "&H0E6"
        '
        'Label220
        '
        Me.Label220.ForeColor = System.Drawing.Color.Blue
        Me.Label220.Location = New System.Drawing.Point(98, 332)
        Me.Label220.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(63, 24)
        Me.Label220.TabIndex = 218
        Me.Label220.Tag = "3"
        Me.Label220.Text = "400MHz"
        Me.Label220.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_12
        '
        Me.lblAdjPara_12.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_12.Location = New System.Drawing.Point(7, 363)
        Me.lblAdjPara_12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_12.Name = "lblAdjPara_12"
        Me.lblAdjPara_12.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_12.TabIndex = 196
        Me.lblAdjPara_12.Tag = "12"
        Me.lblAdjPara_12.Text = "宽带开启"
        Me.lblAdjPara_12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_13
        '
        Me.lblAdjPara_13.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_13.Location = New System.Drawing.Point(7, 396)
        Me.lblAdjPara_13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_13.Name = "lblAdjPara_13"
        Me.lblAdjPara_13.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_13.TabIndex = 198
        Me.lblAdjPara_13.Tag = "13"
        Me.lblAdjPara_13.Text = "宽带关闭"
        Me.lblAdjPara_13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H0E7
        '
        Me.cboAdjPara_H0E7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0E7.FormattingEnabled = True
        Me.cboAdjPara_H0E7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0E7.Location = New System.Drawing.Point(96, 394)
        Me.cboAdjPara_H0E7.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0E7.Name = "cboAdjPara_H0E7"
        Me.cboAdjPara_H0E7.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0E7.TabIndex = 199
        Me.cboAdjPara_H0E7.Tag = "&H0E7"
        '
        'cboAdjPara_H0E8
        '
        Me.cboAdjPara_H0E8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0E8.FormattingEnabled = True
        Me.cboAdjPara_H0E8.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0E8.Location = New System.Drawing.Point(164, 363)
        Me.cboAdjPara_H0E8.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0E8.Name = "cboAdjPara_H0E8"
        Me.cboAdjPara_H0E8.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0E8.TabIndex = 200
        Me.cboAdjPara_H0E8.Tag = "&H0E8"
        '
        'cboAdjPara_H0EA
        '
        Me.cboAdjPara_H0EA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0EA.FormattingEnabled = True
        Me.cboAdjPara_H0EA.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0EA.Location = New System.Drawing.Point(232, 363)
        Me.cboAdjPara_H0EA.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0EA.Name = "cboAdjPara_H0EA"
        Me.cboAdjPara_H0EA.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0EA.TabIndex = 201
        Me.cboAdjPara_H0EA.Tag = "&H0EA"
        '
        'cboAdjPara_H0EC
        '
        Me.cboAdjPara_H0EC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0EC.FormattingEnabled = True
        Me.cboAdjPara_H0EC.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0EC.Location = New System.Drawing.Point(300, 362)
        Me.cboAdjPara_H0EC.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0EC.Name = "cboAdjPara_H0EC"
        Me.cboAdjPara_H0EC.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0EC.TabIndex = 202
        Me.cboAdjPara_H0EC.Tag = "&H0EC"
        '
        'cboAdjPara_H0EE
        '
        Me.cboAdjPara_H0EE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0EE.FormattingEnabled = True
        Me.cboAdjPara_H0EE.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0EE.Location = New System.Drawing.Point(368, 362)
        Me.cboAdjPara_H0EE.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0EE.Name = "cboAdjPara_H0EE"
        Me.cboAdjPara_H0EE.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0EE.TabIndex = 203
        Me.cboAdjPara_H0EE.Tag = "&H0EE"
        '
        'cboAdjPara_H0F0
        '
        Me.cboAdjPara_H0F0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0F0.FormattingEnabled = True
        Me.cboAdjPara_H0F0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0F0.Location = New System.Drawing.Point(435, 362)
        Me.cboAdjPara_H0F0.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0F0.Name = "cboAdjPara_H0F0"
        Me.cboAdjPara_H0F0.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0F0.TabIndex = 204
        Me.cboAdjPara_H0F0.Tag = "&H0F0"
        '
        'cboAdjPara_H0F2
        '
        Me.cboAdjPara_H0F2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0F2.FormattingEnabled = True
        Me.cboAdjPara_H0F2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0F2.Location = New System.Drawing.Point(502, 361)
        Me.cboAdjPara_H0F2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0F2.Name = "cboAdjPara_H0F2"
        Me.cboAdjPara_H0F2.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0F2.TabIndex = 205
        Me.cboAdjPara_H0F2.Tag = "&H0F2"
        '
        'cboAdjPara_H0F4
        '
        Me.cboAdjPara_H0F4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0F4.FormattingEnabled = True
        Me.cboAdjPara_H0F4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0F4.Location = New System.Drawing.Point(569, 363)
        Me.cboAdjPara_H0F4.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0F4.Name = "cboAdjPara_H0F4"
        Me.cboAdjPara_H0F4.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0F4.TabIndex = 206
        Me.cboAdjPara_H0F4.Tag = "&H0F4"
        '
        'cboAdjPara_H0F6
        '
        Me.cboAdjPara_H0F6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0F6.FormattingEnabled = True
        Me.cboAdjPara_H0F6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0F6.Location = New System.Drawing.Point(636, 362)
        Me.cboAdjPara_H0F6.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0F6.Name = "cboAdjPara_H0F6"
        Me.cboAdjPara_H0F6.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0F6.TabIndex = 207
        Me.cboAdjPara_H0F6.Tag = "&H0F6"
        '
        'cboAdjPara_H0F8
        '
        Me.cboAdjPara_H0F8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0F8.FormattingEnabled = True
        Me.cboAdjPara_H0F8.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0F8.Location = New System.Drawing.Point(703, 362)
        Me.cboAdjPara_H0F8.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0F8.Name = "cboAdjPara_H0F8"
        Me.cboAdjPara_H0F8.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0F8.TabIndex = 208
        Me.cboAdjPara_H0F8.Tag = "&H0F8"
        '
        'cboAdjPara_H0E9
        '
        Me.cboAdjPara_H0E9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0E9.FormattingEnabled = True
        Me.cboAdjPara_H0E9.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0E9.Location = New System.Drawing.Point(164, 396)
        Me.cboAdjPara_H0E9.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0E9.Name = "cboAdjPara_H0E9"
        Me.cboAdjPara_H0E9.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0E9.TabIndex = 209
        Me.cboAdjPara_H0E9.Tag = "&H0E9"
        '
        'cboAdjPara_H0EB
        '
        Me.cboAdjPara_H0EB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0EB.FormattingEnabled = True
        Me.cboAdjPara_H0EB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0EB.Location = New System.Drawing.Point(232, 396)
        Me.cboAdjPara_H0EB.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0EB.Name = "cboAdjPara_H0EB"
        Me.cboAdjPara_H0EB.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0EB.TabIndex = 210
        Me.cboAdjPara_H0EB.Tag = "&H0EB"
        '
        'cboAdjPara_H0ED
        '
        Me.cboAdjPara_H0ED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0ED.FormattingEnabled = True
    End Sub

End Class
