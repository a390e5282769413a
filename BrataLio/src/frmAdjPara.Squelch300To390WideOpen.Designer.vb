Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart24()
        Me.cboAdjPara_H093.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H093.Location = New System.Drawing.Point(1086, 167)
        Me.cboAdjPara_H093.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H093.Name = "cboAdjPara_H093"
        Me.cboAdjPara_H093.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H093.TabIndex = 427
        Me.cboAdjPara_H093.Tag = "&H093"
        '
        'cboAdjPara_H095
        '
        Me.cboAdjPara_H095.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H095.Enabled = False
        Me.cboAdjPara_H095.FormattingEnabled = True
        Me.cboAdjPara_H095.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H095.Location = New System.Drawing.Point(1158, 167)
        Me.cboAdjPara_H095.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H095.Name = "cboAdjPara_H095"
        Me.cboAdjPara_H095.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H095.TabIndex = 428
        Me.cboAdjPara_H095.Tag = "&H095"
        '
        'Label199
        '
        Me.Label199.ForeColor = System.Drawing.Color.Black
        Me.Label199.Location = New System.Drawing.Point(1155, 19)
        Me.Label199.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(63, 24)
        Me.Label199.TabIndex = 398
        Me.Label199.Tag = "3"
        Me.Label199.Text = "390MHz"
        Me.Label199.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label200
        '
        Me.Label200.ForeColor = System.Drawing.Color.Black
        Me.Label200.Location = New System.Drawing.Point(1083, 19)
        Me.Label200.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(63, 24)
        Me.Label200.TabIndex = 397
        Me.Label200.Tag = "3"
        Me.Label200.Text = "380MHz"
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label201
        '
        Me.Label201.ForeColor = System.Drawing.Color.Black
        Me.Label201.Location = New System.Drawing.Point(1011, 19)
        Me.Label201.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(63, 24)
        Me.Label201.TabIndex = 396
        Me.Label201.Tag = "3"
        Me.Label201.Text = "370MHz"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label202
        '
        Me.Label202.ForeColor = System.Drawing.Color.Black
        Me.Label202.Location = New System.Drawing.Point(939, 19)
        Me.Label202.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(63, 24)
        Me.Label202.TabIndex = 395
        Me.Label202.Tag = "3"
        Me.Label202.Text = "360MHz"
        Me.Label202.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label203
        '
        Me.Label203.ForeColor = System.Drawing.Color.Black
        Me.Label203.Location = New System.Drawing.Point(867, 19)
        Me.Label203.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(63, 24)
        Me.Label203.TabIndex = 394
        Me.Label203.Tag = "3"
        Me.Label203.Text = "350MHz"
        Me.Label203.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label204
        '
        Me.Label204.ForeColor = System.Drawing.Color.Black
        Me.Label204.Location = New System.Drawing.Point(795, 19)
        Me.Label204.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(63, 24)
        Me.Label204.TabIndex = 393
        Me.Label204.Tag = "3"
        Me.Label204.Text = "340MHz"
        Me.Label204.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label205
        '
        Me.Label205.ForeColor = System.Drawing.Color.Black
        Me.Label205.Location = New System.Drawing.Point(723, 19)
        Me.Label205.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(63, 24)
        Me.Label205.TabIndex = 392
        Me.Label205.Tag = "3"
        Me.Label205.Text = "330MHz"
        Me.Label205.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label206
        '
        Me.Label206.ForeColor = System.Drawing.Color.Black
        Me.Label206.Location = New System.Drawing.Point(651, 19)
        Me.Label206.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(63, 24)
        Me.Label206.TabIndex = 391
        Me.Label206.Tag = "3"
        Me.Label206.Text = "320MHz"
        Me.Label206.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label207
        '
        Me.Label207.ForeColor = System.Drawing.Color.Black
        Me.Label207.Location = New System.Drawing.Point(579, 19)
        Me.Label207.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(63, 24)
        Me.Label207.TabIndex = 390
        Me.Label207.Tag = "3"
        Me.Label207.Text = "310MHz"
        Me.Label207.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H0D2
        '
        Me.cboAdjPara_H0D2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0D2.FormattingEnabled = True
        Me.cboAdjPara_H0D2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0D2.Location = New System.Drawing.Point(510, 49)
        Me.cboAdjPara_H0D2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0D2.Name = "cboAdjPara_H0D2"
        Me.cboAdjPara_H0D2.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0D2.TabIndex = 368
        Me.cboAdjPara_H0D2.Tag = "&H0D2"
        '
        'Label208
        '
        Me.Label208.ForeColor = System.Drawing.Color.Black
        Me.Label208.Location = New System.Drawing.Point(507, 19)
        Me.Label208.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(63, 24)
        Me.Label208.TabIndex = 389
        Me.Label208.Tag = "3"
        Me.Label208.Text = "300MHz"
        Me.Label208.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_8
        '
        Me.lblAdjPara_8.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_8.Location = New System.Drawing.Point(421, 50)
        Me.lblAdjPara_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_8.Name = "lblAdjPara_8"
        Me.lblAdjPara_8.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_8.TabIndex = 367
        Me.lblAdjPara_8.Tag = "8"
        Me.lblAdjPara_8.Text = "宽带开启"
        Me.lblAdjPara_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_9
        '
        Me.lblAdjPara_9.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_9.Location = New System.Drawing.Point(421, 89)
        Me.lblAdjPara_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_9.Name = "lblAdjPara_9"
        Me.lblAdjPara_9.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_9.TabIndex = 369
        Me.lblAdjPara_9.Tag = "9"
        Me.lblAdjPara_9.Text = "宽带关闭"
        Me.lblAdjPara_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H0D3
        '
        Me.cboAdjPara_H0D3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0D3.FormattingEnabled = True
        Me.cboAdjPara_H0D3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0D3.Location = New System.Drawing.Point(510, 87)
        Me.cboAdjPara_H0D3.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0D3.Name = "cboAdjPara_H0D3"
        Me.cboAdjPara_H0D3.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0D3.TabIndex = 370
        Me.cboAdjPara_H0D3.Tag = "&H0D3"
        '
        'cboAdjPara_H0D4
        '
        Me.cboAdjPara_H0D4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0D4.FormattingEnabled = True
        Me.cboAdjPara_H0D4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0D4.Location = New System.Drawing.Point(582, 50)
        Me.cboAdjPara_H0D4.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0D4.Name = "cboAdjPara_H0D4"
        Me.cboAdjPara_H0D4.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0D4.TabIndex = 371
        Me.cboAdjPara_H0D4.Tag = "&H0D4"
        '
        'cboAdjPara_H0D6
        '
        Me.cboAdjPara_H0D6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0D6.FormattingEnabled = True
        Me.cboAdjPara_H0D6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0D6.Location = New System.Drawing.Point(654, 50)
        Me.cboAdjPara_H0D6.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0D6.Name = "cboAdjPara_H0D6"
        Me.cboAdjPara_H0D6.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0D6.TabIndex = 372
        Me.cboAdjPara_H0D6.Tag = "&H0D6"
        '
        'cboAdjPara_H0D8
        '
        Me.cboAdjPara_H0D8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0D8.FormattingEnabled = True
        Me.cboAdjPara_H0D8.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0D8.Location = New System.Drawing.Point(726, 49)
        Me.cboAdjPara_H0D8.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0D8.Name = "cboAdjPara_H0D8"
        Me.cboAdjPara_H0D8.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0D8.TabIndex = 373
        Me.cboAdjPara_H0D8.Tag = "&H0D8"
        '
        'cboAdjPara_H0DA
        '
        Me.cboAdjPara_H0DA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0DA.FormattingEnabled = True
        Me.cboAdjPara_H0DA.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0DA.Location = New System.Drawing.Point(798, 49)
        Me.cboAdjPara_H0DA.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0DA.Name = "cboAdjPara_H0DA"
        Me.cboAdjPara_H0DA.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0DA.TabIndex = 374
        Me.cboAdjPara_H0DA.Tag = "&H0DA"
        '
        'cboAdjPara_H0DC
        '
        Me.cboAdjPara_H0DC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0DC.FormattingEnabled = True
        Me.cboAdjPara_H0DC.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0DC.Location = New System.Drawing.Point(870, 49)
        Me.cboAdjPara_H0DC.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0DC.Name = "cboAdjPara_H0DC"
        Me.cboAdjPara_H0DC.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0DC.TabIndex = 375
        Me.cboAdjPara_H0DC.Tag = "&H0DC"
        '
        'cboAdjPara_H0DE
        '
        Me.cboAdjPara_H0DE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0DE.FormattingEnabled = True
        Me.cboAdjPara_H0DE.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0DE.Location = New System.Drawing.Point(942, 50)
        Me.cboAdjPara_H0DE.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0DE.Name = "cboAdjPara_H0DE"
        Me.cboAdjPara_H0DE.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0DE.TabIndex = 376
        Me.cboAdjPara_H0DE.Tag = "&H0DE"
        '
        'cboAdjPara_H0E0
        '
        Me.cboAdjPara_H0E0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0E0.FormattingEnabled = True
        Me.cboAdjPara_H0E0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0E0.Location = New System.Drawing.Point(1014, 50)
        Me.cboAdjPara_H0E0.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0E0.Name = "cboAdjPara_H0E0"
        Me.cboAdjPara_H0E0.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0E0.TabIndex = 377
        Me.cboAdjPara_H0E0.Tag = "&H0E0"
        '
        'cboAdjPara_H0E2
        '
        Me.cboAdjPara_H0E2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0E2.FormattingEnabled = True
        Me.cboAdjPara_H0E2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0E2.Location = New System.Drawing.Point(1086, 49)
        Me.cboAdjPara_H0E2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0E2.Name = "cboAdjPara_H0E2"
        Me.cboAdjPara_H0E2.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0E2.TabIndex = 378
        Me.cboAdjPara_H0E2.Tag = "&H0E2"
        '
        'cboAdjPara_H0E4
        '
        Me.cboAdjPara_H0E4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0E4.FormattingEnabled = True
        Me.cboAdjPara_H0E4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0E4.Location = New System.Drawing.Point(1158, 49)
        Me.cboAdjPara_H0E4.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0E4.Name = "cboAdjPara_H0E4"
        Me.cboAdjPara_H0E4.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0E4.TabIndex = 379
        Me.cboAdjPara_H0E4.Tag = "&H0E4"
        '
        'cboAdjPara_H0D5
        '
        Me.cboAdjPara_H0D5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0D5.FormattingEnabled = True
        Me.cboAdjPara_H0D5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0D5.Location = New System.Drawing.Point(582, 89)
        Me.cboAdjPara_H0D5.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0D5.Name = "cboAdjPara_H0D5"
        Me.cboAdjPara_H0D5.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0D5.TabIndex = 380
        Me.cboAdjPara_H0D5.Tag = "&H0D5"
        '
        'cboAdjPara_H0D7
        '
        Me.cboAdjPara_H0D7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0D7.FormattingEnabled = True

    End Sub

End Class
