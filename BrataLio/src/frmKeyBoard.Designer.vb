<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeyBoard
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblKeyBoard_4 = New System.Windows.Forms.Label()
        Me.cboKeyBoard_4 = New System.Windows.Forms.ComboBox()
        Me.cboKeyBoard_0 = New System.Windows.Forms.ComboBox()
        Me.cboKeyBoard_1 = New System.Windows.Forms.ComboBox()
        Me.cboKeyBoard_2 = New System.Windows.Forms.ComboBox()
        Me.cboKeyBoard_3 = New System.Windows.Forms.ComboBox()
        Me.cboKeyBoard_5 = New System.Windows.Forms.ComboBox()
        Me.cboKeyBoard_6 = New System.Windows.Forms.ComboBox()
        Me.cboKeyBoard_7 = New System.Windows.Forms.ComboBox()
        Me.cboKeyBoard_8 = New System.Windows.Forms.ComboBox()
        Me.cboKeyBoard_9 = New System.Windows.Forms.ComboBox()
        Me.cboKeyBoard_10 = New System.Windows.Forms.ComboBox()
        Me.cboKeyBoard_11 = New System.Windows.Forms.ComboBox()
        Me.cboKeyBoard_20 = New System.Windows.Forms.ComboBox()
        Me.chkKeyBoard_0 = New System.Windows.Forms.CheckBox()
        Me.grbKeyBoard_0 = New System.Windows.Forms.GroupBox()
        Me.grbKeyBoard_1 = New System.Windows.Forms.GroupBox()
        Me.grbKeyBoard_2 = New System.Windows.Forms.GroupBox()
        Me.grbKeyBoard_3 = New System.Windows.Forms.GroupBox()
        Me.grbKeyBoard_4 = New System.Windows.Forms.GroupBox()
        Me.grbKeyBoard_5 = New System.Windows.Forms.GroupBox()
        Me.SuspendLayout()
        '
        'lblKeyBoard_4
        '
        Me.lblKeyBoard_4.Location = New System.Drawing.Point(12, 15)
        Me.lblKeyBoard_4.Name = "lblKeyBoard_4"
        Me.lblKeyBoard_4.Size = New System.Drawing.Size(150, 20)
        Me.lblKeyBoard_4.TabIndex = 0
        Me.lblKeyBoard_4.Tag = "4"
        Me.lblKeyBoard_4.Text = "lblKeyBoard_4"
        '
        'cboKeyBoard_4
        '
        Me.cboKeyBoard_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyBoard_4.FormattingEnabled = True
        Me.cboKeyBoard_4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cboKeyBoard_4.Location = New System.Drawing.Point(168, 12)
        Me.cboKeyBoard_4.Name = "cboKeyBoard_4"
        Me.cboKeyBoard_4.Size = New System.Drawing.Size(160, 20)
        Me.cboKeyBoard_4.TabIndex = 1
        Me.cboKeyBoard_4.Tag = "4"
        '
        'cboKeyBoard_0
        '
        Me.cboKeyBoard_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyBoard_0.FormattingEnabled = True
        Me.cboKeyBoard_0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cboKeyBoard_0.Location = New System.Drawing.Point(12, 42)
        Me.cboKeyBoard_0.Name = "cboKeyBoard_0"
        Me.cboKeyBoard_0.Size = New System.Drawing.Size(160, 20)
        Me.cboKeyBoard_0.TabIndex = 2
        Me.cboKeyBoard_0.Tag = "0"
        '
        'cboKeyBoard_1
        '
        Me.cboKeyBoard_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyBoard_1.FormattingEnabled = True
        Me.cboKeyBoard_1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cboKeyBoard_1.Location = New System.Drawing.Point(342, 42)
        Me.cboKeyBoard_1.Name = "cboKeyBoard_1"
        Me.cboKeyBoard_1.Size = New System.Drawing.Size(160, 20)
        Me.cboKeyBoard_1.TabIndex = 3
        Me.cboKeyBoard_1.Tag = "1"
        '
        'cboKeyBoard_2
        '
        Me.cboKeyBoard_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyBoard_2.FormattingEnabled = True
        Me.cboKeyBoard_2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cboKeyBoard_2.Location = New System.Drawing.Point(12, 72)
        Me.cboKeyBoard_2.Name = "cboKeyBoard_2"
        Me.cboKeyBoard_2.Size = New System.Drawing.Size(160, 20)
        Me.cboKeyBoard_2.TabIndex = 4
        Me.cboKeyBoard_2.Tag = "2"
        '
        'cboKeyBoard_3
        '
        Me.cboKeyBoard_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyBoard_3.FormattingEnabled = True
        Me.cboKeyBoard_3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cboKeyBoard_3.Location = New System.Drawing.Point(342, 72)
        Me.cboKeyBoard_3.Name = "cboKeyBoard_3"
        Me.cboKeyBoard_3.Size = New System.Drawing.Size(160, 20)
        Me.cboKeyBoard_3.TabIndex = 5
        Me.cboKeyBoard_3.Tag = "3"
        '
        'cboKeyBoard_5
        '
        Me.cboKeyBoard_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyBoard_5.FormattingEnabled = True
        Me.cboKeyBoard_5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cboKeyBoard_5.Location = New System.Drawing.Point(12, 102)
        Me.cboKeyBoard_5.Name = "cboKeyBoard_5"
        Me.cboKeyBoard_5.Size = New System.Drawing.Size(160, 20)
        Me.cboKeyBoard_5.TabIndex = 6
        Me.cboKeyBoard_5.Tag = "5"
        '
        'cboKeyBoard_6
        '
        Me.cboKeyBoard_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyBoard_6.FormattingEnabled = True
        Me.cboKeyBoard_6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cboKeyBoard_6.Location = New System.Drawing.Point(342, 102)
        Me.cboKeyBoard_6.Name = "cboKeyBoard_6"
        Me.cboKeyBoard_6.Size = New System.Drawing.Size(160, 20)
        Me.cboKeyBoard_6.TabIndex = 7
        Me.cboKeyBoard_6.Tag = "6"
        '
        'cboKeyBoard_7
        '
        Me.cboKeyBoard_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyBoard_7.FormattingEnabled = True
        Me.cboKeyBoard_7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cboKeyBoard_7.Location = New System.Drawing.Point(12, 132)
        Me.cboKeyBoard_7.Name = "cboKeyBoard_7"
        Me.cboKeyBoard_7.Size = New System.Drawing.Size(160, 20)
        Me.cboKeyBoard_7.TabIndex = 8
        Me.cboKeyBoard_7.Tag = "7"
        '
        'cboKeyBoard_8
        '
        Me.cboKeyBoard_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyBoard_8.FormattingEnabled = True
        Me.cboKeyBoard_8.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cboKeyBoard_8.Location = New System.Drawing.Point(342, 132)
        Me.cboKeyBoard_8.Name = "cboKeyBoard_8"
        Me.cboKeyBoard_8.Size = New System.Drawing.Size(160, 20)
        Me.cboKeyBoard_8.TabIndex = 9
        Me.cboKeyBoard_8.Tag = "8"
        '
        'cboKeyBoard_9
        '
        Me.cboKeyBoard_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyBoard_9.FormattingEnabled = True
        Me.cboKeyBoard_9.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cboKeyBoard_9.Location = New System.Drawing.Point(12, 162)
        Me.cboKeyBoard_9.Name = "cboKeyBoard_9"
        Me.cboKeyBoard_9.Size = New System.Drawing.Size(160, 20)
        Me.cboKeyBoard_9.TabIndex = 10
        Me.cboKeyBoard_9.Tag = "9"
        '
        'cboKeyBoard_10
        '
        Me.cboKeyBoard_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyBoard_10.FormattingEnabled = True
        Me.cboKeyBoard_10.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cboKeyBoard_10.Location = New System.Drawing.Point(342, 162)
        Me.cboKeyBoard_10.Name = "cboKeyBoard_10"
        Me.cboKeyBoard_10.Size = New System.Drawing.Size(160, 20)
        Me.cboKeyBoard_10.TabIndex = 11
        Me.cboKeyBoard_10.Tag = "10"
        '
        'cboKeyBoard_11
        '
        Me.cboKeyBoard_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyBoard_11.FormattingEnabled = True
        Me.cboKeyBoard_11.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cboKeyBoard_11.Location = New System.Drawing.Point(12, 192)
        Me.cboKeyBoard_11.Name = "cboKeyBoard_11"
        Me.cboKeyBoard_11.Size = New System.Drawing.Size(160, 20)
        Me.cboKeyBoard_11.TabIndex = 12
        Me.cboKeyBoard_11.Tag = "11"
        '
        'cboKeyBoard_20
        '
        Me.cboKeyBoard_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyBoard_20.FormattingEnabled = True
        Me.cboKeyBoard_20.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199"})
        Me.cboKeyBoard_20.Location = New System.Drawing.Point(342, 192)
        Me.cboKeyBoard_20.Name = "cboKeyBoard_20"
        Me.cboKeyBoard_20.Size = New System.Drawing.Size(160, 20)
        Me.cboKeyBoard_20.TabIndex = 13
        Me.cboKeyBoard_20.Tag = "20"
        '
        'chkKeyBoard_0
        '
        Me.chkKeyBoard_0.Location = New System.Drawing.Point(12, 225)
        Me.chkKeyBoard_0.Name = "chkKeyBoard_0"
        Me.chkKeyBoard_0.Size = New System.Drawing.Size(310, 20)
        Me.chkKeyBoard_0.TabIndex = 14
        Me.chkKeyBoard_0.Tag = "0"
        Me.chkKeyBoard_0.Text = "chkKeyBoard_0"
        Me.chkKeyBoard_0.UseVisualStyleBackColor = True
        '
        'grbKeyBoard_0
        '
        Me.grbKeyBoard_0.Location = New System.Drawing.Point(12, 258)
        Me.grbKeyBoard_0.Name = "grbKeyBoard_0"
        Me.grbKeyBoard_0.Size = New System.Drawing.Size(320, 50)
        Me.grbKeyBoard_0.TabIndex = 15
        Me.grbKeyBoard_0.TabStop = False
        Me.grbKeyBoard_0.Tag = "0"
        Me.grbKeyBoard_0.Text = "grbKeyBoard_0"
        '
        'grbKeyBoard_1
        '
        Me.grbKeyBoard_1.Location = New System.Drawing.Point(344, 258)
        Me.grbKeyBoard_1.Name = "grbKeyBoard_1"
        Me.grbKeyBoard_1.Size = New System.Drawing.Size(320, 50)
        Me.grbKeyBoard_1.TabIndex = 16
        Me.grbKeyBoard_1.TabStop = False
        Me.grbKeyBoard_1.Tag = "1"
        Me.grbKeyBoard_1.Text = "grbKeyBoard_1"
        '
        'grbKeyBoard_2
        '
        Me.grbKeyBoard_2.Location = New System.Drawing.Point(12, 316)
        Me.grbKeyBoard_2.Name = "grbKeyBoard_2"
        Me.grbKeyBoard_2.Size = New System.Drawing.Size(320, 50)
        Me.grbKeyBoard_2.TabIndex = 17
        Me.grbKeyBoard_2.TabStop = False
        Me.grbKeyBoard_2.Tag = "2"
        Me.grbKeyBoard_2.Text = "grbKeyBoard_2"
        '
        'grbKeyBoard_3
        '
        Me.grbKeyBoard_3.Location = New System.Drawing.Point(344, 316)
        Me.grbKeyBoard_3.Name = "grbKeyBoard_3"
        Me.grbKeyBoard_3.Size = New System.Drawing.Size(320, 50)
        Me.grbKeyBoard_3.TabIndex = 18
        Me.grbKeyBoard_3.TabStop = False
        Me.grbKeyBoard_3.Tag = "3"
        Me.grbKeyBoard_3.Text = "grbKeyBoard_3"
        '
        'grbKeyBoard_4
        '
        Me.grbKeyBoard_4.Location = New System.Drawing.Point(12, 374)
        Me.grbKeyBoard_4.Name = "grbKeyBoard_4"
        Me.grbKeyBoard_4.Size = New System.Drawing.Size(320, 50)
        Me.grbKeyBoard_4.TabIndex = 19
        Me.grbKeyBoard_4.TabStop = False
        Me.grbKeyBoard_4.Tag = "4"
        Me.grbKeyBoard_4.Text = "grbKeyBoard_4"
        '
        'grbKeyBoard_5
        '
        Me.grbKeyBoard_5.Location = New System.Drawing.Point(344, 374)
        Me.grbKeyBoard_5.Name = "grbKeyBoard_5"
        Me.grbKeyBoard_5.Size = New System.Drawing.Size(320, 50)
        Me.grbKeyBoard_5.TabIndex = 20
        Me.grbKeyBoard_5.TabStop = False
        Me.grbKeyBoard_5.Tag = "5"
        Me.grbKeyBoard_5.Text = "grbKeyBoard_5"
        '
        'frmKeyBoard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(676, 438)
        Me.Controls.Add(Me.grbKeyBoard_5)
        Me.Controls.Add(Me.grbKeyBoard_4)
        Me.Controls.Add(Me.grbKeyBoard_3)
        Me.Controls.Add(Me.grbKeyBoard_2)
        Me.Controls.Add(Me.grbKeyBoard_1)
        Me.Controls.Add(Me.grbKeyBoard_0)
        Me.Controls.Add(Me.chkKeyBoard_0)
        Me.Controls.Add(Me.cboKeyBoard_20)
        Me.Controls.Add(Me.cboKeyBoard_11)
        Me.Controls.Add(Me.cboKeyBoard_10)
        Me.Controls.Add(Me.cboKeyBoard_9)
        Me.Controls.Add(Me.cboKeyBoard_8)
        Me.Controls.Add(Me.cboKeyBoard_7)
        Me.Controls.Add(Me.cboKeyBoard_6)
        Me.Controls.Add(Me.cboKeyBoard_5)
        Me.Controls.Add(Me.cboKeyBoard_3)
        Me.Controls.Add(Me.cboKeyBoard_2)
        Me.Controls.Add(Me.cboKeyBoard_1)
        Me.Controls.Add(Me.cboKeyBoard_0)
        Me.Controls.Add(Me.cboKeyBoard_4)
        Me.Controls.Add(Me.lblKeyBoard_4)
        Me.Name = "frmKeyBoard"
        Me.Text = "frmKeyBoard"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblKeyBoard_4 As System.Windows.Forms.Label
    Friend WithEvents cboKeyBoard_4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKeyBoard_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKeyBoard_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKeyBoard_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKeyBoard_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKeyBoard_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKeyBoard_6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKeyBoard_7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKeyBoard_8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKeyBoard_9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKeyBoard_10 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKeyBoard_11 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKeyBoard_20 As System.Windows.Forms.ComboBox
    Friend WithEvents chkKeyBoard_0 As System.Windows.Forms.CheckBox
    Friend WithEvents grbKeyBoard_0 As System.Windows.Forms.GroupBox
    Friend WithEvents grbKeyBoard_1 As System.Windows.Forms.GroupBox
    Friend WithEvents grbKeyBoard_2 As System.Windows.Forms.GroupBox
    Friend WithEvents grbKeyBoard_3 As System.Windows.Forms.GroupBox
    Friend WithEvents grbKeyBoard_4 As System.Windows.Forms.GroupBox
    Friend WithEvents grbKeyBoard_5 As System.Windows.Forms.GroupBox
End Class
