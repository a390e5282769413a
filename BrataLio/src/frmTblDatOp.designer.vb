<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTblDatOp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTblDatOp))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtTblDatOp_2 = New System.Windows.Forms.TextBox()
        Me.txtTblDatOp_1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTblDatOp_0 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTblDatOp_3 = New System.Windows.Forms.RichTextBox()
        Me.btnTblDatOp_0 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnTblDatOp_2 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboTblDatOp_0 = New System.Windows.Forms.ComboBox()
        Me.btnTblDatOp_1 = New System.Windows.Forms.Button()
        Me.txtTblDatOp_11 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTblDatOp_10 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lstTblDatOp_0 = New System.Windows.Forms.ListBox()
        Me.lblSmConfig_5 = New System.Windows.Forms.Label()
        Me.cboTblDatOp_3 = New System.Windows.Forms.ComboBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 167)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1071, 552)
        Me.TabControl1.TabIndex = 191
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtTblDatOp_2)
        Me.TabPage1.Controls.Add(Me.txtTblDatOp_1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtTblDatOp_0)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtTblDatOp_3)
        Me.TabPage1.Controls.Add(Me.btnTblDatOp_0)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1063, 526)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "    表格数据的组织生成    "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtTblDatOp_2
        '
        Me.txtTblDatOp_2.Location = New System.Drawing.Point(8, 204)
        Me.txtTblDatOp_2.Multiline = True
        Me.txtTblDatOp_2.Name = "txtTblDatOp_2"
        Me.txtTblDatOp_2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTblDatOp_2.Size = New System.Drawing.Size(1047, 265)
        Me.txtTblDatOp_2.TabIndex = 198
        Me.txtTblDatOp_2.Tag = "2"
        '
        'txtTblDatOp_1
        '
        Me.txtTblDatOp_1.Location = New System.Drawing.Point(447, 485)
        Me.txtTblDatOp_1.Name = "txtTblDatOp_1"
        Me.txtTblDatOp_1.Size = New System.Drawing.Size(74, 20)
        Me.txtTblDatOp_1.TabIndex = 196
        Me.txtTblDatOp_1.Tag = "1"
        Me.txtTblDatOp_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(245, 488)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(193, 13)
        Me.Label2.TabIndex = 195
        Me.Label2.Text = "表格数据_组占用的字节数(最多4个)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTblDatOp_0
        '
        Me.txtTblDatOp_0.Location = New System.Drawing.Point(117, 485)
        Me.txtTblDatOp_0.Name = "txtTblDatOp_0"
        Me.txtTblDatOp_0.Size = New System.Drawing.Size(74, 20)
        Me.txtTblDatOp_0.TabIndex = 194
        Me.txtTblDatOp_0.Tag = "0"
        Me.txtTblDatOp_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 488)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "表格数据_组数"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTblDatOp_3
        '
        Me.txtTblDatOp_3.Location = New System.Drawing.Point(8, 6)
        Me.txtTblDatOp_3.Name = "txtTblDatOp_3"
        Me.txtTblDatOp_3.Size = New System.Drawing.Size(1047, 176)
        Me.txtTblDatOp_3.TabIndex = 192
        Me.txtTblDatOp_3.Tag = "3"
        Me.txtTblDatOp_3.Text = resources.GetString("txtTblDatOp_3.Text")
        '
        'btnTblDatOp_0
        '
        Me.btnTblDatOp_0.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnTblDatOp_0.Location = New System.Drawing.Point(817, 479)
        Me.btnTblDatOp_0.Name = "btnTblDatOp_0"
        Me.btnTblDatOp_0.Size = New System.Drawing.Size(198, 40)
        Me.btnTblDatOp_0.TabIndex = 191
        Me.btnTblDatOp_0.Tag = "0"
        Me.btnTblDatOp_0.Text = "复制到剪切板"
        Me.btnTblDatOp_0.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblSmConfig_5)
        Me.TabPage2.Controls.Add(Me.cboTblDatOp_3)
        Me.TabPage2.Controls.Add(Me.btnTblDatOp_2)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.cboTblDatOp_0)
        Me.TabPage2.Controls.Add(Me.btnTblDatOp_1)
        Me.TabPage2.Controls.Add(Me.txtTblDatOp_11)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.txtTblDatOp_10)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1063, 526)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "    语音片的生成 AF1500等   "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnTblDatOp_2
        '
        Me.btnTblDatOp_2.Location = New System.Drawing.Point(475, 482)
        Me.btnTblDatOp_2.Name = "btnTblDatOp_2"
        Me.btnTblDatOp_2.Size = New System.Drawing.Size(344, 31)
        Me.btnTblDatOp_2.TabIndex = 204
        Me.btnTblDatOp_2.Tag = "2"
        Me.btnTblDatOp_2.Text = "所有语音库的WAV文件转成ADPCM或Speex或G.726-24格式"
        Me.btnTblDatOp_2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 203
        Me.Label5.Text = "语音片文件夹"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboTblDatOp_0
        '
        Me.cboTblDatOp_0.FormattingEnabled = True
        Me.cboTblDatOp_0.Items.AddRange(New Object() {"D:\Item\BK4816\语音合成数据\LYC单片机\语音库\1502_AF1502_Female_zh-CN-XiaoxiaoNeural_en-US-JennyNeural", "D:\Item\BK4816\语音合成数据\LYC单片机\语音库\1602_AF1602_Male_zh-CN-YunjieNeural_en-US-GuyNeural", "D:\Item\BK4816\语音合成数据\LYC单片机\语音库\1522_AF1522_Female_zh-CN-XiaoxiaoNeural_en-US-JennyNeural", "D:\Item\BK4816\语音合成数据\LYC单片机\语音库\1622_AF1622_Male_zh-CN-YunjieNeural_en-US-GuyNeural", "D:\Item\BK4816\语音合成数据\LYC单片机\语音库\1582_AF1582_Female_zh-CN-XiaoxiaoNeural_en-US-JennyNeural", "D:\Item\BK4816\语音合成数据\LYC单片机\语音库\1682_AF1682_Male_zh-CN-YunjieNeural_en-US-GuyNeural", "D:\Item\BK4816\语音合成数据\LYC单片机\语音库\1532_AF1532_Female_zh-CN-XiaoxiaoNeural_en-US-JennyNeural", "D:\Item\BK4816\语音合成数据\LYC单片机\语音库\1632_AF1632_Male_zh-CN-YunjieNeural_en-US-GuyNeural"})
        Me.cboTblDatOp_0.Location = New System.Drawing.Point(93, 40)
        Me.cboTblDatOp_0.Name = "cboTblDatOp_0"
        Me.cboTblDatOp_0.Size = New System.Drawing.Size(960, 21)
        Me.cboTblDatOp_0.TabIndex = 202
        Me.cboTblDatOp_0.Tag = "0"
        '
        'btnTblDatOp_1
        '
        Me.btnTblDatOp_1.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnTblDatOp_1.Location = New System.Drawing.Point(831, 475)
        Me.btnTblDatOp_1.Name = "btnTblDatOp_1"
        Me.btnTblDatOp_1.Size = New System.Drawing.Size(198, 40)
        Me.btnTblDatOp_1.TabIndex = 201
        Me.btnTblDatOp_1.Tag = "1"
        Me.btnTblDatOp_1.Text = "生成语音片"
        Me.btnTblDatOp_1.UseVisualStyleBackColor = True
        '
        'txtTblDatOp_11
        '
        Me.txtTblDatOp_11.Enabled = False
        Me.txtTblDatOp_11.Location = New System.Drawing.Point(389, 489)
        Me.txtTblDatOp_11.Name = "txtTblDatOp_11"
        Me.txtTblDatOp_11.Size = New System.Drawing.Size(74, 20)
        Me.txtTblDatOp_11.TabIndex = 200
        Me.txtTblDatOp_11.Tag = "11"
        Me.txtTblDatOp_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(196, 491)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(181, 13)
        Me.Label3.TabIndex = 199
        Me.Label3.Text = "语音片_组占用的字节数(固定4个)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTblDatOp_10
        '
        Me.txtTblDatOp_10.Location = New System.Drawing.Point(112, 489)
        Me.txtTblDatOp_10.Name = "txtTblDatOp_10"
        Me.txtTblDatOp_10.Size = New System.Drawing.Size(74, 20)
        Me.txtTblDatOp_10.TabIndex = 198
        Me.txtTblDatOp_10.Tag = "10"
        Me.txtTblDatOp_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 491)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 197
        Me.Label4.Text = "语音片_组数"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstTblDatOp_0
        '
        Me.lstTblDatOp_0.FormattingEnabled = True
        Me.lstTblDatOp_0.Location = New System.Drawing.Point(9, 13)
        Me.lstTblDatOp_0.Name = "lstTblDatOp_0"
        Me.lstTblDatOp_0.Size = New System.Drawing.Size(1070, 147)
        Me.lstTblDatOp_0.TabIndex = 198
        Me.lstTblDatOp_0.Tag = "0"
        '
        'lblSmConfig_5
        '
        Me.lblSmConfig_5.AutoSize = True
        Me.lblSmConfig_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSmConfig_5.Location = New System.Drawing.Point(32, 85)
        Me.lblSmConfig_5.Name = "lblSmConfig_5"
        Me.lblSmConfig_5.Size = New System.Drawing.Size(55, 13)
        Me.lblSmConfig_5.TabIndex = 207
        Me.lblSmConfig_5.Tag = "5"
        Me.lblSmConfig_5.Text = "压缩算法"
        Me.lblSmConfig_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSmConfig_5.Visible = True
        '
        'cboTblDatOp_3
        '
        Me.cboTblDatOp_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTblDatOp_3.FormattingEnabled = True
        Me.cboTblDatOp_3.Items.AddRange(New Object() {"0--ADPCM", "1--Speex", "2--G.726-24", "3--G.726-32"})
        Me.cboTblDatOp_3.Location = New System.Drawing.Point(93, 82)
        Me.cboTblDatOp_3.Name = "cboTblDatOp_3"
        Me.cboTblDatOp_3.Size = New System.Drawing.Size(200, 21)
        Me.cboTblDatOp_3.TabIndex = 206
        Me.cboTblDatOp_3.Tag = "3"
        '
        'frmTblDatOp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1095, 723)
        Me.Controls.Add(Me.lstTblDatOp_0)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmTblDatOp"
        Me.Text = "表格数据处理 V1.0  260502"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents txtTblDatOp_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTblDatOp_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTblDatOp_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTblDatOp_3 As System.Windows.Forms.RichTextBox
    Friend WithEvents btnTblDatOp_0 As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtTblDatOp_11 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTblDatOp_10 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstTblDatOp_0 As System.Windows.Forms.ListBox
    Friend WithEvents btnTblDatOp_1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboTblDatOp_0 As System.Windows.Forms.ComboBox
    Friend WithEvents btnTblDatOp_2 As System.Windows.Forms.Button
    Friend WithEvents lblSmConfig_5 As System.Windows.Forms.Label
    Friend WithEvents cboTblDatOp_3 As System.Windows.Forms.ComboBox
End Class
