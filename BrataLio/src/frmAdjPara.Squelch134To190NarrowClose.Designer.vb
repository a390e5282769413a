Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart16()
        '
        'cboAdjPara_H07A
        '
        Me.cboAdjPara_H07A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H07A.Location = New System.Drawing.Point(502, 266)
        Me.cboAdjPara_H07A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H07A.Name = "cboAdjPara_H07A"
        Me.cboAdjPara_H07A.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H07A.TabIndex = 320
        Me.cboAdjPara_H07A.Tag = "&H07A"
        '
        'cboAdjPara_H071
        '
        Me.cboAdjPara_H071.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H071.Enabled = False
        Me.cboAdjPara_H071.FormattingEnabled = True
        Me.cboAdjPara_H071.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H071.Location = New System.Drawing.Point(164, 301)
        Me.cboAdjPara_H071.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H071.Name = "cboAdjPara_H071"
        Me.cboAdjPara_H071.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H071.TabIndex = 324
        Me.cboAdjPara_H071.Tag = "&H071"
        '
        'cboAdjPara_H073
        '
        Me.cboAdjPara_H073.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H073.Enabled = False
        Me.cboAdjPara_H073.FormattingEnabled = True
        Me.cboAdjPara_H073.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H073.Location = New System.Drawing.Point(232, 301)
        Me.cboAdjPara_H073.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H073.Name = "cboAdjPara_H073"
        Me.cboAdjPara_H073.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H073.TabIndex = 325
        Me.cboAdjPara_H073.Tag = "&H073"
        '
        'cboAdjPara_H075
        '
        Me.cboAdjPara_H075.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H075.Enabled = False
        Me.cboAdjPara_H075.FormattingEnabled = True
        Me.cboAdjPara_H075.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H075.Location = New System.Drawing.Point(300, 299)
        Me.cboAdjPara_H075.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H075.Name = "cboAdjPara_H075"
        Me.cboAdjPara_H075.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H075.TabIndex = 326
        Me.cboAdjPara_H075.Tag = "&H075"
        '
        'cboAdjPara_H077
        '
        Me.cboAdjPara_H077.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H077.Enabled = False
        Me.cboAdjPara_H077.FormattingEnabled = True
        Me.cboAdjPara_H077.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H077.Location = New System.Drawing.Point(368, 299)
        Me.cboAdjPara_H077.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H077.Name = "cboAdjPara_H077"
        Me.cboAdjPara_H077.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H077.TabIndex = 327
        Me.cboAdjPara_H077.Tag = "&H077"
        '
        'cboAdjPara_H079
        '
        Me.cboAdjPara_H079.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H079.Enabled = False
        Me.cboAdjPara_H079.FormattingEnabled = True
        Me.cboAdjPara_H079.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H079.Location = New System.Drawing.Point(435, 299)
        Me.cboAdjPara_H079.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H079.Name = "cboAdjPara_H079"
        Me.cboAdjPara_H079.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H079.TabIndex = 328
        Me.cboAdjPara_H079.Tag = "&H079"
        '
        'cboAdjPara_H07B
        '
        Me.cboAdjPara_H07B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H07B.Enabled = False
        Me.cboAdjPara_H07B.FormattingEnabled = True
        Me.cboAdjPara_H07B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H07B.Location = New System.Drawing.Point(502, 299)
        Me.cboAdjPara_H07B.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H07B.Name = "cboAdjPara_H07B"
        Me.cboAdjPara_H07B.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H07B.TabIndex = 329
        Me.cboAdjPara_H07B.Tag = "&H07B"
        '
        'lblAdjPara_3
        '
        Me.lblAdjPara_3.ForeColor = System.Drawing.Color.Magenta
        Me.lblAdjPara_3.Location = New System.Drawing.Point(218, 144)
        Me.lblAdjPara_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_3.Name = "lblAdjPara_3"
        Me.lblAdjPara_3.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_3.TabIndex = 310
        Me.lblAdjPara_3.Tag = "3"
        Me.lblAdjPara_3.Text = "窄带关闭"
        Me.lblAdjPara_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_2
        '
        Me.lblAdjPara_2.ForeColor = System.Drawing.Color.Magenta
        Me.lblAdjPara_2.Location = New System.Drawing.Point(218, 111)
        Me.lblAdjPara_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_2.Name = "lblAdjPara_2"
        Me.lblAdjPara_2.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_2.TabIndex = 309
        Me.lblAdjPara_2.Tag = "2"
        Me.lblAdjPara_2.Text = "窄带开启"
        Me.lblAdjPara_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_1
        '
        Me.lblAdjPara_1.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_1.Location = New System.Drawing.Point(218, 80)
        Me.lblAdjPara_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_1.Name = "lblAdjPara_1"
        Me.lblAdjPara_1.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_1.TabIndex = 308
        Me.lblAdjPara_1.Tag = "1"
        Me.lblAdjPara_1.Text = "宽带关闭"
        Me.lblAdjPara_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_0
        '
        Me.lblAdjPara_0.ForeColor = System.Drawing.Color.Red
        Me.lblAdjPara_0.Location = New System.Drawing.Point(218, 46)
        Me.lblAdjPara_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_0.Name = "lblAdjPara_0"
        Me.lblAdjPara_0.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_0.TabIndex = 307
        Me.lblAdjPara_0.Tag = "0"
        Me.lblAdjPara_0.Text = "宽带开启"
        Me.lblAdjPara_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H061
        '
        Me.cboAdjPara_H061.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H061.Enabled = False
        Me.cboAdjPara_H061.FormattingEnabled = True
        Me.cboAdjPara_H061.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H061.Location = New System.Drawing.Point(300, 140)
        Me.cboAdjPara_H061.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H061.Name = "cboAdjPara_H061"
        Me.cboAdjPara_H061.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H061.TabIndex = 300
        Me.cboAdjPara_H061.Tag = "&H061"
        '
        'cboAdjPara_H063
        '
        Me.cboAdjPara_H063.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H063.Enabled = False
        Me.cboAdjPara_H063.FormattingEnabled = True
        Me.cboAdjPara_H063.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H063.Location = New System.Drawing.Point(368, 140)
        Me.cboAdjPara_H063.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H063.Name = "cboAdjPara_H063"
        Me.cboAdjPara_H063.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H063.TabIndex = 301
        Me.cboAdjPara_H063.Tag = "&H063"
        '
        'cboAdjPara_H065
        '
        Me.cboAdjPara_H065.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H065.Enabled = False
        Me.cboAdjPara_H065.FormattingEnabled = True
        Me.cboAdjPara_H065.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H065.Location = New System.Drawing.Point(435, 140)
        Me.cboAdjPara_H065.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H065.Name = "cboAdjPara_H065"
        Me.cboAdjPara_H065.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H065.TabIndex = 302
        Me.cboAdjPara_H065.Tag = "&H065"
        '
        'cboAdjPara_H067
        '
        Me.cboAdjPara_H067.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H067.Enabled = False
        Me.cboAdjPara_H067.FormattingEnabled = True
        Me.cboAdjPara_H067.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H067.Location = New System.Drawing.Point(502, 140)
        Me.cboAdjPara_H067.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H067.Name = "cboAdjPara_H067"
        Me.cboAdjPara_H067.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H067.TabIndex = 303
        Me.cboAdjPara_H067.Tag = "&H067"
        '
        'cboAdjPara_H069
        '
        Me.cboAdjPara_H069.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H069.Enabled = False
        Me.cboAdjPara_H069.FormattingEnabled = True
        Me.cboAdjPara_H069.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H069.Location = New System.Drawing.Point(569, 142)
        Me.cboAdjPara_H069.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H069.Name = "cboAdjPara_H069"
        Me.cboAdjPara_H069.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H069.TabIndex = 304
        Me.cboAdjPara_H069.Tag = "&H069"
        '
        'cboAdjPara_H06B
        '
        Me.cboAdjPara_H06B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H06B.Enabled = False
        Me.cboAdjPara_H06B.FormattingEnabled = True
        Me.cboAdjPara_H06B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H06B.Location = New System.Drawing.Point(636, 140)
        Me.cboAdjPara_H06B.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H06B.Name = "cboAdjPara_H06B"
        Me.cboAdjPara_H06B.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H06B.TabIndex = 305
        Me.cboAdjPara_H06B.Tag = "&H06B"
        '
        'cboAdjPara_H0B1
        '
        Me.cboAdjPara_H0B1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0B1.FormattingEnabled = True
        Me.cboAdjPara_H0B1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0B1.Location = New System.Drawing.Point(300, 76)
        Me.cboAdjPara_H0B1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0B1.Name = "cboAdjPara_H0B1"
        Me.cboAdjPara_H0B1.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0B1.TabIndex = 293
        Me.cboAdjPara_H0B1.Tag = "&H0B1"
        '
        'cboAdjPara_H0B3
        '
        Me.cboAdjPara_H0B3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0B3.FormattingEnabled = True
        Me.cboAdjPara_H0B3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0B3.Location = New System.Drawing.Point(368, 76)
        Me.cboAdjPara_H0B3.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0B3.Name = "cboAdjPara_H0B3"
        Me.cboAdjPara_H0B3.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0B3.TabIndex = 294
        Me.cboAdjPara_H0B3.Tag = "&H0B3"
        '
        'cboAdjPara_H0B5
        '
        Me.cboAdjPara_H0B5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0B5.FormattingEnabled = True
    End Sub

End Class
