<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrSelCallTbl
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.EditCombo = New System.Windows.Forms.ComboBox()
        Me.HiddenGroupBox = New System.Windows.Forms.GroupBox()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.FrequencyGrid = New System.Windows.Forms.DataGridView()
        Me.InsertButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.AudioFrequencyGroup = New System.Windows.Forms.GroupBox()
        Me.AllowEditCheck = New System.Windows.Forms.CheckBox()
        Me.ToneCombo14 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel14 = New System.Windows.Forms.Label()
        Me.ToneCombo13 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel13 = New System.Windows.Forms.Label()
        Me.ToneCombo12 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel12 = New System.Windows.Forms.Label()
        Me.ToneCombo11 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel11 = New System.Windows.Forms.Label()
        Me.ToneCombo10 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel10 = New System.Windows.Forms.Label()
        Me.ToneCombo9 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel9 = New System.Windows.Forms.Label()
        Me.ToneCombo7 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel7 = New System.Windows.Forms.Label()
        Me.ToneCombo6 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel6 = New System.Windows.Forms.Label()
        Me.ToneCombo5 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel5 = New System.Windows.Forms.Label()
        Me.ToneCombo4 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel4 = New System.Windows.Forms.Label()
        Me.ToneCombo3 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel3 = New System.Windows.Forms.Label()
        Me.ToneCombo2 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel2 = New System.Windows.Forms.Label()
        Me.ToneCombo1 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel1 = New System.Windows.Forms.Label()
        Me.ToneCombo8 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel8 = New System.Windows.Forms.Label()
        Me.ToneCombo0 = New System.Windows.Forms.ComboBox()
        Me.ToneLabel0 = New System.Windows.Forms.Label()
        Me.HintLabel = New System.Windows.Forms.Label()
        CType(Me.FrequencyGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AudioFrequencyGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'EditCombo
        '
        Me.EditCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.EditCombo.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.EditCombo.FormattingEnabled = True
        Me.EditCombo.ItemHeight = 16
        Me.EditCombo.Location = New System.Drawing.Point(426, 364)
        Me.EditCombo.MaxDropDownItems = 25
        Me.EditCombo.MaxLength = 16
        Me.EditCombo.Name = "cboDmrSelCallTbl_0"
        Me.EditCombo.Size = New System.Drawing.Size(142, 29)
        Me.EditCombo.TabIndex = 71
        Me.EditCombo.Tag = "0"
        Me.EditCombo.Visible = False
        '
        'HiddenGroupBox
        '
        Me.HiddenGroupBox.Location = New System.Drawing.Point(417, 622)
        Me.HiddenGroupBox.Name = "grbDmrSelCallTbl_0"
        Me.HiddenGroupBox.Size = New System.Drawing.Size(45, 32)
        Me.HiddenGroupBox.TabIndex = 66
        Me.HiddenGroupBox.TabStop = False
        Me.HiddenGroupBox.Tag = "0"
        Me.HiddenGroupBox.Visible = False
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(415, 565)
        Me.DeleteButton.Name = "btnDmrSelCallTbl_2"
        Me.DeleteButton.Size = New System.Drawing.Size(76, 30)
        Me.DeleteButton.TabIndex = 70
        Me.DeleteButton.Tag = "2"
        Me.DeleteButton.Text = "删除(&D)"
        Me.DeleteButton.UseVisualStyleBackColor = True
        Me.DeleteButton.Visible = False
        '
        'FrequencyGrid
        '
        Me.FrequencyGrid.AllowDrop = True
        Me.FrequencyGrid.AllowUserToResizeColumns = False
        Me.FrequencyGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FrequencyGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.FrequencyGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FrequencyGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.FrequencyGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FrequencyGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.FrequencyGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FrequencyGrid.DefaultCellStyle = DataGridViewCellStyle7
        Me.FrequencyGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.FrequencyGrid.EnableHeadersVisualStyles = False
        Me.FrequencyGrid.Location = New System.Drawing.Point(36, 334)
        Me.FrequencyGrid.MultiSelect = False
        Me.FrequencyGrid.Name = "dgvDmrSelCallTbl_0"
        Me.FrequencyGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FrequencyGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.FrequencyGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.FrequencyGrid.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.FrequencyGrid.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FrequencyGrid.RowTemplate.Height = 23
        Me.FrequencyGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.FrequencyGrid.Size = New System.Drawing.Size(361, 484)
        Me.FrequencyGrid.TabIndex = 67
        Me.FrequencyGrid.Tag = "0"
        '
        'InsertButton
        '
        Me.InsertButton.Location = New System.Drawing.Point(415, 522)
        Me.InsertButton.Name = "btnDmrSelCallTbl_1"
        Me.InsertButton.Size = New System.Drawing.Size(76, 30)
        Me.InsertButton.TabIndex = 69
        Me.InsertButton.Tag = "1"
        Me.InsertButton.Text = "插入(&I)"
        Me.InsertButton.UseVisualStyleBackColor = True
        Me.InsertButton.Visible = False
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(415, 479)
        Me.AddButton.Name = "btnDmrSelCallTbl_0"
        Me.AddButton.Size = New System.Drawing.Size(76, 30)
        Me.AddButton.TabIndex = 68
        Me.AddButton.Tag = "0"
        Me.AddButton.Text = "增加(&A)"
        Me.AddButton.UseVisualStyleBackColor = True
        Me.AddButton.Visible = False
        '
        'AudioFrequencyGroup
        '
        Me.AudioFrequencyGroup.Controls.Add(Me.AllowEditCheck)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo14)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel14)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo13)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel13)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo12)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel12)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo11)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel11)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo10)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel10)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo9)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel9)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo7)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel7)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo6)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel6)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo5)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel5)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo4)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel4)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo3)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel3)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo2)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel2)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo1)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel1)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo8)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel8)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneCombo0)
        Me.AudioFrequencyGroup.Controls.Add(Me.ToneLabel0)
        Me.AudioFrequencyGroup.Location = New System.Drawing.Point(36, 71)
        Me.AudioFrequencyGroup.Name = "grbDmrSelCallTbl_1"
        Me.AudioFrequencyGroup.Size = New System.Drawing.Size(357, 257)
        Me.AudioFrequencyGroup.TabIndex = 115
        Me.AudioFrequencyGroup.TabStop = False
        Me.AudioFrequencyGroup.Tag = "1"
        Me.AudioFrequencyGroup.Text = "音频频率    [范围: 288Hz - 3106Hz]"
        '
        'AllowEditCheck
        '
        Me.AllowEditCheck.AutoSize = True
        Me.AllowEditCheck.Location = New System.Drawing.Point(217, 229)
        Me.AllowEditCheck.Name = "chkDmrSelCallTbl_0"
        Me.AllowEditCheck.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AllowEditCheck.Size = New System.Drawing.Size(74, 17)
        Me.AllowEditCheck.TabIndex = 116
        Me.AllowEditCheck.Tag = "0"
        Me.AllowEditCheck.Text = "允许修改"
        Me.AllowEditCheck.UseVisualStyleBackColor = True
        '
        'ToneCombo14
        '
        Me.ToneCombo14.Enabled = False
        Me.ToneCombo14.FormattingEnabled = True
        Me.ToneCombo14.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo14.Location = New System.Drawing.Point(275, 197)
        Me.ToneCombo14.Name = "cboDmrSelCallTbl_114"
        Me.ToneCombo14.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo14.TabIndex = 121
        Me.ToneCombo14.Tag = "114"
        '
        'ToneLabel14
        '
        Me.ToneLabel14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel14.Location = New System.Drawing.Point(202, 198)
        Me.ToneLabel14.Name = "lblDmrSelCallTbl_14"
        Me.ToneLabel14.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel14.TabIndex = 120
        Me.ToneLabel14.Tag = "14"
        Me.ToneLabel14.Text = "音-E"
        Me.ToneLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo13
        '
        Me.ToneCombo13.Enabled = False
        Me.ToneCombo13.FormattingEnabled = True
        Me.ToneCombo13.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo13.Location = New System.Drawing.Point(275, 169)
        Me.ToneCombo13.Name = "cboDmrSelCallTbl_113"
        Me.ToneCombo13.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo13.TabIndex = 119
        Me.ToneCombo13.Tag = "113"
        '
        'ToneLabel13
        '
        Me.ToneLabel13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel13.Location = New System.Drawing.Point(202, 170)
        Me.ToneLabel13.Name = "lblDmrSelCallTbl_13"
        Me.ToneLabel13.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel13.TabIndex = 118
        Me.ToneLabel13.Tag = "13"
        Me.ToneLabel13.Text = "音-D"
        Me.ToneLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo12
        '
        Me.ToneCombo12.Enabled = False
        Me.ToneCombo12.FormattingEnabled = True
        Me.ToneCombo12.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo12.Location = New System.Drawing.Point(275, 141)
        Me.ToneCombo12.Name = "cboDmrSelCallTbl_112"
        Me.ToneCombo12.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo12.TabIndex = 117
        Me.ToneCombo12.Tag = "112"
        '
        'ToneLabel12
        '
        Me.ToneLabel12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel12.Location = New System.Drawing.Point(202, 142)
        Me.ToneLabel12.Name = "lblDmrSelCallTbl_12"
        Me.ToneLabel12.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel12.TabIndex = 116
        Me.ToneLabel12.Tag = "12"
        Me.ToneLabel12.Text = "音-C"
        Me.ToneLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo11
        '
        Me.ToneCombo11.Enabled = False
        Me.ToneCombo11.FormattingEnabled = True
        Me.ToneCombo11.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo11.Location = New System.Drawing.Point(275, 112)
        Me.ToneCombo11.Name = "cboDmrSelCallTbl_111"
        Me.ToneCombo11.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo11.TabIndex = 115
        Me.ToneCombo11.Tag = "111"
        '
        'ToneLabel11
        '
        Me.ToneLabel11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel11.Location = New System.Drawing.Point(202, 113)
        Me.ToneLabel11.Name = "lblDmrSelCallTbl_11"
        Me.ToneLabel11.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel11.TabIndex = 114
        Me.ToneLabel11.Tag = "11"
        Me.ToneLabel11.Text = "音-B"
        Me.ToneLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo10
        '
        Me.ToneCombo10.Enabled = False
        Me.ToneCombo10.FormattingEnabled = True
        Me.ToneCombo10.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo10.Location = New System.Drawing.Point(275, 83)
        Me.ToneCombo10.Name = "cboDmrSelCallTbl_110"
        Me.ToneCombo10.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo10.TabIndex = 113
        Me.ToneCombo10.Tag = "110"
        '
        'ToneLabel10
        '
        Me.ToneLabel10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel10.Location = New System.Drawing.Point(202, 84)
        Me.ToneLabel10.Name = "lblDmrSelCallTbl_10"
        Me.ToneLabel10.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel10.TabIndex = 112
        Me.ToneLabel10.Tag = "10"
        Me.ToneLabel10.Text = "音-A"
        Me.ToneLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo9
        '
        Me.ToneCombo9.Enabled = False
        Me.ToneCombo9.FormattingEnabled = True
        Me.ToneCombo9.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo9.Location = New System.Drawing.Point(275, 55)
        Me.ToneCombo9.Name = "cboDmrSelCallTbl_109"
        Me.ToneCombo9.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo9.TabIndex = 111
        Me.ToneCombo9.Tag = "109"
        '
        'ToneLabel9
        '
        Me.ToneLabel9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel9.Location = New System.Drawing.Point(202, 56)
        Me.ToneLabel9.Name = "lblDmrSelCallTbl_9"
        Me.ToneLabel9.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel9.TabIndex = 110
        Me.ToneLabel9.Tag = "9"
        Me.ToneLabel9.Text = "音-9"
        Me.ToneLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo7
        '
        Me.ToneCombo7.Enabled = False
        Me.ToneCombo7.FormattingEnabled = True
        Me.ToneCombo7.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo7.Location = New System.Drawing.Point(79, 224)
        Me.ToneCombo7.Name = "cboDmrSelCallTbl_107"
        Me.ToneCombo7.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo7.TabIndex = 109
        Me.ToneCombo7.Tag = "107"
        '
        'ToneLabel7
        '
        Me.ToneLabel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel7.Location = New System.Drawing.Point(6, 225)
        Me.ToneLabel7.Name = "lblDmrSelCallTbl_7"
        Me.ToneLabel7.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel7.TabIndex = 108
        Me.ToneLabel7.Tag = "7"
        Me.ToneLabel7.Text = "音-7"
        Me.ToneLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo6
        '
        Me.ToneCombo6.Enabled = False
        Me.ToneCombo6.FormattingEnabled = True
        Me.ToneCombo6.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo6.Location = New System.Drawing.Point(79, 196)
        Me.ToneCombo6.Name = "cboDmrSelCallTbl_106"
        Me.ToneCombo6.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo6.TabIndex = 107
        Me.ToneCombo6.Tag = "106"
        '
        'ToneLabel6
        '
        Me.ToneLabel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel6.Location = New System.Drawing.Point(6, 197)
        Me.ToneLabel6.Name = "lblDmrSelCallTbl_6"
        Me.ToneLabel6.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel6.TabIndex = 106
        Me.ToneLabel6.Tag = "6"
        Me.ToneLabel6.Text = "音-6"
        Me.ToneLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo5
        '
        Me.ToneCombo5.Enabled = False
        Me.ToneCombo5.FormattingEnabled = True
        Me.ToneCombo5.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo5.Location = New System.Drawing.Point(79, 168)
        Me.ToneCombo5.Name = "cboDmrSelCallTbl_105"
        Me.ToneCombo5.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo5.TabIndex = 105
        Me.ToneCombo5.Tag = "105"
        '
        'ToneLabel5
        '
        Me.ToneLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel5.Location = New System.Drawing.Point(6, 169)
        Me.ToneLabel5.Name = "lblDmrSelCallTbl_5"
        Me.ToneLabel5.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel5.TabIndex = 104
        Me.ToneLabel5.Tag = "5"
        Me.ToneLabel5.Text = "音-5"
        Me.ToneLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo4
        '
        Me.ToneCombo4.Enabled = False
        Me.ToneCombo4.FormattingEnabled = True
        Me.ToneCombo4.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo4.Location = New System.Drawing.Point(79, 140)
        Me.ToneCombo4.Name = "cboDmrSelCallTbl_104"
        Me.ToneCombo4.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo4.TabIndex = 103
        Me.ToneCombo4.Tag = "104"
        '
        'ToneLabel4
        '
        Me.ToneLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel4.Location = New System.Drawing.Point(6, 141)
        Me.ToneLabel4.Name = "lblDmrSelCallTbl_4"
        Me.ToneLabel4.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel4.TabIndex = 102
        Me.ToneLabel4.Tag = "4"
        Me.ToneLabel4.Text = "音-4"
        Me.ToneLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo3
        '
        Me.ToneCombo3.Enabled = False
        Me.ToneCombo3.FormattingEnabled = True
        Me.ToneCombo3.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo3.Location = New System.Drawing.Point(79, 111)
        Me.ToneCombo3.Name = "cboDmrSelCallTbl_103"
        Me.ToneCombo3.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo3.TabIndex = 101
        Me.ToneCombo3.Tag = "103"
        '
        'ToneLabel3
        '
        Me.ToneLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel3.Location = New System.Drawing.Point(6, 112)
        Me.ToneLabel3.Name = "lblDmrSelCallTbl_3"
        Me.ToneLabel3.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel3.TabIndex = 100
        Me.ToneLabel3.Tag = "3"
        Me.ToneLabel3.Text = "音-3"
        Me.ToneLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo2
        '
        Me.ToneCombo2.Enabled = False
        Me.ToneCombo2.FormattingEnabled = True
        Me.ToneCombo2.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo2.Location = New System.Drawing.Point(79, 82)
        Me.ToneCombo2.Name = "cboDmrSelCallTbl_102"
        Me.ToneCombo2.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo2.TabIndex = 99
        Me.ToneCombo2.Tag = "102"
        '
        'ToneLabel2
        '
        Me.ToneLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel2.Location = New System.Drawing.Point(6, 83)
        Me.ToneLabel2.Name = "lblDmrSelCallTbl_2"
        Me.ToneLabel2.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel2.TabIndex = 98
        Me.ToneLabel2.Tag = "2"
        Me.ToneLabel2.Text = "音-2"
        Me.ToneLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo1
        '
        Me.ToneCombo1.Enabled = False
        Me.ToneCombo1.FormattingEnabled = True
        Me.ToneCombo1.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo1.Location = New System.Drawing.Point(79, 54)
        Me.ToneCombo1.Name = "cboDmrSelCallTbl_101"
        Me.ToneCombo1.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo1.TabIndex = 97
        Me.ToneCombo1.Tag = "101"
        '
        'ToneLabel1
        '
        Me.ToneLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel1.Location = New System.Drawing.Point(6, 55)
        Me.ToneLabel1.Name = "lblDmrSelCallTbl_1"
        Me.ToneLabel1.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel1.TabIndex = 96
        Me.ToneLabel1.Tag = "1"
        Me.ToneLabel1.Text = "音-1"
        Me.ToneLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo8
        '
        Me.ToneCombo8.Enabled = False
        Me.ToneCombo8.FormattingEnabled = True
        Me.ToneCombo8.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo8.Location = New System.Drawing.Point(275, 27)
        Me.ToneCombo8.Name = "cboDmrSelCallTbl_108"
        Me.ToneCombo8.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo8.TabIndex = 95
        Me.ToneCombo8.Tag = "108"
        '
        'ToneLabel8
        '
        Me.ToneLabel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel8.Location = New System.Drawing.Point(202, 28)
        Me.ToneLabel8.Name = "lblDmrSelCallTbl_8"
        Me.ToneLabel8.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel8.TabIndex = 94
        Me.ToneLabel8.Tag = "8"
        Me.ToneLabel8.Text = "音-8"
        Me.ToneLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToneCombo0
        '
        Me.ToneCombo0.Enabled = False
        Me.ToneCombo0.FormattingEnabled = True
        Me.ToneCombo0.Items.AddRange(New Object() {"", "600", "741", "882", "1023", "1164", "1305", "1446", "1587", "1728", "1869", "2151", "2435", "2010", "2295", "495"})
        Me.ToneCombo0.Location = New System.Drawing.Point(79, 26)
        Me.ToneCombo0.Name = "cboDmrSelCallTbl_100"
        Me.ToneCombo0.Size = New System.Drawing.Size(65, 21)
        Me.ToneCombo0.TabIndex = 93
        Me.ToneCombo0.Tag = "100"
        '
        'ToneLabel0
        '
        Me.ToneLabel0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToneLabel0.Location = New System.Drawing.Point(6, 27)
        Me.ToneLabel0.Name = "lblDmrSelCallTbl_0"
        Me.ToneLabel0.Size = New System.Drawing.Size(67, 17)
        Me.ToneLabel0.TabIndex = 88
        Me.ToneLabel0.Tag = "0"
        Me.ToneLabel0.Text = "音-0"
        Me.ToneLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HintLabel.Location = New System.Drawing.Point(36, 36)
        Me.HintLabel.Name = "lblDmrSelCallTbl_1000"
        Me.HintLabel.Size = New System.Drawing.Size(85, 13)
        Me.HintLabel.TabIndex = 999
        Me.HintLabel.Tag = "1000"
        Me.HintLabel.Text = "提示信息_1000"
        Me.HintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HintLabel.Visible = False
        '
        'frmDmrSelCallTbl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1162, 913)
        Me.Controls.Add(Me.AudioFrequencyGroup)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.EditCombo)
        Me.Controls.Add(Me.HiddenGroupBox)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.FrequencyGrid)
        Me.Controls.Add(Me.InsertButton)
        Me.Controls.Add(Me.AddButton)
        Me.Name = "frmDmrSelCallTbl"
        Me.Text = "2音&5音拨号列表"
        CType(Me.FrequencyGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AudioFrequencyGroup.ResumeLayout(False)
        Me.AudioFrequencyGroup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EditCombo As System.Windows.Forms.ComboBox
    Friend WithEvents HiddenGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents FrequencyGrid As System.Windows.Forms.DataGridView
    Friend WithEvents InsertButton As System.Windows.Forms.Button
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents AudioFrequencyGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ToneLabel0 As System.Windows.Forms.Label
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents ToneCombo0 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneCombo14 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel14 As System.Windows.Forms.Label
    Friend WithEvents ToneCombo13 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel13 As System.Windows.Forms.Label
    Friend WithEvents ToneCombo12 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel12 As System.Windows.Forms.Label
    Friend WithEvents ToneCombo11 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel11 As System.Windows.Forms.Label
    Friend WithEvents ToneCombo10 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel10 As System.Windows.Forms.Label
    Friend WithEvents ToneCombo9 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel9 As System.Windows.Forms.Label
    Friend WithEvents ToneCombo7 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel7 As System.Windows.Forms.Label
    Friend WithEvents ToneCombo6 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel6 As System.Windows.Forms.Label
    Friend WithEvents ToneCombo5 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel5 As System.Windows.Forms.Label
    Friend WithEvents ToneCombo4 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel4 As System.Windows.Forms.Label
    Friend WithEvents ToneCombo3 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel3 As System.Windows.Forms.Label
    Friend WithEvents ToneCombo2 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel2 As System.Windows.Forms.Label
    Friend WithEvents ToneCombo1 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel1 As System.Windows.Forms.Label
    Friend WithEvents ToneCombo8 As System.Windows.Forms.ComboBox
    Friend WithEvents ToneLabel8 As System.Windows.Forms.Label
    Friend WithEvents AllowEditCheck As System.Windows.Forms.CheckBox
End Class
