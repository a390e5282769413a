Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        '
        'cboAdjPara_H12D
        '
        Me.cboAdjPara_H12D.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H12D.Location = New System.Drawing.Point(183, 143)
        Me.cboAdjPara_H12D.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H12D.Name = "cboAdjPara_H12D"
        Me.cboAdjPara_H12D.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H12D.TabIndex = 325
        Me.cboAdjPara_H12D.Tag = "&H12D"
        '
        'cboAdjPara_H128
        '
        Me.cboAdjPara_H128.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H128.FormattingEnabled = True
        Me.cboAdjPara_H128.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H128.Location = New System.Drawing.Point(116, 110)
        Me.cboAdjPara_H128.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H128.Name = "cboAdjPara_H128"
        Me.cboAdjPara_H128.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H128.TabIndex = 318
        Me.cboAdjPara_H128.Tag = "&H128"
        '
        'cboAdjPara_H121
        '
        Me.cboAdjPara_H121.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H121.FormattingEnabled = True
        Me.cboAdjPara_H121.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H121.Location = New System.Drawing.Point(183, 45)
        Me.cboAdjPara_H121.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H121.Name = "cboAdjPara_H121"
        Me.cboAdjPara_H121.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H121.TabIndex = 310
        Me.cboAdjPara_H121.Tag = "&H121"
        '
        'Label178
        '
        Me.Label178.ForeColor = System.Drawing.Color.Black
        Me.Label178.Location = New System.Drawing.Point(2, 48)
        Me.Label178.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(111, 24)
        Me.Label178.TabIndex = 309
        Me.Label178.Tag = "3"
        Me.Label178.Text = "3CH[pkdet]"
        Me.Label178.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H127
        '
        Me.cboAdjPara_H127.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H127.FormattingEnabled = True
        Me.cboAdjPara_H127.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H127.Location = New System.Drawing.Point(317, 77)
        Me.cboAdjPara_H127.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H127.Name = "cboAdjPara_H127"
        Me.cboAdjPara_H127.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H127.TabIndex = 317
        Me.cboAdjPara_H127.Tag = "&H127"
        '
        'Label250
        '
        Me.Label250.ForeColor = System.Drawing.Color.Black
        Me.Label250.Location = New System.Drawing.Point(2, 146)
        Me.Label250.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(111, 24)
        Me.Label250.TabIndex = 324
        Me.Label250.Tag = "3"
        Me.Label250.Text = "48H[Noise1]"
        Me.Label250.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H133
        '
        Me.cboAdjPara_H133.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H133.FormattingEnabled = True
        Me.cboAdjPara_H133.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H133.Location = New System.Drawing.Point(317, 175)
        Me.cboAdjPara_H133.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H133.Name = "cboAdjPara_H133"
        Me.cboAdjPara_H133.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H133.TabIndex = 332
        Me.cboAdjPara_H133.Tag = "&H133"
        '
        'tp_RDA_Sql
        '
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H07C)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H07E)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H080)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H07D)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H07F)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H081)
        Me.tp_RDA_Sql.Controls.Add(Me.Label175)
        Me.tp_RDA_Sql.Controls.Add(Me.Label176)
        Me.tp_RDA_Sql.Controls.Add(Me.Label177)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0CC)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0CE)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0D0)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0CD)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0CF)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0D1)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0BC)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H06C)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H06D)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0BD)
        Me.tp_RDA_Sql.Controls.Add(Me.Label189)
        Me.tp_RDA_Sql.Controls.Add(Me.chkAdjPara_9)
        Me.tp_RDA_Sql.Controls.Add(Me.btnAdjPara_6)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_SqlDatDef_3)
        Me.tp_RDA_Sql.Controls.Add(Me.btnAdjPara_5)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_SqlDatDef_2)
        Me.tp_RDA_Sql.Controls.Add(Me.btnAdjPara_4)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_SqlDatDef_1)
        Me.tp_RDA_Sql.Controls.Add(Me.Label228)
        Me.tp_RDA_Sql.Controls.Add(Me.Label248)
        Me.tp_RDA_Sql.Controls.Add(Me.Label272)
        Me.tp_RDA_Sql.Controls.Add(Me.Label279)
        Me.tp_RDA_Sql.Controls.Add(Me.btnAdjPara_3)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_SqlDatDef_0)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0AA)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_18)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_19)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0AB)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0AC)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0AE)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0AD)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0AF)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H096)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_14)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_15)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H097)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H098)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H09A)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H09C)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H09E)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0A0)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0A2)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0A4)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0A6)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0A8)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H099)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H09B)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H09D)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H09F)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0A1)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0A3)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0A5)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0A7)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0A9)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H06E)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_6)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_7)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H06F)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H070)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H072)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H074)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H076)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H078)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H07A)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H071)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H073)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H075)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H077)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H079)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H07B)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_3)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_2)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_1)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_0)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H061)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H063)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H065)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H067)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H069)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H06B)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0B1)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0B3)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0B5)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0B7)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0B9)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0BB)
        Me.tp_RDA_Sql.Controls.Add(Me.grbAdjPara_4)
        Me.tp_RDA_Sql.Controls.Add(Me.Label230)
        Me.tp_RDA_Sql.Controls.Add(Me.Label231)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0FA)
        Me.tp_RDA_Sql.Controls.Add(Me.Label232)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_16)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_17)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0FB)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0FC)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0FE)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0FD)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0FF)
        Me.tp_RDA_Sql.Controls.Add(Me.Label211)
        Me.tp_RDA_Sql.Controls.Add(Me.Label212)
        Me.tp_RDA_Sql.Controls.Add(Me.Label213)
        Me.tp_RDA_Sql.Controls.Add(Me.Label214)
        Me.tp_RDA_Sql.Controls.Add(Me.Label215)
        Me.tp_RDA_Sql.Controls.Add(Me.Label216)
        Me.tp_RDA_Sql.Controls.Add(Me.Label217)
        Me.tp_RDA_Sql.Controls.Add(Me.Label218)
        Me.tp_RDA_Sql.Controls.Add(Me.Label219)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0E6)
        Me.tp_RDA_Sql.Controls.Add(Me.Label220)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_12)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_13)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0E7)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0E8)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0EA)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0EC)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0EE)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0F0)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0F2)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0F4)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0F6)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0F8)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0E9)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0EB)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0ED)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0EF)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0F1)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0F3)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0F5)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0F7)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0F9)
        Me.tp_RDA_Sql.Controls.Add(Me.Label190)
        Me.tp_RDA_Sql.Controls.Add(Me.Label191)
        Me.tp_RDA_Sql.Controls.Add(Me.Label192)
        Me.tp_RDA_Sql.Controls.Add(Me.Label193)
        Me.tp_RDA_Sql.Controls.Add(Me.Label194)
        Me.tp_RDA_Sql.Controls.Add(Me.Label195)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0BE)
        Me.tp_RDA_Sql.Controls.Add(Me.Label196)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_4)
        Me.tp_RDA_Sql.Controls.Add(Me.lblAdjPara_5)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0BF)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0C0)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0C2)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0C4)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0C6)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0C8)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0CA)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0C1)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0C3)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0C5)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0C7)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0C9)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0CB)
        Me.tp_RDA_Sql.Controls.Add(Me.Label188)
        Me.tp_RDA_Sql.Controls.Add(Me.Label187)
        Me.tp_RDA_Sql.Controls.Add(Me.Label186)
        Me.tp_RDA_Sql.Controls.Add(Me.Label185)
        Me.tp_RDA_Sql.Controls.Add(Me.Label184)
        Me.tp_RDA_Sql.Controls.Add(Me.Label183)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0B0)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0B2)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0B4)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0B6)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0B8)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H0BA)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H060)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H062)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H064)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H066)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H068)
        Me.tp_RDA_Sql.Controls.Add(Me.cboAdjPara_H06A)
        Me.tp_RDA_Sql.Location = New System.Drawing.Point(4, 4)
        Me.tp_RDA_Sql.Margin = New System.Windows.Forms.Padding(4)
        Me.tp_RDA_Sql.Name = "tp_RDA_Sql"
        Me.tp_RDA_Sql.Padding = New System.Windows.Forms.Padding(4)
        Me.tp_RDA_Sql.Size = New System.Drawing.Size(772, 776)
        Me.tp_RDA_Sql.TabIndex = 0
        Me.tp_RDA_Sql.TabStop = False
        Me.tp_RDA_Sql.Text = "静噪"
        '
        'cboAdjPara_H07C
        '
        Me.cboAdjPara_H07C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H07C.Enabled = False
        Me.cboAdjPara_H07C.FormattingEnabled = True
        Me.cboAdjPara_H07C.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H07C.Location = New System.Drawing.Point(569, 268)
        Me.cboAdjPara_H07C.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H07C.Name = "cboAdjPara_H07C"
        Me.cboAdjPara_H07C.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H07C.TabIndex = 416
        Me.cboAdjPara_H07C.Tag = "&H07C"
        '
        'cboAdjPara_H07E
        '
        Me.cboAdjPara_H07E.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H07E.Enabled = False
        Me.cboAdjPara_H07E.FormattingEnabled = True
        Me.cboAdjPara_H07E.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H07E.Location = New System.Drawing.Point(636, 267)
        Me.cboAdjPara_H07E.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H07E.Name = "cboAdjPara_H07E"
        Me.cboAdjPara_H07E.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H07E.TabIndex = 417
        Me.cboAdjPara_H07E.Tag = "&H07E"
        '
        'cboAdjPara_H080
        '
        Me.cboAdjPara_H080.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H080.Enabled = False
        Me.cboAdjPara_H080.FormattingEnabled = True
        Me.cboAdjPara_H080.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H080.Location = New System.Drawing.Point(703, 267)
        Me.cboAdjPara_H080.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H080.Name = "cboAdjPara_H080"
        Me.cboAdjPara_H080.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H080.TabIndex = 418
        Me.cboAdjPara_H080.Tag = "&H080"
        '
        'cboAdjPara_H07D
        '
        Me.cboAdjPara_H07D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H07D.Enabled = False
        Me.cboAdjPara_H07D.FormattingEnabled = True
        Me.cboAdjPara_H07D.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H07D.Location = New System.Drawing.Point(569, 300)
        Me.cboAdjPara_H07D.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H07D.Name = "cboAdjPara_H07D"
        Me.cboAdjPara_H07D.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H07D.TabIndex = 419
        Me.cboAdjPara_H07D.Tag = "&H07D"
        '
        'cboAdjPara_H07F
        '
        Me.cboAdjPara_H07F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H07F.Enabled = False
        Me.cboAdjPara_H07F.FormattingEnabled = True
        Me.cboAdjPara_H07F.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H07F.Location = New System.Drawing.Point(636, 298)
        Me.cboAdjPara_H07F.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H07F.Name = "cboAdjPara_H07F"
        Me.cboAdjPara_H07F.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H07F.TabIndex = 420
        Me.cboAdjPara_H07F.Tag = "&H07F"
        '
        'cboAdjPara_H081
        '
        Me.cboAdjPara_H081.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H081.Enabled = False
        Me.cboAdjPara_H081.FormattingEnabled = True
        Me.cboAdjPara_H081.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H081.Location = New System.Drawing.Point(703, 298)
        Me.cboAdjPara_H081.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H081.Name = "cboAdjPara_H081"
        Me.cboAdjPara_H081.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H081.TabIndex = 421
        Me.cboAdjPara_H081.Tag = "&H081"
        '
        'Label175
        '
        Me.Label175.ForeColor = System.Drawing.Color.Black
        Me.Label175.Location = New System.Drawing.Point(710, 170)
        Me.Label175.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(63, 24)
        Me.Label175.TabIndex = 415
        Me.Label175.Tag = "3"
        Me.Label175.Text = "290MHz"
        Me.Label175.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label176
        '
        Me.Label176.ForeColor = System.Drawing.Color.Black
        Me.Label176.Location = New System.Drawing.Point(638, 170)
        Me.Label176.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(63, 24)
        Me.Label176.TabIndex = 414
        Me.Label176.Tag = "3"
        Me.Label176.Text = "280MHz"
        Me.Label176.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label177
        '
        Me.Label177.ForeColor = System.Drawing.Color.Black
        Me.Label177.Location = New System.Drawing.Point(566, 170)
        Me.Label177.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(63, 24)
        Me.Label177.TabIndex = 413
        Me.Label177.Tag = "3"
        Me.Label177.Text = "270MHz"
        Me.Label177.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H0CC
        '
        Me.cboAdjPara_H0CC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0CC.FormattingEnabled = True
        Me.cboAdjPara_H0CC.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0CC.Location = New System.Drawing.Point(569, 202)
        Me.cboAdjPara_H0CC.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0CC.Name = "cboAdjPara_H0CC"
        Me.cboAdjPara_H0CC.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0CC.TabIndex = 407
        Me.cboAdjPara_H0CC.Tag = "&H0CC"
        '
        'cboAdjPara_H0CE
        '
        Me.cboAdjPara_H0CE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0CE.FormattingEnabled = True
    End Sub

End Class
