<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIconOp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIconOp))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIconOp_0 = New System.Windows.Forms.TextBox()
        Me.txtIconOp_1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnIconOp_0 = New System.Windows.Forms.Button()
        Me.btnIconOp_1 = New System.Windows.Forms.Button()
        Me.lblIconOp_0 = New System.Windows.Forms.Label()
        Me.btnIconOp_2 = New System.Windows.Forms.Button()
        Me.cboIconOp_0 = New System.Windows.Forms.ComboBox()
        Me.lblAdjMode_20 = New System.Windows.Forms.Label()
        Me.btnIconOp_3 = New System.Windows.Forms.Button()
        Me.btnIconOp_4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(23, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(199, 31)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "生成图标文件路径: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIconOp_0
        '
        Me.txtIconOp_0.Location = New System.Drawing.Point(223, 55)
        Me.txtIconOp_0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtIconOp_0.Name = "txtIconOp_0"
        Me.txtIconOp_0.Size = New System.Drawing.Size(788, 25)
        Me.txtIconOp_0.TabIndex = 1
        Me.txtIconOp_0.Tag = "0"
        Me.txtIconOp_0.Text = "D:\VB.net\写频软件\CALROZO_调试软件\BrataLio\bin\Release\Icon\31\Icon.Icon31"
        '
        'txtIconOp_1
        '
        Me.txtIconOp_1.Location = New System.Drawing.Point(223, 162)
        Me.txtIconOp_1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtIconOp_1.Name = "txtIconOp_1"
        Me.txtIconOp_1.Size = New System.Drawing.Size(788, 25)
        Me.txtIconOp_1.TabIndex = 3
        Me.txtIconOp_1.Tag = "1"
        Me.txtIconOp_1.Text = "D:\Item\GW\CALROZO_T-G8900_HS_V1.0\Doc\Interface\"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 156)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(199, 31)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "图标文件路径: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnIconOp_0
        '
        Me.btnIconOp_0.Location = New System.Drawing.Point(163, 212)
        Me.btnIconOp_0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnIconOp_0.Name = "btnIconOp_0"
        Me.btnIconOp_0.Size = New System.Drawing.Size(236, 41)
        Me.btnIconOp_0.TabIndex = 4
        Me.btnIconOp_0.Tag = "0"
        Me.btnIconOp_0.Text = "图标转化为数据"
        Me.btnIconOp_0.UseVisualStyleBackColor = True
        '
        'btnIconOp_1
        '
        Me.btnIconOp_1.Location = New System.Drawing.Point(420, 212)
        Me.btnIconOp_1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnIconOp_1.Name = "btnIconOp_1"
        Me.btnIconOp_1.Size = New System.Drawing.Size(249, 41)
        Me.btnIconOp_1.TabIndex = 5
        Me.btnIconOp_1.Tag = "1"
        Me.btnIconOp_1.Text = "图标数据写入到对讲机"
        Me.btnIconOp_1.UseVisualStyleBackColor = True
        '
        'lblIconOp_0
        '
        Me.lblIconOp_0.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblIconOp_0.Location = New System.Drawing.Point(11, 276)
        Me.lblIconOp_0.Name = "lblIconOp_0"
        Me.lblIconOp_0.Size = New System.Drawing.Size(1015, 54)
        Me.lblIconOp_0.TabIndex = 6
        Me.lblIconOp_0.Tag = "0"
        Me.lblIconOp_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnIconOp_2
        '
        Me.btnIconOp_2.Location = New System.Drawing.Point(689, 212)
        Me.btnIconOp_2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnIconOp_2.Name = "btnIconOp_2"
        Me.btnIconOp_2.Size = New System.Drawing.Size(92, 41)
        Me.btnIconOp_2.TabIndex = 7
        Me.btnIconOp_2.Tag = "2"
        Me.btnIconOp_2.Text = "保存"
        Me.btnIconOp_2.UseVisualStyleBackColor = True
        '
        'cboIconOp_0
        '
        Me.cboIconOp_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIconOp_0.FormattingEnabled = True
        Me.cboIconOp_0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboIconOp_0.Location = New System.Drawing.Point(223, 19)
        Me.cboIconOp_0.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboIconOp_0.Name = "cboIconOp_0"
        Me.cboIconOp_0.Size = New System.Drawing.Size(788, 23)
        Me.cboIconOp_0.TabIndex = 56
        Me.cboIconOp_0.Tag = "0"
        '
        'lblAdjMode_20
        '
        Me.lblAdjMode_20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAdjMode_20.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblAdjMode_20.Location = New System.Drawing.Point(71, 19)
        Me.lblAdjMode_20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdjMode_20.Name = "lblAdjMode_20"
        Me.lblAdjMode_20.Size = New System.Drawing.Size(140, 20)
        Me.lblAdjMode_20.TabIndex = 55
        Me.lblAdjMode_20.Tag = "20"
        Me.lblAdjMode_20.Text = "机型"
        Me.lblAdjMode_20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnIconOp_3
        '
        Me.btnIconOp_3.Location = New System.Drawing.Point(809, 212)
        Me.btnIconOp_3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnIconOp_3.Name = "btnIconOp_3"
        Me.btnIconOp_3.Size = New System.Drawing.Size(188, 41)
        Me.btnIconOp_3.TabIndex = 60
        Me.btnIconOp_3.Tag = "3"
        Me.btnIconOp_3.Text = "串口"
        Me.btnIconOp_3.UseVisualStyleBackColor = True
        '
        'btnIconOp_4
        '
        Me.btnIconOp_4.Font = New System.Drawing.Font("隶书", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnIconOp_4.Location = New System.Drawing.Point(223, 89)
        Me.btnIconOp_4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnIconOp_4.Name = "btnIconOp_4"
        Me.btnIconOp_4.Size = New System.Drawing.Size(236, 41)
        Me.btnIconOp_4.TabIndex = 61
        Me.btnIconOp_4.Tag = "4"
        Me.btnIconOp_4.Text = "打开图标文件"
        Me.btnIconOp_4.UseVisualStyleBackColor = True
        '
        'frmIconOp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1036, 339)
        Me.Controls.Add(Me.btnIconOp_4)
        Me.Controls.Add(Me.btnIconOp_3)
        Me.Controls.Add(Me.cboIconOp_0)
        Me.Controls.Add(Me.lblAdjMode_20)
        Me.Controls.Add(Me.btnIconOp_2)
        Me.Controls.Add(Me.lblIconOp_0)
        Me.Controls.Add(Me.btnIconOp_1)
        Me.Controls.Add(Me.btnIconOp_0)
        Me.Controls.Add(Me.txtIconOp_1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtIconOp_0)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmIconOp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "图标处理    2017-11-15"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIconOp_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtIconOp_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnIconOp_0 As System.Windows.Forms.Button
    Friend WithEvents btnIconOp_1 As System.Windows.Forms.Button
    Friend WithEvents lblIconOp_0 As System.Windows.Forms.Label
    Friend WithEvents btnIconOp_2 As System.Windows.Forms.Button
    Friend WithEvents cboIconOp_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_20 As System.Windows.Forms.Label
    Friend WithEvents btnIconOp_3 As System.Windows.Forms.Button
    Friend WithEvents btnIconOp_4 As System.Windows.Forms.Button
End Class
