Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart22()
        Me.cboAdjPara_H066.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H066.Location = New System.Drawing.Point(502, 108)
        Me.cboAdjPara_H066.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H066.Name = "cboAdjPara_H066"
        Me.cboAdjPara_H066.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H066.TabIndex = 91
        Me.cboAdjPara_H066.Tag = "&H066"
        '
        'cboAdjPara_H068
        '
        Me.cboAdjPara_H068.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H068.Enabled = False
        Me.cboAdjPara_H068.FormattingEnabled = True
        Me.cboAdjPara_H068.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H068.Location = New System.Drawing.Point(569, 110)
        Me.cboAdjPara_H068.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H068.Name = "cboAdjPara_H068"
        Me.cboAdjPara_H068.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H068.TabIndex = 92
        Me.cboAdjPara_H068.Tag = "&H068"
        '
        'cboAdjPara_H06A
        '
        Me.cboAdjPara_H06A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H06A.Enabled = False
        Me.cboAdjPara_H06A.FormattingEnabled = True
        Me.cboAdjPara_H06A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H06A.Location = New System.Drawing.Point(636, 109)
        Me.cboAdjPara_H06A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H06A.Name = "cboAdjPara_H06A"
        Me.cboAdjPara_H06A.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H06A.TabIndex = 93
        Me.cboAdjPara_H06A.Tag = "&H06A"
        '
        'tp_Rda2
        '
        Me.tp_Rda2.Controls.Add(Me.chkAdjPara_8)
        Me.tp_Rda2.Controls.Add(Me.txtAdjPara_1)
        Me.tp_Rda2.Controls.Add(Me.Label180)
        Me.tp_Rda2.Controls.Add(Me.GroupBox37)
        Me.tp_Rda2.Controls.Add(Me.grbAdjPara_6)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H082)
        Me.tp_Rda2.Controls.Add(Me.lblAdjPara_10)
        Me.tp_Rda2.Controls.Add(Me.lblAdjPara_11)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H083)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H084)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H086)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H088)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H08A)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H08C)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H08E)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H090)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H092)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H094)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H085)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H087)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H089)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H08B)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H08D)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H08F)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H091)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H093)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H095)
        Me.tp_Rda2.Controls.Add(Me.Label199)
        Me.tp_Rda2.Controls.Add(Me.Label200)
        Me.tp_Rda2.Controls.Add(Me.Label201)
        Me.tp_Rda2.Controls.Add(Me.Label202)
        Me.tp_Rda2.Controls.Add(Me.Label203)
        Me.tp_Rda2.Controls.Add(Me.Label204)
        Me.tp_Rda2.Controls.Add(Me.Label205)
        Me.tp_Rda2.Controls.Add(Me.Label206)
        Me.tp_Rda2.Controls.Add(Me.Label207)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0D2)
        Me.tp_Rda2.Controls.Add(Me.Label208)
        Me.tp_Rda2.Controls.Add(Me.lblAdjPara_8)
        Me.tp_Rda2.Controls.Add(Me.lblAdjPara_9)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0D3)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0D4)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0D6)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0D8)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0DA)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0DC)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0DE)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0E0)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0E2)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0E4)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0D5)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0D7)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0D9)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0DB)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0DD)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0DF)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0E1)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0E3)
        Me.tp_Rda2.Controls.Add(Me.cboAdjPara_H0E5)
        Me.tp_Rda2.Controls.Add(Me.grbAdjPara_0)
        Me.tp_Rda2.Location = New System.Drawing.Point(4, 49)
        Me.tp_Rda2.Margin = New System.Windows.Forms.Padding(4)
        Me.tp_Rda2.Name = "tp_Rda2"
        Me.tp_Rda2.Size = New System.Drawing.Size(1587, 782)
        Me.tp_Rda2.TabIndex = 3
        Me.tp_Rda2.Text = "RDA1846S参数2"
        Me.tp_Rda2.UseVisualStyleBackColor = True
        '
        'chkAdjPara_8
        '
        Me.chkAdjPara_8.Location = New System.Drawing.Point(1086, 643)
        Me.chkAdjPara_8.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAdjPara_8.Name = "chkAdjPara_8"
        Me.chkAdjPara_8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAdjPara_8.Size = New System.Drawing.Size(22, 24)
        Me.chkAdjPara_8.TabIndex = 433
        Me.chkAdjPara_8.Tag = "8"
        Me.chkAdjPara_8.UseVisualStyleBackColor = True
        Me.chkAdjPara_8.Visible = False
        '
        'txtAdjPara_1
        '
        Me.txtAdjPara_1.Location = New System.Drawing.Point(1024, 640)
        Me.txtAdjPara_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdjPara_1.Name = "txtAdjPara_1"
        Me.txtAdjPara_1.Size = New System.Drawing.Size(54, 28)
        Me.txtAdjPara_1.TabIndex = 432
        Me.txtAdjPara_1.Tag = "1"
        Me.txtAdjPara_1.Text = "3"
        Me.txtAdjPara_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAdjPara_1.Visible = False
        '
        'Label180
        '
        Me.Label180.ForeColor = System.Drawing.Color.Magenta
        Me.Label180.Location = New System.Drawing.Point(935, 610)
        Me.Label180.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(182, 24)
        Me.Label180.TabIndex = 431
        Me.Label180.Tag = "19"
        Me.Label180.Text = "宽带固定比窄带小的值"
        Me.Label180.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label180.Visible = False
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.cboAdjPara_H15A)
        Me.GroupBox37.Controls.Add(Me.Label334)
        Me.GroupBox37.Controls.Add(Me.Label335)
        Me.GroupBox37.Controls.Add(Me.cboAdjPara_H15B)
        Me.GroupBox37.Controls.Add(Me.Label336)
        Me.GroupBox37.Controls.Add(Me.cboAdjPara_H158)
        Me.GroupBox37.Controls.Add(Me.cboAdjPara_H159)
        Me.GroupBox37.Controls.Add(Me.Label337)
        Me.GroupBox37.Location = New System.Drawing.Point(421, 634)
        Me.GroupBox37.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox37.Size = New System.Drawing.Size(410, 130)
        Me.GroupBox37.TabIndex = 430
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "11H 15H  Co/Inter"
        Me.GroupBox37.Visible = False
        '
        'cboAdjPara_H15A
        '
        Me.cboAdjPara_H15A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H15A.FormattingEnabled = True
        Me.cboAdjPara_H15A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H15A.Location = New System.Drawing.Point(262, 90)
        Me.cboAdjPara_H15A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H15A.Name = "cboAdjPara_H15A"
        Me.cboAdjPara_H15A.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H15A.TabIndex = 352
        Me.cboAdjPara_H15A.Tag = "&H15A"
        '
        'Label334
        '
        Me.Label334.ForeColor = System.Drawing.Color.Black
        Me.Label334.Location = New System.Drawing.Point(9, 93)
        Me.Label334.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New System.Drawing.Size(248, 24)
        Me.Label334.TabIndex = 353
        Me.Label334.Tag = "3"
        Me.Label334.Text = "15H Co/Inter"
        Me.Label334.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label335
        '
        Me.Label335.ForeColor = System.Drawing.Color.Black
        Me.Label335.Location = New System.Drawing.Point(260, 22)
        Me.Label335.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label335.Name = "Label335"
        Me.Label335.Size = New System.Drawing.Size(74, 24)
        Me.Label335.TabIndex = 355
        Me.Label335.Tag = "3"
        Me.Label335.Text = "Narrow"
        Me.Label335.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H15B
        '
        Me.cboAdjPara_H15B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H15B.FormattingEnabled = True
        Me.cboAdjPara_H15B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H15B.Location = New System.Drawing.Point(336, 90)
        Me.cboAdjPara_H15B.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H15B.Name = "cboAdjPara_H15B"
        Me.cboAdjPara_H15B.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H15B.TabIndex = 354
        Me.cboAdjPara_H15B.Tag = "&H15B"
        '
        'Label336
        '
        Me.Label336.ForeColor = System.Drawing.Color.Black
        Me.Label336.Location = New System.Drawing.Point(333, 22)
        Me.Label336.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label336.Name = "Label336"
        Me.Label336.Size = New System.Drawing.Size(74, 24)
        Me.Label336.TabIndex = 356
        Me.Label336.Tag = "3"
        Me.Label336.Text = "Wide"
        Me.Label336.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAdjPara_H158
        '
        Me.cboAdjPara_H158.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H158.FormattingEnabled = True
        Me.cboAdjPara_H158.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H158.Location = New System.Drawing.Point(262, 51)
        Me.cboAdjPara_H158.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H158.Name = "cboAdjPara_H158"
        Me.cboAdjPara_H158.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H158.TabIndex = 349
        Me.cboAdjPara_H158.Tag = "&H158"
        '
        'cboAdjPara_H159
        '
        Me.cboAdjPara_H159.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H159.FormattingEnabled = True
        Me.cboAdjPara_H159.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H159.Location = New System.Drawing.Point(336, 51)
        Me.cboAdjPara_H159.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H159.Name = "cboAdjPara_H159"
        Me.cboAdjPara_H159.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H159.TabIndex = 351
        Me.cboAdjPara_H159.Tag = "&H159"
        '
        'Label337
        '
        Me.Label337.ForeColor = System.Drawing.Color.Black
        Me.Label337.Location = New System.Drawing.Point(9, 54)
        Me.Label337.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label337.Name = "Label337"
        Me.Label337.Size = New System.Drawing.Size(248, 24)
        Me.Label337.TabIndex = 350
        Me.Label337.Tag = "3"
        Me.Label337.Text = "11H  Co/Inter"
        Me.Label337.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grbAdjPara_6
        '
        Me.grbAdjPara_6.Controls.Add(Me.Label262)
        Me.grbAdjPara_6.Controls.Add(Me.Label261)
        Me.grbAdjPara_6.Controls.Add(Me.cboAdjPara_5AH_4)
        Me.grbAdjPara_6.Controls.Add(Me.cboAdjPara_5AH_3)
        Me.grbAdjPara_6.Controls.Add(Me.cboAdjPara_5AH_2)
        Me.grbAdjPara_6.Controls.Add(Me.cboAdjPara_5AH_1)
        Me.grbAdjPara_6.Controls.Add(Me.cboAdjPara_5AH_0)
        Me.grbAdjPara_6.Controls.Add(Me.Label260)
        Me.grbAdjPara_6.Controls.Add(Me.cboAdjPara_5AH_9)
        Me.grbAdjPara_6.Controls.Add(Me.Label259)
        Me.grbAdjPara_6.Controls.Add(Me.cboAdjPara_5AH_8)
        Me.grbAdjPara_6.Controls.Add(Me.Label258)
        Me.grbAdjPara_6.Controls.Add(Me.cboAdjPara_5AH_7)
        Me.grbAdjPara_6.Controls.Add(Me.Label257)
        Me.grbAdjPara_6.Controls.Add(Me.cboAdjPara_5AH_6)
        Me.grbAdjPara_6.Controls.Add(Me.Label256)
        Me.grbAdjPara_6.Controls.Add(Me.cboAdjPara_5AH_5)
        Me.grbAdjPara_6.Enabled = False
        Me.grbAdjPara_6.Location = New System.Drawing.Point(1014, 294)
        Me.grbAdjPara_6.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_6.Name = "grbAdjPara_6"
        Me.grbAdjPara_6.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_6.Size = New System.Drawing.Size(410, 254)
        Me.grbAdjPara_6.TabIndex = 429
        Me.grbAdjPara_6.TabStop = False
        Me.grbAdjPara_6.Text = "SQ检测时间"
        Me.grbAdjPara_6.Visible = False
        '
        'Label262
        '
        Me.Label262.ForeColor = System.Drawing.Color.Black
        Me.Label262.Location = New System.Drawing.Point(334, 26)
        Me.Label262.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(60, 24)
        Me.Label262.TabIndex = 338
        Me.Label262.Tag = "3"
        Me.Label262.Text = "Wide"
        Me.Label262.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label261
        '
        Me.Label261.ForeColor = System.Drawing.Color.Black
        Me.Label261.Location = New System.Drawing.Point(258, 26)
        Me.Label261.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(64, 24)
        Me.Label261.TabIndex = 345
        Me.Label261.Tag = "3"
        Me.Label261.Text = "Narrow"
        Me.Label261.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_5AH_4
        '
        Me.cboAdjPara_5AH_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_5AH_4.FormattingEnabled = True
        Me.cboAdjPara_5AH_4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboAdjPara_5AH_4.Location = New System.Drawing.Point(261, 213)
        Me.cboAdjPara_5AH_4.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_5AH_4.Name = "cboAdjPara_5AH_4"
        Me.cboAdjPara_5AH_4.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_5AH_4.TabIndex = 344
        Me.cboAdjPara_5AH_4.Tag = "&H105A4"
        '
        'cboAdjPara_5AH_3
        '
        Me.cboAdjPara_5AH_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_5AH_3.FormattingEnabled = True
        Me.cboAdjPara_5AH_3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboAdjPara_5AH_3.Location = New System.Drawing.Point(261, 174)
        Me.cboAdjPara_5AH_3.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_5AH_3.Name = "cboAdjPara_5AH_3"
        Me.cboAdjPara_5AH_3.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_5AH_3.TabIndex = 343
        Me.cboAdjPara_5AH_3.Tag = "&H105A3"
        '
        'cboAdjPara_5AH_2
        '
        Me.cboAdjPara_5AH_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_5AH_2.FormattingEnabled = True
        Me.cboAdjPara_5AH_2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboAdjPara_5AH_2.Location = New System.Drawing.Point(261, 135)
        Me.cboAdjPara_5AH_2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_5AH_2.Name = "cboAdjPara_5AH_2"
        Me.cboAdjPara_5AH_2.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_5AH_2.TabIndex = 342
        Me.cboAdjPara_5AH_2.Tag = "&H105A2"
        '
        'cboAdjPara_5AH_1
        '
        Me.cboAdjPara_5AH_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_5AH_1.FormattingEnabled = True
        Me.cboAdjPara_5AH_1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboAdjPara_5AH_1.Location = New System.Drawing.Point(261, 96)
        Me.cboAdjPara_5AH_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_5AH_1.Name = "cboAdjPara_5AH_1"
        Me.cboAdjPara_5AH_1.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_5AH_1.TabIndex = 341
        Me.cboAdjPara_5AH_1.Tag = "&H105A1"
        '
        'cboAdjPara_5AH_0
        '
        Me.cboAdjPara_5AH_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_5AH_0.FormattingEnabled = True
        Me.cboAdjPara_5AH_0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboAdjPara_5AH_0.Location = New System.Drawing.Point(261, 57)
        Me.cboAdjPara_5AH_0.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_5AH_0.Name = "cboAdjPara_5AH_0"
        Me.cboAdjPara_5AH_0.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_5AH_0.TabIndex = 340
        Me.cboAdjPara_5AH_0.Tag = "&H105A0"
        '
        'Label260
        '
        Me.Label260.ForeColor = System.Drawing.Color.Black
        Me.Label260.Location = New System.Drawing.Point(15, 219)
        Me.Label260.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(240, 24)
        Me.Label260.TabIndex = 339
        Me.Label260.Tag = "3"
        Me.Label260.Text = "NOISE 5AH_2_0"
        Me.Label260.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_5AH_9
        '
        Me.cboAdjPara_5AH_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_5AH_9.FormattingEnabled = True
        Me.cboAdjPara_5AH_9.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboAdjPara_5AH_9.Location = New System.Drawing.Point(334, 213)
        Me.cboAdjPara_5AH_9.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_5AH_9.Name = "cboAdjPara_5AH_9"
        Me.cboAdjPara_5AH_9.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_5AH_9.TabIndex = 338
        Me.cboAdjPara_5AH_9.Tag = "&H105A9"
        '
        'Label259
        '
        Me.Label259.ForeColor = System.Drawing.Color.Black
        Me.Label259.Location = New System.Drawing.Point(15, 180)
        Me.Label259.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(240, 24)
        Me.Label259.TabIndex = 337
        Me.Label259.Tag = "3"
        Me.Label259.Text = "SIF 5AH_5_3"
        Me.Label259.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_5AH_8
        '
        Me.cboAdjPara_5AH_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_5AH_8.FormattingEnabled = True
        Me.cboAdjPara_5AH_8.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboAdjPara_5AH_8.Location = New System.Drawing.Point(334, 174)
        Me.cboAdjPara_5AH_8.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_5AH_8.Name = "cboAdjPara_5AH_8"
        Me.cboAdjPara_5AH_8.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_5AH_8.TabIndex = 336
        Me.cboAdjPara_5AH_8.Tag = "&H105A8"
        '
        'Label258
        '
        Me.Label258.ForeColor = System.Drawing.Color.Black
        Me.Label258.Location = New System.Drawing.Point(15, 141)
        Me.Label258.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(240, 24)
        Me.Label258.TabIndex = 335
        Me.Label258.Tag = "3"
        Me.Label258.Text = "MODU 5AH_8_6"
        Me.Label258.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_5AH_7
        '
        Me.cboAdjPara_5AH_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_5AH_7.FormattingEnabled = True
        Me.cboAdjPara_5AH_7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboAdjPara_5AH_7.Location = New System.Drawing.Point(334, 135)
        Me.cboAdjPara_5AH_7.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_5AH_7.Name = "cboAdjPara_5AH_7"
        Me.cboAdjPara_5AH_7.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_5AH_7.TabIndex = 334
        Me.cboAdjPara_5AH_7.Tag = "&H105A7"
        '
        'Label257
        '
        Me.Label257.ForeColor = System.Drawing.Color.Black
        Me.Label257.Location = New System.Drawing.Point(15, 102)
        Me.Label257.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(240, 24)
        Me.Label257.TabIndex = 333
        Me.Label257.Tag = "3"
        Me.Label257.Text = "RSSI 5AH_11_9"
        Me.Label257.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_5AH_6
        '
        Me.cboAdjPara_5AH_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_5AH_6.FormattingEnabled = True
        Me.cboAdjPara_5AH_6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboAdjPara_5AH_6.Location = New System.Drawing.Point(334, 96)
        Me.cboAdjPara_5AH_6.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_5AH_6.Name = "cboAdjPara_5AH_6"
        Me.cboAdjPara_5AH_6.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_5AH_6.TabIndex = 332
        Me.cboAdjPara_5AH_6.Tag = "&H105A6"
        '
        'Label256
        '
        Me.Label256.ForeColor = System.Drawing.Color.Black
        Me.Label256.Location = New System.Drawing.Point(15, 63)
        Me.Label256.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(240, 24)
        Me.Label256.TabIndex = 331
        Me.Label256.Tag = "3"
        Me.Label256.Text = "PkDet 5AH_14_12"
        Me.Label256.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_5AH_5
        '
        Me.cboAdjPara_5AH_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_5AH_5.FormattingEnabled = True
        Me.cboAdjPara_5AH_5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboAdjPara_5AH_5.Location = New System.Drawing.Point(334, 57)
        Me.cboAdjPara_5AH_5.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_5AH_5.Name = "cboAdjPara_5AH_5"
        Me.cboAdjPara_5AH_5.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_5AH_5.TabIndex = 330
        Me.cboAdjPara_5AH_5.Tag = "&H105A5"
        '
        'cboAdjPara_H082
        '
        Me.cboAdjPara_H082.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H082.Enabled = False
        Me.cboAdjPara_H082.FormattingEnabled = True
        Me.cboAdjPara_H082.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H082.Location = New System.Drawing.Point(510, 128)
        Me.cboAdjPara_H082.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H082.Name = "cboAdjPara_H082"
        Me.cboAdjPara_H082.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H082.TabIndex = 408
        Me.cboAdjPara_H082.Tag = "&H082"
        '
        'lblAdjPara_10
        '
        Me.lblAdjPara_10.ForeColor = System.Drawing.Color.Magenta
        Me.lblAdjPara_10.Location = New System.Drawing.Point(421, 129)
        Me.lblAdjPara_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_10.Name = "lblAdjPara_10"
        Me.lblAdjPara_10.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_10.TabIndex = 407
        Me.lblAdjPara_10.Tag = "10"
        Me.lblAdjPara_10.Text = "窄带开启"
        Me.lblAdjPara_10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdjPara_11
        '
        Me.lblAdjPara_11.ForeColor = System.Drawing.Color.Magenta
        Me.lblAdjPara_11.Location = New System.Drawing.Point(421, 169)
        Me.lblAdjPara_11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjPara_11.Name = "lblAdjPara_11"
        Me.lblAdjPara_11.Size = New System.Drawing.Size(82, 24)
        Me.lblAdjPara_11.TabIndex = 409
        Me.lblAdjPara_11.Tag = "11"
        Me.lblAdjPara_11.Text = "窄带关闭"
        Me.lblAdjPara_11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H083
        '
        Me.cboAdjPara_H083.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H083.Enabled = False
        Me.cboAdjPara_H083.FormattingEnabled = True
        Me.cboAdjPara_H083.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H083.Location = New System.Drawing.Point(510, 167)
        Me.cboAdjPara_H083.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H083.Name = "cboAdjPara_H083"
        Me.cboAdjPara_H083.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H083.TabIndex = 410
        Me.cboAdjPara_H083.Tag = "&H083"
        '
        'cboAdjPara_H084
        '
        Me.cboAdjPara_H084.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H084.Enabled = False
        Me.cboAdjPara_H084.FormattingEnabled = True
    End Sub

End Class
