Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart13()
        Me.cboAdjPara_H0CE.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0CE.Location = New System.Drawing.Point(636, 201)
        Me.cboAdjPara_H0CE.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0CE.Name = "cboAdjPara_H0CE"
        Me.cboAdjPara_H0CE.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0CE.TabIndex = 408
        Me.cboAdjPara_H0CE.Tag = "&H0CE"
        '
        'cboAdjPara_H0D0
        '
        Me.cboAdjPara_H0D0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0D0.FormattingEnabled = True
        Me.cboAdjPara_H0D0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0D0.Location = New System.Drawing.Point(703, 201)
        Me.cboAdjPara_H0D0.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0D0.Name = "cboAdjPara_H0D0"
        Me.cboAdjPara_H0D0.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0D0.TabIndex = 409
        Me.cboAdjPara_H0D0.Tag = "&H0D0"
        '
        'cboAdjPara_H0CD
        '
        Me.cboAdjPara_H0CD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0CD.FormattingEnabled = True
        Me.cboAdjPara_H0CD.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0CD.Location = New System.Drawing.Point(569, 235)
        Me.cboAdjPara_H0CD.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0CD.Name = "cboAdjPara_H0CD"
        Me.cboAdjPara_H0CD.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0CD.TabIndex = 410
        Me.cboAdjPara_H0CD.Tag = "&H0CD"
        '
        'cboAdjPara_H0CF
        '
        Me.cboAdjPara_H0CF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0CF.FormattingEnabled = True
        Me.cboAdjPara_H0CF.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0CF.Location = New System.Drawing.Point(636, 233)
        Me.cboAdjPara_H0CF.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0CF.Name = "cboAdjPara_H0CF"
        Me.cboAdjPara_H0CF.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0CF.TabIndex = 411
        Me.cboAdjPara_H0CF.Tag = "&H0CF"
        '
        'cboAdjPara_H0D1
        '
        Me.cboAdjPara_H0D1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0D1.FormattingEnabled = True
        Me.cboAdjPara_H0D1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0D1.Location = New System.Drawing.Point(703, 233)
        Me.cboAdjPara_H0D1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0D1.Name = "cboAdjPara_H0D1"
        Me.cboAdjPara_H0D1.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0D1.TabIndex = 412
        Me.cboAdjPara_H0D1.Tag = "&H0D1"
        '
        'cboAdjPara_H0BC
        '
        Me.cboAdjPara_H0BC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0BC.FormattingEnabled = True
        Me.cboAdjPara_H0BC.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0BC.Location = New System.Drawing.Point(702, 44)
        Me.cboAdjPara_H0BC.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0BC.Name = "cboAdjPara_H0BC"
        Me.cboAdjPara_H0BC.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0BC.TabIndex = 401
        Me.cboAdjPara_H0BC.Tag = "&H0BC"
        '
        'cboAdjPara_H06C
        '
        Me.cboAdjPara_H06C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H06C.Enabled = False
        Me.cboAdjPara_H06C.FormattingEnabled = True
        Me.cboAdjPara_H06C.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H06C.Location = New System.Drawing.Point(703, 109)
        Me.cboAdjPara_H06C.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H06C.Name = "cboAdjPara_H06C"
        Me.cboAdjPara_H06C.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H06C.TabIndex = 402
        Me.cboAdjPara_H06C.Tag = "&H06C"
        '
        'cboAdjPara_H06D
        '
        Me.cboAdjPara_H06D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H06D.Enabled = False
        Me.cboAdjPara_H06D.FormattingEnabled = True
        Me.cboAdjPara_H06D.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H06D.Location = New System.Drawing.Point(703, 140)
        Me.cboAdjPara_H06D.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H06D.Name = "cboAdjPara_H06D"
        Me.cboAdjPara_H06D.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H06D.TabIndex = 405
        Me.cboAdjPara_H06D.Tag = "&H06D"
        '
        'cboAdjPara_H0BD
        '
        Me.cboAdjPara_H0BD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0BD.FormattingEnabled = True
        Me.cboAdjPara_H0BD.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0BD.Location = New System.Drawing.Point(703, 77)
        Me.cboAdjPara_H0BD.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0BD.Name = "cboAdjPara_H0BD"
        Me.cboAdjPara_H0BD.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0BD.TabIndex = 404
        Me.cboAdjPara_H0BD.Tag = "&H0BD"
        '
        'Label189
        '
        Me.Label189.ForeColor = System.Drawing.Color.Black
        Me.Label189.Location = New System.Drawing.Point(699, 14)
        Me.Label189.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(63, 24)
        Me.Label189.TabIndex = 403
        Me.Label189.Tag = "3"
        Me.Label189.Text = "190MHz"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAdjPara_9
        '
        Me.chkAdjPara_9.Location = New System.Drawing.Point(13, 96)
        Me.chkAdjPara_9.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAdjPara_9.Name = "chkAdjPara_9"
        Me.chkAdjPara_9.Size = New System.Drawing.Size(128, 24)
        Me.chkAdjPara_9.TabIndex = 400
        Me.chkAdjPara_9.Tag = "9"
        Me.chkAdjPara_9.Text = "窄带调节"
        Me.chkAdjPara_9.UseVisualStyleBackColor = True
        '
        'btnAdjPara_6
        '
        Me.btnAdjPara_6.Location = New System.Drawing.Point(691, 624)
        Me.btnAdjPara_6.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdjPara_6.Name = "btnAdjPara_6"
        Me.btnAdjPara_6.Size = New System.Drawing.Size(74, 28)
        Me.btnAdjPara_6.TabIndex = 399
        Me.btnAdjPara_6.Tag = "6"
        Me.btnAdjPara_6.Text = "默认"
        Me.btnAdjPara_6.UseVisualStyleBackColor = True
        '
        'cboAdjPara_SqlDatDef_3
        '
        Me.cboAdjPara_SqlDatDef_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_SqlDatDef_3.FormattingEnabled = True
        Me.cboAdjPara_SqlDatDef_3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_SqlDatDef_3.Location = New System.Drawing.Point(618, 626)
        Me.cboAdjPara_SqlDatDef_3.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_SqlDatDef_3.Name = "cboAdjPara_SqlDatDef_3"
        Me.cboAdjPara_SqlDatDef_3.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_SqlDatDef_3.TabIndex = 398
        Me.cboAdjPara_SqlDatDef_3.Tag = "3"
        '
        'btnAdjPara_5
        '
        Me.btnAdjPara_5.Location = New System.Drawing.Point(691, 588)
        Me.btnAdjPara_5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdjPara_5.Name = "btnAdjPara_5"
        Me.btnAdjPara_5.Size = New System.Drawing.Size(74, 28)
        Me.btnAdjPara_5.TabIndex = 397
        Me.btnAdjPara_5.Tag = "5"
        Me.btnAdjPara_5.Text = "默认"
        Me.btnAdjPara_5.UseVisualStyleBackColor = True
        '
        'cboAdjPara_SqlDatDef_2
        '
        Me.cboAdjPara_SqlDatDef_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_SqlDatDef_2.FormattingEnabled = True
        Me.cboAdjPara_SqlDatDef_2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_SqlDatDef_2.Location = New System.Drawing.Point(618, 592)
        Me.cboAdjPara_SqlDatDef_2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_SqlDatDef_2.Name = "cboAdjPara_SqlDatDef_2"
        Me.cboAdjPara_SqlDatDef_2.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_SqlDatDef_2.TabIndex = 396
        Me.cboAdjPara_SqlDatDef_2.Tag = "2"
        '
        'btnAdjPara_4
        '
        Me.btnAdjPara_4.Location = New System.Drawing.Point(691, 556)
        Me.btnAdjPara_4.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdjPara_4.Name = "btnAdjPara_4"
        Me.btnAdjPara_4.Size = New System.Drawing.Size(74, 28)
        Me.btnAdjPara_4.TabIndex = 395
        Me.btnAdjPara_4.Tag = "4"
        Me.btnAdjPara_4.Text = "默认"
        Me.btnAdjPara_4.UseVisualStyleBackColor = True
        '
        'cboAdjPara_SqlDatDef_1
        '
        Me.cboAdjPara_SqlDatDef_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_SqlDatDef_1.FormattingEnabled = True
        Me.cboAdjPara_SqlDatDef_1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_SqlDatDef_1.Location = New System.Drawing.Point(618, 558)
        Me.cboAdjPara_SqlDatDef_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_SqlDatDef_1.Name = "cboAdjPara_SqlDatDef_1"
        Me.cboAdjPara_SqlDatDef_1.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_SqlDatDef_1.TabIndex = 394
        Me.cboAdjPara_SqlDatDef_1.Tag = "1"
        '
        'Label228
        '
        Me.Label228.ForeColor = System.Drawing.Color.Magenta
        Me.Label228.Location = New System.Drawing.Point(527, 591)
        Me.Label228.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(82, 24)
        Me.Label228.TabIndex = 392
        Me.Label228.Tag = "18"
        Me.Label228.Text = "窄带开启"
        Me.Label228.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label248
        '
        Me.Label248.ForeColor = System.Drawing.Color.Magenta
        Me.Label248.Location = New System.Drawing.Point(527, 627)
        Me.Label248.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(82, 24)
        Me.Label248.TabIndex = 393
        Me.Label248.Tag = "19"
        Me.Label248.Text = "窄带关闭"
        Me.Label248.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label272
        '
        Me.Label272.ForeColor = System.Drawing.Color.Red
        Me.Label272.Location = New System.Drawing.Point(527, 525)
        Me.Label272.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(82, 24)
        Me.Label272.TabIndex = 390
        Me.Label272.Tag = "16"
        Me.Label272.Text = "宽带开启"
        Me.Label272.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label279
        '
        Me.Label279.ForeColor = System.Drawing.Color.Red
        Me.Label279.Location = New System.Drawing.Point(527, 559)
        Me.Label279.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(82, 24)
        Me.Label279.TabIndex = 391
        Me.Label279.Tag = "17"
        Me.Label279.Text = "宽带关闭"
        Me.Label279.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAdjPara_3
        '
        Me.btnAdjPara_3.Location = New System.Drawing.Point(691, 521)
        Me.btnAdjPara_3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdjPara_3.Name = "btnAdjPara_3"
        Me.btnAdjPara_3.Size = New System.Drawing.Size(74, 28)
        Me.btnAdjPara_3.TabIndex = 389
        Me.btnAdjPara_3.Tag = "3"
        Me.btnAdjPara_3.Text = "默认"
        Me.btnAdjPara_3.UseVisualStyleBackColor = True
        '
        'cboAdjPara_SqlDatDef_0
        '
        Me.cboAdjPara_SqlDatDef_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_SqlDatDef_0.FormattingEnabled = True
        Me.cboAdjPara_SqlDatDef_0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_SqlDatDef_0.Location = New System.Drawing.Point(618, 525)
        Me.cboAdjPara_SqlDatDef_0.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_SqlDatDef_0.Name = "cboAdjPara_SqlDatDef_0"
        Me.cboAdjPara_SqlDatDef_0.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_SqlDatDef_0.TabIndex = 388
        Me.cboAdjPara_SqlDatDef_0.Tag = "0"
        '
        'cboAdjPara_H0AA
        '
        Me.cboAdjPara_H0AA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0AA.Enabled = False
        Me.cboAdjPara_H0AA.FormattingEnabled = True
        Me.cboAdjPara_H0AA.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0AA.Location = New System.Drawing.Point(96, 591)
        Me.cboAdjPara_H0AA.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0AA.Name = "cboAdjPara_H0AA"
        Me.cboAdjPara_H0AA.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0AA.TabIndex = 378
        Me.cboAdjPara_H0AA.Tag = "&H0AA"
        '
        'lblAdjPara_18
        '
        Me.lblAdjPara_18.ForeColor = System.Drawing.Color.Magenta
        Me.lblAdjPara_18.Location = New System.Drawing.Point(7, 592)
        Me.lblAdjPara_18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_18.Name = "lblAdjPara_18"
        Me.lblAdjPara_18.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_18.TabIndex = 377
        Me.lblAdjPara_18.Tag = "18"
        Me.lblAdjPara_18.Text = "窄带开启"
        Me.lblAdjPara_18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_19
        '
        Me.lblAdjPara_19.ForeColor = System.Drawing.Color.Magenta
        Me.lblAdjPara_19.Location = New System.Drawing.Point(7, 626)
        Me.lblAdjPara_19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_19.Name = "lblAdjPara_19"
        Me.lblAdjPara_19.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_19.TabIndex = 379
        Me.lblAdjPara_19.Tag = "19"
        Me.lblAdjPara_19.Text = "窄带关闭"
        Me.lblAdjPara_19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H0AB
        '
        Me.cboAdjPara_H0AB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0AB.Enabled = False
        Me.cboAdjPara_H0AB.FormattingEnabled = True
    End Sub

End Class
