Partial Public Class frmAdjPara
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart11()
        Me.cboAdjPara_H130.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H130.Location = New System.Drawing.Point(116, 175)
        Me.cboAdjPara_H130.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H130.Name = "cboAdjPara_H130"
        Me.cboAdjPara_H130.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H130.TabIndex = 328
        Me.cboAdjPara_H130.Tag = "&H130"
        Me.cboAdjPara_H124.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H124.FormattingEnabled = True
        Me.cboAdjPara_H124.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H124.Location = New System.Drawing.Point(116, 77)
        Me.cboAdjPara_H124.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H124.Name = "cboAdjPara_H124"
        Me.cboAdjPara_H124.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H124.TabIndex = 313
        Me.cboAdjPara_H124.Tag = "&H124"
        Me.Label255.ForeColor = System.Drawing.Color.Black
        Me.Label255.Location = New System.Drawing.Point(254, 17)
        Me.Label255.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(58, 24)
        Me.Label255.TabIndex = 336
        Me.Label255.Tag = "3"
        Me.Label255.Text = "Wid_H"
        Me.Label255.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label179.ForeColor = System.Drawing.Color.Black
        Me.Label179.Location = New System.Drawing.Point(2, 80)
        Me.Label179.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(111, 24)
        Me.Label179.TabIndex = 314
        Me.Label179.Tag = "3"
        Me.Label179.Text = "3FH[RSSI]"
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label252.ForeColor = System.Drawing.Color.Black
        Me.Label252.Location = New System.Drawing.Point(118, 17)
        Me.Label252.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(58, 24)
        Me.Label252.TabIndex = 333
        Me.Label252.Tag = "3"
        Me.Label252.Text = "Nar_H"
        Me.Label252.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label251.ForeColor = System.Drawing.Color.Black
        Me.Label251.Location = New System.Drawing.Point(2, 178)
        Me.Label251.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(111, 24)
        Me.Label251.TabIndex = 329
        Me.Label251.Tag = "3"
        Me.Label251.Text = "60H[Noise2]"
        Me.Label251.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cboAdjPara_H12A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H12A.FormattingEnabled = True
        Me.cboAdjPara_H12A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H12A.Location = New System.Drawing.Point(250, 110)
        Me.cboAdjPara_H12A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H12A.Name = "cboAdjPara_H12A"
        Me.cboAdjPara_H12A.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H12A.TabIndex = 321
        Me.cboAdjPara_H12A.Tag = "&H12A"
        Me.cboAdjPara_H12F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H12F.FormattingEnabled = True
        Me.cboAdjPara_H12F.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H12F.Location = New System.Drawing.Point(317, 143)
        Me.cboAdjPara_H12F.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H12F.Name = "cboAdjPara_H12F"
        Me.cboAdjPara_H12F.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H12F.TabIndex = 327
        Me.cboAdjPara_H12F.Tag = "&H12F"
        Me.Label254.ForeColor = System.Drawing.Color.Black
        Me.Label254.Location = New System.Drawing.Point(321, 17)
        Me.Label254.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(56, 24)
        Me.Label254.TabIndex = 335
        Me.Label254.Tag = "3"
        Me.Label254.Text = "Wid_L"
        Me.Label254.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cboAdjPara_H123.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H123.FormattingEnabled = True
        Me.cboAdjPara_H123.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H123.Location = New System.Drawing.Point(317, 45)
        Me.cboAdjPara_H123.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H123.Name = "cboAdjPara_H123"
        Me.cboAdjPara_H123.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H123.TabIndex = 312
        Me.cboAdjPara_H123.Tag = "&H123"
        Me.cboAdjPara_H129.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H129.FormattingEnabled = True
        Me.cboAdjPara_H129.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H129.Location = New System.Drawing.Point(183, 110)
        Me.cboAdjPara_H129.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H129.Name = "cboAdjPara_H129"
        Me.cboAdjPara_H129.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H129.TabIndex = 320
        Me.cboAdjPara_H129.Tag = "&H129"
        Me.cboAdjPara_H125.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H125.FormattingEnabled = True
        Me.cboAdjPara_H125.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H125.Location = New System.Drawing.Point(183, 77)
        Me.cboAdjPara_H125.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H125.Name = "cboAdjPara_H125"
        Me.cboAdjPara_H125.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H125.TabIndex = 315
        Me.cboAdjPara_H125.Tag = "&H125"
        Me.cboAdjPara_H131.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H131.FormattingEnabled = True
        Me.cboAdjPara_H131.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H131.Location = New System.Drawing.Point(183, 175)
        Me.cboAdjPara_H131.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H131.Name = "cboAdjPara_H131"
        Me.cboAdjPara_H131.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H131.TabIndex = 330
        Me.cboAdjPara_H131.Tag = "&H131"
        Me.cboAdjPara_H12B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H12B.FormattingEnabled = True
        Me.cboAdjPara_H12B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H12B.Location = New System.Drawing.Point(317, 110)
        Me.cboAdjPara_H12B.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H12B.Name = "cboAdjPara_H12B"
        Me.cboAdjPara_H12B.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H12B.TabIndex = 322
        Me.cboAdjPara_H12B.Tag = "&H12B"
        Me.cboAdjPara_H12E.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H12E.FormattingEnabled = True
        Me.cboAdjPara_H12E.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H12E.Location = New System.Drawing.Point(250, 143)
        Me.cboAdjPara_H12E.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H12E.Name = "cboAdjPara_H12E"
        Me.cboAdjPara_H12E.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H12E.TabIndex = 326
        Me.cboAdjPara_H12E.Tag = "&H12E"
        Me.Label253.ForeColor = System.Drawing.Color.Black
        Me.Label253.Location = New System.Drawing.Point(186, 17)
        Me.Label253.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(57, 24)
        Me.Label253.TabIndex = 334
        Me.Label253.Tag = "3"
        Me.Label253.Text = "Nar_L"
        Me.Label253.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cboAdjPara_H122.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H122.FormattingEnabled = True
        Me.cboAdjPara_H122.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H122.Location = New System.Drawing.Point(250, 45)
        Me.cboAdjPara_H122.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H122.Name = "cboAdjPara_H122"
        Me.cboAdjPara_H122.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H122.TabIndex = 311
        Me.cboAdjPara_H122.Tag = "&H122"
        Me.Label249.ForeColor = System.Drawing.Color.Black
        Me.Label249.Location = New System.Drawing.Point(2, 113)
        Me.Label249.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(111, 24)
        Me.Label249.TabIndex = 319
        Me.Label249.Tag = "3"
        Me.Label249.Text = "62H[ModuS]"
        Me.Label249.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cboAdjPara_H126.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H126.FormattingEnabled = True
        Me.cboAdjPara_H126.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H126.Location = New System.Drawing.Point(250, 77)
        Me.cboAdjPara_H126.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H126.Name = "cboAdjPara_H126"
        Me.cboAdjPara_H126.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H126.TabIndex = 316
        Me.cboAdjPara_H126.Tag = "&H126"
        Me.cboAdjPara_H120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H120.FormattingEnabled = True
        Me.cboAdjPara_H120.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H120.Location = New System.Drawing.Point(116, 45)
        Me.cboAdjPara_H120.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H120.Name = "cboAdjPara_H120"
        Me.cboAdjPara_H120.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H120.TabIndex = 308
        Me.cboAdjPara_H120.Tag = "&H120"
        Me.cboAdjPara_H132.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H132.FormattingEnabled = True
        Me.cboAdjPara_H132.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H132.Location = New System.Drawing.Point(250, 175)
        Me.cboAdjPara_H132.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H132.Name = "cboAdjPara_H132"
        Me.cboAdjPara_H132.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H132.TabIndex = 331
        Me.cboAdjPara_H132.Tag = "&H132"
        Me.cboAdjPara_H12C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H12C.FormattingEnabled = True
        Me.cboAdjPara_H12C.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H12C.Location = New System.Drawing.Point(116, 143)
        Me.cboAdjPara_H12C.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H12C.Name = "cboAdjPara_H12C"
        Me.cboAdjPara_H12C.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H12C.TabIndex = 323
        Me.cboAdjPara_H12C.Tag = "&H12C"
        Me.cboAdjPara_H12D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H12D.FormattingEnabled = True
    End Sub
#End Region
End Class
