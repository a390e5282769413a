Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart25()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cboAdjPara_H0D7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0D7.Location = New System.Drawing.Point(654, 89)
        Me.cboAdjPara_H0D7.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0D7.Name = "cboAdjPara_H0D7"
        Me.cboAdjPara_H0D7.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0D7.TabIndex = 381
        Me.cboAdjPara_H0D7.Tag = "&H0D7"
        '
        'cboAdjPara_H0D9
        '
        Me.cboAdjPara_H0D9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0D9.FormattingEnabled = True
        Me.cboAdjPara_H0D9.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0D9.Location = New System.Drawing.Point(726, 87)
        Me.cboAdjPara_H0D9.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0D9.Name = "cboAdjPara_H0D9"
        Me.cboAdjPara_H0D9.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0D9.TabIndex = 382
        Me.cboAdjPara_H0D9.Tag = "&H0D9"
        '
        'cboAdjPara_H0DB
        '
        Me.cboAdjPara_H0DB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0DB.FormattingEnabled = True
        Me.cboAdjPara_H0DB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0DB.Location = New System.Drawing.Point(798, 87)
        Me.cboAdjPara_H0DB.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0DB.Name = "cboAdjPara_H0DB"
        Me.cboAdjPara_H0DB.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0DB.TabIndex = 383
        Me.cboAdjPara_H0DB.Tag = "&H0DB"
        '
        'cboAdjPara_H0DD
        '
        Me.cboAdjPara_H0DD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0DD.FormattingEnabled = True
        Me.cboAdjPara_H0DD.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0DD.Location = New System.Drawing.Point(870, 87)
        Me.cboAdjPara_H0DD.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0DD.Name = "cboAdjPara_H0DD"
        Me.cboAdjPara_H0DD.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0DD.TabIndex = 384
        Me.cboAdjPara_H0DD.Tag = "&H0DD"
        '
        'cboAdjPara_H0DF
        '
        Me.cboAdjPara_H0DF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0DF.FormattingEnabled = True
        Me.cboAdjPara_H0DF.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0DF.Location = New System.Drawing.Point(942, 89)
        Me.cboAdjPara_H0DF.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0DF.Name = "cboAdjPara_H0DF"
        Me.cboAdjPara_H0DF.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0DF.TabIndex = 385
        Me.cboAdjPara_H0DF.Tag = "&H0DF"
        '
        'cboAdjPara_H0E1
        '
        Me.cboAdjPara_H0E1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0E1.FormattingEnabled = True
        Me.cboAdjPara_H0E1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0E1.Location = New System.Drawing.Point(1014, 89)
        Me.cboAdjPara_H0E1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0E1.Name = "cboAdjPara_H0E1"
        Me.cboAdjPara_H0E1.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0E1.TabIndex = 386
        Me.cboAdjPara_H0E1.Tag = "&H0E1"
        '
        'cboAdjPara_H0E3
        '
        Me.cboAdjPara_H0E3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0E3.FormattingEnabled = True
        Me.cboAdjPara_H0E3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0E3.Location = New System.Drawing.Point(1086, 87)
        Me.cboAdjPara_H0E3.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0E3.Name = "cboAdjPara_H0E3"
        Me.cboAdjPara_H0E3.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0E3.TabIndex = 387
        Me.cboAdjPara_H0E3.Tag = "&H0E3"
        '
        'cboAdjPara_H0E5
        '
        Me.cboAdjPara_H0E5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H0E5.FormattingEnabled = True
        Me.cboAdjPara_H0E5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.cboAdjPara_H0E5.Location = New System.Drawing.Point(1158, 87)
        Me.cboAdjPara_H0E5.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H0E5.Name = "cboAdjPara_H0E5"
        Me.cboAdjPara_H0E5.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H0E5.TabIndex = 388
        Me.cboAdjPara_H0E5.Tag = "&H0E5"
        '
        'grbAdjPara_0
        '
        Me.grbAdjPara_0.Controls.Add(Me.cboAdjPara_0)
        Me.grbAdjPara_0.Controls.Add(Me.dgvAdjPara_0)
        Me.grbAdjPara_0.Location = New System.Drawing.Point(6, 8)
        Me.grbAdjPara_0.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_0.Name = "grbAdjPara_0"
        Me.grbAdjPara_0.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAdjPara_0.Size = New System.Drawing.Size(394, 757)
        Me.grbAdjPara_0.TabIndex = 0
        Me.grbAdjPara_0.TabStop = False
        Me.grbAdjPara_0.Text = "RDA1846S特殊频点"
        '
        'cboAdjPara_0
        '
        Me.cboAdjPara_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cboAdjPara_0.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAdjPara_0.FormattingEnabled = True
        Me.cboAdjPara_0.ItemHeight = 24
        Me.cboAdjPara_0.Location = New System.Drawing.Point(53, 626)
        Me.cboAdjPara_0.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_0.MaxDropDownItems = 25
        Me.cboAdjPara_0.MaxLength = 16
        Me.cboAdjPara_0.Name = "cboAdjPara_0"
        Me.cboAdjPara_0.Size = New System.Drawing.Size(211, 38)
        Me.cboAdjPara_0.TabIndex = 136
        Me.cboAdjPara_0.Tag = "0"
        Me.cboAdjPara_0.Visible = False
        '
        'dgvAdjPara_0
        '
        Me.dgvAdjPara_0.AllowDrop = True
        Me.dgvAdjPara_0.AllowUserToResizeColumns = False
        Me.dgvAdjPara_0.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.dgvAdjPara_0.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAdjPara_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAdjPara_0.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvAdjPara_0.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAdjPara_0.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvAdjPara_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAdjPara_0.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvAdjPara_0.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgvAdjPara_0.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvAdjPara_0.EnableHeadersVisualStyles = False
        Me.dgvAdjPara_0.Location = New System.Drawing.Point(4, 25)
        Me.dgvAdjPara_0.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvAdjPara_0.MultiSelect = False
        Me.dgvAdjPara_0.Name = "dgvAdjPara_0"
        Me.dgvAdjPara_0.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAdjPara_0.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvAdjPara_0.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvAdjPara_0.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvAdjPara_0.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvAdjPara_0.RowTemplate.Height = 23
        Me.dgvAdjPara_0.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvAdjPara_0.Size = New System.Drawing.Size(384, 728)
        Me.dgvAdjPara_0.TabIndex = 135
        Me.dgvAdjPara_0.Tag = "0"
        '
        'tp_SCT
        '
        Me.tp_SCT.Controls.Add(Me.Label16)
        Me.tp_SCT.Controls.Add(Me.cboAdjPara_H50A)
        Me.tp_SCT.Controls.Add(Me.Label25)
        Me.tp_SCT.Controls.Add(Me.cboAdjPara_H50B)
        Me.tp_SCT.Controls.Add(Me.Label26)
        Me.tp_SCT.Controls.Add(Me.cboAdjPara_H50C)
        Me.tp_SCT.Controls.Add(Me.Label27)
        Me.tp_SCT.Controls.Add(Me.cboAdjPara_H50D)
        Me.tp_SCT.Controls.Add(Me.Label28)
        Me.tp_SCT.Controls.Add(Me.cboAdjPara_H50E)
        Me.tp_SCT.Controls.Add(Me.Label29)
        Me.tp_SCT.Controls.Add(Me.cboAdjPara_H50F)
        Me.tp_SCT.Controls.Add(Me.GroupBox4)
        Me.tp_SCT.Controls.Add(Me.GroupBox5)
        Me.tp_SCT.Controls.Add(Me.GroupBox6)
        Me.tp_SCT.Controls.Add(Me.txtAdjPara_0)
        Me.tp_SCT.Controls.Add(Me.btnAdjPara_0)
        Me.tp_SCT.Location = New System.Drawing.Point(4, 49)
        Me.tp_SCT.Margin = New System.Windows.Forms.Padding(4)
        Me.tp_SCT.Name = "tp_SCT"
        Me.tp_SCT.Padding = New System.Windows.Forms.Padding(4)
        Me.tp_SCT.Size = New System.Drawing.Size(1587, 782)
        Me.tp_SCT.TabIndex = 1
        Me.tp_SCT.Text = "相关参数"
        Me.tp_SCT.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(626, 1152)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(142, 24)
        Me.Label16.TabIndex = 267
        Me.Label16.Tag = "3"
        Me.Label16.Text = "ANA_RX_GAIN_1"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.Visible = False
        '
        'cboAdjPara_H50A
        '
        Me.cboAdjPara_H50A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H50A.FormattingEnabled = True
        Me.cboAdjPara_H50A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H50A.Location = New System.Drawing.Point(778, 1150)
        Me.cboAdjPara_H50A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H50A.Name = "cboAdjPara_H50A"
        Me.cboAdjPara_H50A.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H50A.TabIndex = 268
        Me.cboAdjPara_H50A.Tag = "&H50A"
        Me.cboAdjPara_H50A.Visible = False
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(626, 1191)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(142, 24)
        Me.Label25.TabIndex = 269
        Me.Label25.Tag = "3"
        Me.Label25.Text = "ANA_RX_GAIN_2"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H50B
        '
        Me.cboAdjPara_H50B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H50B.FormattingEnabled = True
        Me.cboAdjPara_H50B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H50B.Location = New System.Drawing.Point(778, 1190)
        Me.cboAdjPara_H50B.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H50B.Name = "cboAdjPara_H50B"
        Me.cboAdjPara_H50B.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H50B.TabIndex = 270
        Me.cboAdjPara_H50B.Tag = "&H50B"
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(626, 1230)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(142, 24)
        Me.Label26.TabIndex = 271
        Me.Label26.Tag = "3"
        Me.Label26.Text = "ANA_RX_GAIN_3"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H50C
        '
        Me.cboAdjPara_H50C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H50C.FormattingEnabled = True
        Me.cboAdjPara_H50C.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H50C.Location = New System.Drawing.Point(778, 1228)
        Me.cboAdjPara_H50C.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H50C.Name = "cboAdjPara_H50C"
        Me.cboAdjPara_H50C.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H50C.TabIndex = 272
        Me.cboAdjPara_H50C.Tag = "&H50C"
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(626, 1269)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(142, 24)
        Me.Label27.TabIndex = 273
        Me.Label27.Tag = "3"
        Me.Label27.Text = "ANA_RX_GAIN_4"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H50D
        '
        Me.cboAdjPara_H50D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H50D.FormattingEnabled = True
    End Sub

End Class
