Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart23()
        '
        'cboAdjPara_H084
        '
        Me.cboAdjPara_H084.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H084.Location = New System.Drawing.Point(582, 129)
        Me.cboAdjPara_H084.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H084.Name = "cboAdjPara_H084"
        Me.cboAdjPara_H084.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H084.TabIndex = 411
        Me.cboAdjPara_H084.Tag = "&H084"
        '
        'cboAdjPara_H086
        '
        Me.cboAdjPara_H086.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H086.Enabled = False
        Me.cboAdjPara_H086.FormattingEnabled = True
        Me.cboAdjPara_H086.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H086.Location = New System.Drawing.Point(654, 129)
        Me.cboAdjPara_H086.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H086.Name = "cboAdjPara_H086"
        Me.cboAdjPara_H086.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H086.TabIndex = 412
        Me.cboAdjPara_H086.Tag = "&H086"
        '
        'cboAdjPara_H088
        '
        Me.cboAdjPara_H088.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H088.Enabled = False
        Me.cboAdjPara_H088.FormattingEnabled = True
        Me.cboAdjPara_H088.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H088.Location = New System.Drawing.Point(726, 128)
        Me.cboAdjPara_H088.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H088.Name = "cboAdjPara_H088"
        Me.cboAdjPara_H088.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H088.TabIndex = 413
        Me.cboAdjPara_H088.Tag = "&H088"
        '
        'cboAdjPara_H08A
        '
        Me.cboAdjPara_H08A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H08A.Enabled = False
        Me.cboAdjPara_H08A.FormattingEnabled = True
        Me.cboAdjPara_H08A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H08A.Location = New System.Drawing.Point(798, 128)
        Me.cboAdjPara_H08A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H08A.Name = "cboAdjPara_H08A"
        Me.cboAdjPara_H08A.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H08A.TabIndex = 414
        Me.cboAdjPara_H08A.Tag = "&H08A"
        '
        'cboAdjPara_H08C
        '
        Me.cboAdjPara_H08C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H08C.Enabled = False
        Me.cboAdjPara_H08C.FormattingEnabled = True
        Me.cboAdjPara_H08C.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H08C.Location = New System.Drawing.Point(870, 128)
        Me.cboAdjPara_H08C.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H08C.Name = "cboAdjPara_H08C"
        Me.cboAdjPara_H08C.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H08C.TabIndex = 415
        Me.cboAdjPara_H08C.Tag = "&H08C"
        '
        'cboAdjPara_H08E
        '
        Me.cboAdjPara_H08E.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H08E.Enabled = False
        Me.cboAdjPara_H08E.FormattingEnabled = True
        Me.cboAdjPara_H08E.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H08E.Location = New System.Drawing.Point(942, 129)
        Me.cboAdjPara_H08E.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H08E.Name = "cboAdjPara_H08E"
        Me.cboAdjPara_H08E.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H08E.TabIndex = 416
        Me.cboAdjPara_H08E.Tag = "&H08E"
        '
        'cboAdjPara_H090
        '
        Me.cboAdjPara_H090.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H090.Enabled = False
        Me.cboAdjPara_H090.FormattingEnabled = True
        Me.cboAdjPara_H090.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H090.Location = New System.Drawing.Point(1014, 129)
        Me.cboAdjPara_H090.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H090.Name = "cboAdjPara_H090"
        Me.cboAdjPara_H090.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H090.TabIndex = 417
        Me.cboAdjPara_H090.Tag = "&H090"
        '
        'cboAdjPara_H092
        '
        Me.cboAdjPara_H092.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H092.Enabled = False
        Me.cboAdjPara_H092.FormattingEnabled = True
        Me.cboAdjPara_H092.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H092.Location = New System.Drawing.Point(1086, 128)
        Me.cboAdjPara_H092.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H092.Name = "cboAdjPara_H092"
        Me.cboAdjPara_H092.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H092.TabIndex = 418
        Me.cboAdjPara_H092.Tag = "&H092"
        '
        'cboAdjPara_H094
        '
        Me.cboAdjPara_H094.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H094.Enabled = False
        Me.cboAdjPara_H094.FormattingEnabled = True
        Me.cboAdjPara_H094.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H094.Location = New System.Drawing.Point(1158, 128)
        Me.cboAdjPara_H094.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H094.Name = "cboAdjPara_H094"
        Me.cboAdjPara_H094.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H094.TabIndex = 419
        Me.cboAdjPara_H094.Tag = "&H094"
        '
        'cboAdjPara_H085
        '
        Me.cboAdjPara_H085.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H085.Enabled = False
        Me.cboAdjPara_H085.FormattingEnabled = True
        Me.cboAdjPara_H085.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H085.Location = New System.Drawing.Point(582, 169)
        Me.cboAdjPara_H085.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H085.Name = "cboAdjPara_H085"
        Me.cboAdjPara_H085.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H085.TabIndex = 420
        Me.cboAdjPara_H085.Tag = "&H085"
        '
        'cboAdjPara_H087
        '
        Me.cboAdjPara_H087.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H087.Enabled = False
        Me.cboAdjPara_H087.FormattingEnabled = True
        Me.cboAdjPara_H087.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H087.Location = New System.Drawing.Point(654, 169)
        Me.cboAdjPara_H087.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H087.Name = "cboAdjPara_H087"
        Me.cboAdjPara_H087.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H087.TabIndex = 421
        Me.cboAdjPara_H087.Tag = "&H087"
        '
        'cboAdjPara_H089
        '
        Me.cboAdjPara_H089.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H089.Enabled = False
        Me.cboAdjPara_H089.FormattingEnabled = True
        Me.cboAdjPara_H089.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H089.Location = New System.Drawing.Point(726, 167)
        Me.cboAdjPara_H089.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H089.Name = "cboAdjPara_H089"
        Me.cboAdjPara_H089.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H089.TabIndex = 422
        Me.cboAdjPara_H089.Tag = "&H089"
        '
        'cboAdjPara_H08B
        '
        Me.cboAdjPara_H08B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H08B.Enabled = False
        Me.cboAdjPara_H08B.FormattingEnabled = True
        Me.cboAdjPara_H08B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H08B.Location = New System.Drawing.Point(798, 167)
        Me.cboAdjPara_H08B.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H08B.Name = "cboAdjPara_H08B"
        Me.cboAdjPara_H08B.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H08B.TabIndex = 423
        Me.cboAdjPara_H08B.Tag = "&H08B"
        '
        'cboAdjPara_H08D
        '
        Me.cboAdjPara_H08D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H08D.Enabled = False
        Me.cboAdjPara_H08D.FormattingEnabled = True
        Me.cboAdjPara_H08D.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H08D.Location = New System.Drawing.Point(870, 167)
        Me.cboAdjPara_H08D.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H08D.Name = "cboAdjPara_H08D"
        Me.cboAdjPara_H08D.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H08D.TabIndex = 424
        Me.cboAdjPara_H08D.Tag = "&H08D"
        '
        'cboAdjPara_H08F
        '
        Me.cboAdjPara_H08F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H08F.Enabled = False
        Me.cboAdjPara_H08F.FormattingEnabled = True
        Me.cboAdjPara_H08F.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H08F.Location = New System.Drawing.Point(942, 169)
        Me.cboAdjPara_H08F.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H08F.Name = "cboAdjPara_H08F"
        Me.cboAdjPara_H08F.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H08F.TabIndex = 425
        Me.cboAdjPara_H08F.Tag = "&H08F"
        '
        'cboAdjPara_H091
        '
        Me.cboAdjPara_H091.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H091.Enabled = False
        Me.cboAdjPara_H091.FormattingEnabled = True
        Me.cboAdjPara_H091.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H091.Location = New System.Drawing.Point(1014, 169)
        Me.cboAdjPara_H091.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H091.Name = "cboAdjPara_H091"
        Me.cboAdjPara_H091.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H091.TabIndex = 426
        Me.cboAdjPara_H091.Tag = "&H091"
        '
        'cboAdjPara_H093
        '
        Me.cboAdjPara_H093.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H093.Enabled = False
        Me.cboAdjPara_H093.FormattingEnabled = True
    End Sub

End Class
