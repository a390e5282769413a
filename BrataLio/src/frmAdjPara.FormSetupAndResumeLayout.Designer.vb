Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart30()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdjPara))
        Me.cboAdjPara_H533.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H533.Location = New System.Drawing.Point(166, 344)
        Me.cboAdjPara_H533.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H533.Name = "cboAdjPara_H533"
        Me.cboAdjPara_H533.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H533.TabIndex = 160
        Me.cboAdjPara_H533.Tag = "&H533"
        '
        'Label88
        '
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Location = New System.Drawing.Point(14, 384)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(142, 24)
        Me.Label88.TabIndex = 161
        Me.Label88.Tag = "3"
        Me.Label88.Text = "ANA_RX_GAIN_9"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAdjPara_H534
        '
        Me.cboAdjPara_H534.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjPara_H534.FormattingEnabled = True
        Me.cboAdjPara_H534.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjPara_H534.Location = New System.Drawing.Point(166, 382)
        Me.cboAdjPara_H534.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdjPara_H534.Name = "cboAdjPara_H534"
        Me.cboAdjPara_H534.Size = New System.Drawing.Size(62, 26)
        Me.cboAdjPara_H534.TabIndex = 162
        Me.cboAdjPara_H534.Tag = "&H534"
        '
        'txtAdjPara_0
        '
        Me.txtAdjPara_0.Location = New System.Drawing.Point(24, 1143)
        Me.txtAdjPara_0.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdjPara_0.Name = "txtAdjPara_0"
        Me.txtAdjPara_0.Size = New System.Drawing.Size(56, 28)
        Me.txtAdjPara_0.TabIndex = 61
        Me.txtAdjPara_0.Tag = "0"
        Me.txtAdjPara_0.Text = "2000"
        Me.txtAdjPara_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAdjPara_0.Visible = False
        '
        'btnAdjPara_0
        '
        Me.btnAdjPara_0.Location = New System.Drawing.Point(104, 1142)
        Me.btnAdjPara_0.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdjPara_0.Name = "btnAdjPara_0"
        Me.btnAdjPara_0.Size = New System.Drawing.Size(138, 32)
        Me.btnAdjPara_0.TabIndex = 63
        Me.btnAdjPara_0.Tag = "0"
        Me.btnAdjPara_0.Text = "11111"
        Me.btnAdjPara_0.UseVisualStyleBackColor = True
        Me.btnAdjPara_0.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.ComboBox1.Location = New System.Drawing.Point(148, 46)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(43, 26)
        Me.ComboBox1.TabIndex = 56
        Me.ComboBox1.Tag = "367"
        '
        'ComboBox86
        '
        Me.ComboBox86.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox86.FormattingEnabled = True
        Me.ComboBox86.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127"})
        Me.ComboBox86.Location = New System.Drawing.Point(210, 107)
        Me.ComboBox86.Name = "ComboBox86"
        Me.ComboBox86.Size = New System.Drawing.Size(43, 26)
        Me.ComboBox86.TabIndex = 300
        Me.ComboBox86.Tag = "&H535"
        '
        'cboAdjMode_341
        '
        Me.cboAdjMode_341.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjMode_341.FormattingEnabled = True
        Me.cboAdjMode_341.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjMode_341.Location = New System.Drawing.Point(95, 30)
        Me.cboAdjMode_341.Name = "cboAdjMode_341"
        Me.cboAdjMode_341.Size = New System.Drawing.Size(43, 26)
        Me.cboAdjMode_341.TabIndex = 96
        Me.cboAdjMode_341.Tag = "341"
        '
        'cboAdjMode_344
        '
        Me.cboAdjMode_344.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjMode_344.FormattingEnabled = True
        Me.cboAdjMode_344.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboAdjMode_344.Location = New System.Drawing.Point(233, 30)
        Me.cboAdjMode_344.Name = "cboAdjMode_344"
        Me.cboAdjMode_344.Size = New System.Drawing.Size(43, 26)
        Me.cboAdjMode_344.TabIndex = 102
        Me.cboAdjMode_344.Tag = "344"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'frmAdjPara
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1602, 845)
        Me.Controls.Add(Me.tabctlAdjPara)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmAdjPara"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "参数调节"
        Me.tabctlAdjPara.ResumeLayout(False)
        Me.tp_Cfg.ResumeLayout(False)
        Me.grbAdjPara_11.ResumeLayout(False)
        Me.grbAdjPara_3.ResumeLayout(False)
        Me.grbAdjPara_2.ResumeLayout(False)
        Me.grbAdjPara_2.PerformLayout()
        Me.grbAdjPara_1.ResumeLayout(False)
        Me.grbAdjPara_1.PerformLayout()
        Me.tp_Rda1.ResumeLayout(False)
        Me.grbAdjPara_10.ResumeLayout(False)
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.grbAdjPara_9.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.grbAdjPara_5.ResumeLayout(False)
        Me.grbAdjPara_8.ResumeLayout(False)
        Me.grbAdjPara_7.ResumeLayout(False)
        Me.tp_RDA_Sql.ResumeLayout(False)
        Me.grbAdjPara_4.ResumeLayout(False)
        Me.tp_Rda2.ResumeLayout(False)
        Me.tp_Rda2.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.grbAdjPara_6.ResumeLayout(False)
        Me.grbAdjPara_0.ResumeLayout(False)
        CType(Me.dgvAdjPara_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_SCT.ResumeLayout(False)
        Me.tp_SCT.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    
End Class
