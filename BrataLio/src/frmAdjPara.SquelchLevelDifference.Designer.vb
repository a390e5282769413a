Partial Class frmAdjPara
	Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart17()
		Me.cboAdjPara_H0B5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H0B5.Location = New System.Drawing.Point(435, 76)
		Me.cboAdjPara_H0B5.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H0B5.Name = "cboAdjPara_H0B5"
		Me.cboAdjPara_H0B5.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H0B5.TabIndex = 295
		Me.cboAdjPara_H0B5.Tag = "&H0B5"
		Me.cboAdjPara_H0B7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H0B7.FormattingEnabled = True
		Me.cboAdjPara_H0B7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H0B7.Location = New System.Drawing.Point(502, 76)
		Me.cboAdjPara_H0B7.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H0B7.Name = "cboAdjPara_H0B7"
		Me.cboAdjPara_H0B7.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H0B7.TabIndex = 296
		Me.cboAdjPara_H0B7.Tag = "&H0B7"
		Me.cboAdjPara_H0B9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H0B9.FormattingEnabled = True
		Me.cboAdjPara_H0B9.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H0B9.Location = New System.Drawing.Point(569, 78)
		Me.cboAdjPara_H0B9.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H0B9.Name = "cboAdjPara_H0B9"
		Me.cboAdjPara_H0B9.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H0B9.TabIndex = 297
		Me.cboAdjPara_H0B9.Tag = "&H0B9"
		Me.cboAdjPara_H0BB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H0BB.FormattingEnabled = True
		Me.cboAdjPara_H0BB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H0BB.Location = New System.Drawing.Point(636, 76)
		Me.cboAdjPara_H0BB.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H0BB.Name = "cboAdjPara_H0BB"
		Me.cboAdjPara_H0BB.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H0BB.TabIndex = 298
		Me.cboAdjPara_H0BB.Tag = "&H0BB"
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H102)
		Me.grbAdjPara_4.Controls.Add(Me.lblAdjPara_20)
		Me.grbAdjPara_4.Controls.Add(Me.Label235)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H109)
		Me.grbAdjPara_4.Controls.Add(Me.Label236)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H108)
		Me.grbAdjPara_4.Controls.Add(Me.Label237)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H107)
		Me.grbAdjPara_4.Controls.Add(Me.Label238)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H106)
		Me.grbAdjPara_4.Controls.Add(Me.Label239)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H105)
		Me.grbAdjPara_4.Controls.Add(Me.Label240)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H104)
		Me.grbAdjPara_4.Controls.Add(Me.Label241)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H103)
		Me.grbAdjPara_4.Controls.Add(Me.Label242)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H101)
		Me.grbAdjPara_4.Controls.Add(Me.Label243)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H113)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H10A)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H112)
		Me.grbAdjPara_4.Controls.Add(Me.Label244)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H111)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H110)
		Me.grbAdjPara_4.Controls.Add(Me.lblAdjPara_21)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H10F)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H100)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H10E)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H10B)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H10D)
		Me.grbAdjPara_4.Controls.Add(Me.cboAdjPara_H10C)
		Me.grbAdjPara_4.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.grbAdjPara_4.Location = New System.Drawing.Point(4, 659)
		Me.grbAdjPara_4.Margin = New System.Windows.Forms.Padding(4)
		Me.grbAdjPara_4.Name = "grbAdjPara_4"
		Me.grbAdjPara_4.Padding = New System.Windows.Forms.Padding(4)
		Me.grbAdjPara_4.Size = New System.Drawing.Size(764, 113)
		Me.grbAdjPara_4.TabIndex = 292
		Me.grbAdjPara_4.TabStop = False
		Me.grbAdjPara_4.Text = "静噪级别差值[增加]"
		Me.cboAdjPara_H102.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H102.FormattingEnabled = True
		Me.cboAdjPara_H102.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H102.Location = New System.Drawing.Point(226, 74)
		Me.cboAdjPara_H102.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H102.Name = "cboAdjPara_H102"
		Me.cboAdjPara_H102.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H102.TabIndex = 274
		Me.cboAdjPara_H102.Tag = "&H102"
		Me.lblAdjPara_20.ForeColor = System.Drawing.Color.Red
		Me.lblAdjPara_20.Location = New System.Drawing.Point(6, 40)
		Me.lblAdjPara_20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblAdjPara_20.Name = "lblAdjPara_20"
		Me.lblAdjPara_20.Size = New System.Drawing.Size(82, 26)
		Me.lblAdjPara_20.TabIndex = 260
		Me.lblAdjPara_20.Tag = "20"
		Me.lblAdjPara_20.Text = "宽带正差"
		Me.lblAdjPara_20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Label235.ForeColor = System.Drawing.Color.Blue
		Me.Label235.Location = New System.Drawing.Point(682, 19)
		Me.Label235.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label235.Name = "Label235"
		Me.Label235.Size = New System.Drawing.Size(63, 19)
		Me.Label235.TabIndex = 291
		Me.Label235.Tag = "3"
		Me.Label235.Text = "10"
		Me.Label235.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cboAdjPara_H109.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H109.FormattingEnabled = True
		Me.cboAdjPara_H109.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H109.Location = New System.Drawing.Point(695, 72)
		Me.cboAdjPara_H109.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H109.Name = "cboAdjPara_H109"
		Me.cboAdjPara_H109.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H109.TabIndex = 281
		Me.cboAdjPara_H109.Tag = "&H109"
		Me.Label236.ForeColor = System.Drawing.Color.Blue
		Me.Label236.Location = New System.Drawing.Point(616, 19)
		Me.Label236.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label236.Name = "Label236"
		Me.Label236.Size = New System.Drawing.Size(63, 19)
		Me.Label236.TabIndex = 290
		Me.Label236.Tag = "3"
		Me.Label236.Text = "9"
		Me.Label236.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cboAdjPara_H108.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H108.FormattingEnabled = True
		Me.cboAdjPara_H108.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H108.Location = New System.Drawing.Point(628, 72)
		Me.cboAdjPara_H108.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H108.Name = "cboAdjPara_H108"
		Me.cboAdjPara_H108.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H108.TabIndex = 280
		Me.cboAdjPara_H108.Tag = "&H108"
		Me.Label237.ForeColor = System.Drawing.Color.Blue
		Me.Label237.Location = New System.Drawing.Point(550, 19)
		Me.Label237.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label237.Name = "Label237"
		Me.Label237.Size = New System.Drawing.Size(63, 19)
		Me.Label237.TabIndex = 289
		Me.Label237.Tag = "3"
		Me.Label237.Text = "8"
		Me.Label237.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cboAdjPara_H107.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H107.FormattingEnabled = True
		Me.cboAdjPara_H107.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H107.Location = New System.Drawing.Point(561, 74)
		Me.cboAdjPara_H107.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H107.Name = "cboAdjPara_H107"
		Me.cboAdjPara_H107.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H107.TabIndex = 279
		Me.cboAdjPara_H107.Tag = "&H107"
		Me.Label238.ForeColor = System.Drawing.Color.Blue
		Me.Label238.Location = New System.Drawing.Point(484, 19)
		Me.Label238.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label238.Name = "Label238"
		Me.Label238.Size = New System.Drawing.Size(63, 19)
		Me.Label238.TabIndex = 288
		Me.Label238.Tag = "3"
		Me.Label238.Text = "7"
		Me.Label238.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cboAdjPara_H106.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H106.FormattingEnabled = True
		Me.cboAdjPara_H106.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H106.Location = New System.Drawing.Point(494, 74)
		Me.cboAdjPara_H106.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H106.Name = "cboAdjPara_H106"
		Me.cboAdjPara_H106.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H106.TabIndex = 278
		Me.cboAdjPara_H106.Tag = "&H106"
		Me.Label239.ForeColor = System.Drawing.Color.Blue
		Me.Label239.Location = New System.Drawing.Point(418, 19)
		Me.Label239.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label239.Name = "Label239"
		Me.Label239.Size = New System.Drawing.Size(63, 19)
		Me.Label239.TabIndex = 287
		Me.Label239.Tag = "3"
		Me.Label239.Text = "6"
		Me.Label239.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cboAdjPara_H105.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H105.FormattingEnabled = True
		Me.cboAdjPara_H105.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H105.Location = New System.Drawing.Point(427, 72)
		Me.cboAdjPara_H105.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H105.Name = "cboAdjPara_H105"
		Me.cboAdjPara_H105.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H105.TabIndex = 277
		Me.cboAdjPara_H105.Tag = "&H105"
		Me.Label240.ForeColor = System.Drawing.Color.Blue
		Me.Label240.Location = New System.Drawing.Point(352, 19)
		Me.Label240.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label240.Name = "Label240"
		Me.Label240.Size = New System.Drawing.Size(63, 19)
		Me.Label240.TabIndex = 286
		Me.Label240.Tag = "3"
		Me.Label240.Text = "5"
		Me.Label240.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cboAdjPara_H104.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H104.FormattingEnabled = True
		Me.cboAdjPara_H104.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H104.Location = New System.Drawing.Point(360, 72)
		Me.cboAdjPara_H104.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H104.Name = "cboAdjPara_H104"
		Me.cboAdjPara_H104.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H104.TabIndex = 276
		Me.cboAdjPara_H104.Tag = "&H104"
		Me.Label241.ForeColor = System.Drawing.Color.Blue
		Me.Label241.Location = New System.Drawing.Point(286, 19)
		Me.Label241.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label241.Name = "Label241"
		Me.Label241.Size = New System.Drawing.Size(63, 19)
		Me.Label241.TabIndex = 285
		Me.Label241.Tag = "3"
		Me.Label241.Text = "4"
		Me.Label241.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cboAdjPara_H103.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H103.FormattingEnabled = True
		Me.cboAdjPara_H103.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H103.Location = New System.Drawing.Point(293, 72)
		Me.cboAdjPara_H103.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H103.Name = "cboAdjPara_H103"
		Me.cboAdjPara_H103.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H103.TabIndex = 275
		Me.cboAdjPara_H103.Tag = "&H103"
		Me.Label242.ForeColor = System.Drawing.Color.Blue
		Me.Label242.Location = New System.Drawing.Point(220, 19)
		Me.Label242.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label242.Name = "Label242"
		Me.Label242.Size = New System.Drawing.Size(63, 19)
		Me.Label242.TabIndex = 284
		Me.Label242.Tag = "3"
		Me.Label242.Text = "3"
		Me.Label242.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cboAdjPara_H101.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H101.FormattingEnabled = True
		Me.cboAdjPara_H101.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H101.Location = New System.Drawing.Point(159, 74)
		Me.cboAdjPara_H101.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H101.Name = "cboAdjPara_H101"
		Me.cboAdjPara_H101.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H101.TabIndex = 273
		Me.cboAdjPara_H101.Tag = "&H101"
		Me.Label243.ForeColor = System.Drawing.Color.Blue
		Me.Label243.Location = New System.Drawing.Point(154, 19)
		Me.Label243.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label243.Name = "Label243"
		Me.Label243.Size = New System.Drawing.Size(63, 19)
		Me.Label243.TabIndex = 283
		Me.Label243.Tag = "3"
		Me.Label243.Text = "2"
		Me.Label243.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cboAdjPara_H113.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H113.FormattingEnabled = True
		Me.cboAdjPara_H113.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
		Me.cboAdjPara_H113.Location = New System.Drawing.Point(695, 40)
		Me.cboAdjPara_H113.Margin = New System.Windows.Forms.Padding(4)
		Me.cboAdjPara_H113.Name = "cboAdjPara_H113"
		Me.cboAdjPara_H113.Size = New System.Drawing.Size(62, 26)
		Me.cboAdjPara_H113.TabIndex = 272
		Me.cboAdjPara_H113.Tag = "&H113"
		Me.cboAdjPara_H10A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAdjPara_H10A.FormattingEnabled = True

	End Sub

#End Region
End Class
