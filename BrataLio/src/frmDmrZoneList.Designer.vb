<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrZoneList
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
        Me.components = New System.ComponentModel.Container()
        Me.tpDmrZoneList_0 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDmrZoneList_0000 = New System.Windows.Forms.Button()
        Me.btnDmrZoneList_0001 = New System.Windows.Forms.Button()
        Me.btnDmrZoneList_0002 = New System.Windows.Forms.Button()
        Me.btnDmrZoneList_0003 = New System.Windows.Forms.Button()
        Me.btnDmrZoneList_0004 = New System.Windows.Forms.Button()
        Me.btnDmrZoneList_0005 = New System.Windows.Forms.Button()
        Me.btnDmrZoneList_0006 = New System.Windows.Forms.Button()
        Me.btnDmrZoneList_0007 = New System.Windows.Forms.Button()
        Me.lblDmrZoneList_0000 = New System.Windows.Forms.Label()
        Me.dgvDmrZoneList_0000 = New System.Windows.Forms.DataGridView()
        Me.dgvDmrZoneList_0001 = New System.Windows.Forms.DataGridView()
        Me.dgvDmrZoneList_0002 = New System.Windows.Forms.DataGridView()
        Me.lblDmrZoneList_1000 = New System.Windows.Forms.Label()
        Me.txtDmrZoneList_1000 = New System.Windows.Forms.TextBox()
        Me.gbDmrZoneList_0000 = New System.Windows.Forms.GroupBox()
        Me.lblDmrZoneList_0107 = New System.Windows.Forms.Label()
        Me.cboDmrZoneList_0107 = New System.Windows.Forms.ComboBox()
        Me.lblDmrZoneList_0106 = New System.Windows.Forms.Label()
        Me.cboDmrZoneList_0106 = New System.Windows.Forms.ComboBox()
        Me.lblDmrZoneList_0105 = New System.Windows.Forms.Label()
        Me.cboDmrZoneList_0105 = New System.Windows.Forms.ComboBox()
        Me.lblDmrZoneList_0104 = New System.Windows.Forms.Label()
        Me.cboDmrZoneList_0104 = New System.Windows.Forms.ComboBox()
        Me.lblDmrZoneList_0103 = New System.Windows.Forms.Label()
        Me.cboDmrZoneList_0103 = New System.Windows.Forms.ComboBox()
        Me.lblDmrZoneList_0102 = New System.Windows.Forms.Label()
        Me.cboDmrZoneList_0102 = New System.Windows.Forms.ComboBox()
        Me.lblDmrZoneList_0101 = New System.Windows.Forms.Label()
        Me.cboDmrZoneList_0101 = New System.Windows.Forms.ComboBox()
        Me.lblDmrZoneList_0100 = New System.Windows.Forms.Label()
        Me.cboDmrZoneList_0100 = New System.Windows.Forms.ComboBox()
        CType(Me.dgvDmrZoneList_0000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDmrZoneList_0001, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDmrZoneList_0002, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDmrZoneList_0000.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDmrZoneList_0000
        '
        Me.btnDmrZoneList_0000.Location = New System.Drawing.Point(33, 39)
        Me.btnDmrZoneList_0000.Name = "btnDmrZoneList_0000"
        Me.btnDmrZoneList_0000.Size = New System.Drawing.Size(70, 26)
        Me.btnDmrZoneList_0000.TabIndex = 0
        Me.btnDmrZoneList_0000.Tag = "0"
        Me.btnDmrZoneList_0000.Text = "新增"
        Me.btnDmrZoneList_0000.UseVisualStyleBackColor = True
        '
        'btnDmrZoneList_0001
        '
        Me.btnDmrZoneList_0001.Location = New System.Drawing.Point(111, 39)
        Me.btnDmrZoneList_0001.Name = "btnDmrZoneList_0001"
        Me.btnDmrZoneList_0001.Size = New System.Drawing.Size(70, 26)
        Me.btnDmrZoneList_0001.TabIndex = 1
        Me.btnDmrZoneList_0001.Tag = "1"
        Me.btnDmrZoneList_0001.Text = "删除"
        Me.btnDmrZoneList_0001.UseVisualStyleBackColor = True
        '
        'btnDmrZoneList_0002
        '
        Me.btnDmrZoneList_0002.Location = New System.Drawing.Point(189, 39)
        Me.btnDmrZoneList_0002.Name = "btnDmrZoneList_0002"
        Me.btnDmrZoneList_0002.Size = New System.Drawing.Size(96, 26)
        Me.btnDmrZoneList_0002.TabIndex = 2
        Me.btnDmrZoneList_0002.Tag = "2"
        Me.btnDmrZoneList_0002.Text = "全部删除"
        Me.btnDmrZoneList_0002.UseVisualStyleBackColor = True
        '
        'btnDmrZoneList_0003
        '
        Me.btnDmrZoneList_0003.Location = New System.Drawing.Point(539, 167)
        Me.btnDmrZoneList_0003.Name = "btnDmrZoneList_0003"
        Me.btnDmrZoneList_0003.Size = New System.Drawing.Size(70, 26)
        Me.btnDmrZoneList_0003.TabIndex = 3
        Me.btnDmrZoneList_0003.Tag = "3"
        Me.btnDmrZoneList_0003.Text = "« 加入"
        Me.btnDmrZoneList_0003.UseVisualStyleBackColor = True
        '
        'btnDmrZoneList_0004
        '
        Me.btnDmrZoneList_0004.Location = New System.Drawing.Point(539, 219)
        Me.btnDmrZoneList_0004.Name = "btnDmrZoneList_0004"
        Me.btnDmrZoneList_0004.Size = New System.Drawing.Size(70, 26)
        Me.btnDmrZoneList_0004.TabIndex = 4
        Me.btnDmrZoneList_0004.Tag = "4"
        Me.btnDmrZoneList_0004.Text = "» 移除"
        Me.btnDmrZoneList_0004.UseVisualStyleBackColor = True
        '
        'btnDmrZoneList_0005
        '
        Me.btnDmrZoneList_0005.Location = New System.Drawing.Point(340, 38)
        Me.btnDmrZoneList_0005.Name = "btnDmrZoneList_0005"
        Me.btnDmrZoneList_0005.Size = New System.Drawing.Size(96, 26)
        Me.btnDmrZoneList_0005.TabIndex = 5
        Me.btnDmrZoneList_0005.Tag = "5"
        Me.btnDmrZoneList_0005.Text = "按段添加"
        Me.btnDmrZoneList_0005.UseVisualStyleBackColor = True
        '
        'btnDmrZoneList_0006
        '
        Me.btnDmrZoneList_0006.Location = New System.Drawing.Point(621, 39)
        Me.btnDmrZoneList_0006.Name = "btnDmrZoneList_0006"
        Me.btnDmrZoneList_0006.Size = New System.Drawing.Size(110, 26)
        Me.btnDmrZoneList_0006.TabIndex = 6
        Me.btnDmrZoneList_0006.Tag = "6"
        Me.btnDmrZoneList_0006.Text = "复制到下一个区"
        Me.btnDmrZoneList_0006.UseVisualStyleBackColor = True
        '
        'btnDmrZoneList_0007
        '
        Me.btnDmrZoneList_0007.Location = New System.Drawing.Point(739, 39)
        Me.btnDmrZoneList_0007.Name = "btnDmrZoneList_0007"
        Me.btnDmrZoneList_0007.Size = New System.Drawing.Size(110, 26)
        Me.btnDmrZoneList_0007.TabIndex = 7
        Me.btnDmrZoneList_0007.Tag = "7"
        Me.btnDmrZoneList_0007.Text = "复制到全部区"
        Me.btnDmrZoneList_0007.UseVisualStyleBackColor = True
        '
        'lblDmrZoneList_0000
        '
        Me.lblDmrZoneList_0000.AutoSize = True
        Me.lblDmrZoneList_0000.Location = New System.Drawing.Point(871, 45)
        Me.lblDmrZoneList_0000.Name = "lblDmrZoneList_0000"
        Me.lblDmrZoneList_0000.Size = New System.Drawing.Size(45, 13)
        Me.lblDmrZoneList_0000.TabIndex = 8
        Me.lblDmrZoneList_0000.Text = "区 0 / 0"
        '
        'dgvDmrZoneList_0000
        '
        Me.dgvDmrZoneList_0000.AllowUserToAddRows = False
        Me.dgvDmrZoneList_0000.AllowUserToDeleteRows = False
        Me.dgvDmrZoneList_0000.AllowUserToResizeRows = False
        Me.dgvDmrZoneList_0000.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDmrZoneList_0000.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDmrZoneList_0000.Location = New System.Drawing.Point(36, 115)
        Me.dgvDmrZoneList_0000.MultiSelect = False
        Me.dgvDmrZoneList_0000.Name = "dgvDmrZoneList_0000"
        Me.dgvDmrZoneList_0000.RowHeadersVisible = False
        Me.dgvDmrZoneList_0000.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDmrZoneList_0000.Size = New System.Drawing.Size(227, 520)
        Me.dgvDmrZoneList_0000.TabIndex = 9
        '
        'dgvDmrZoneList_0001
        '
        Me.dgvDmrZoneList_0001.AllowUserToAddRows = False
        Me.dgvDmrZoneList_0001.AllowUserToDeleteRows = False
        Me.dgvDmrZoneList_0001.AllowUserToResizeRows = False
        Me.dgvDmrZoneList_0001.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDmrZoneList_0001.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDmrZoneList_0001.Location = New System.Drawing.Point(275, 115)
        Me.dgvDmrZoneList_0001.MultiSelect = False
        Me.dgvDmrZoneList_0001.Name = "dgvDmrZoneList_0001"
        Me.dgvDmrZoneList_0001.RowHeadersVisible = False
        Me.dgvDmrZoneList_0001.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDmrZoneList_0001.Size = New System.Drawing.Size(251, 520)
        Me.dgvDmrZoneList_0001.TabIndex = 10
        '
        'dgvDmrZoneList_0002
        '
        Me.dgvDmrZoneList_0002.AllowUserToAddRows = False
        Me.dgvDmrZoneList_0002.AllowUserToDeleteRows = False
        Me.dgvDmrZoneList_0002.AllowUserToResizeRows = False
        Me.dgvDmrZoneList_0002.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDmrZoneList_0002.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDmrZoneList_0002.Location = New System.Drawing.Point(621, 115)
        Me.dgvDmrZoneList_0002.MultiSelect = False
        Me.dgvDmrZoneList_0002.Name = "dgvDmrZoneList_0002"
        Me.dgvDmrZoneList_0002.RowHeadersVisible = False
        Me.dgvDmrZoneList_0002.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDmrZoneList_0002.Size = New System.Drawing.Size(289, 520)
        Me.dgvDmrZoneList_0002.TabIndex = 11
        '
        'lblDmrZoneList_1000
        '
        Me.lblDmrZoneList_1000.Location = New System.Drawing.Point(36, 93)
        Me.lblDmrZoneList_1000.Name = "lblDmrZoneList_1000"
        Me.lblDmrZoneList_1000.Size = New System.Drawing.Size(832, 13)
        Me.lblDmrZoneList_1000.TabIndex = 12
        Me.lblDmrZoneList_1000.Visible = False
        '
        'txtDmrZoneList_1000
        '
        Me.txtDmrZoneList_1000.Location = New System.Drawing.Point(442, 42)
        Me.txtDmrZoneList_1000.Name = "txtDmrZoneList_1000"
        Me.txtDmrZoneList_1000.Size = New System.Drawing.Size(86, 20)
        Me.txtDmrZoneList_1000.TabIndex = 13
        Me.txtDmrZoneList_1000.Visible = False
        '
        'gbDmrZoneList_0000
        '
        Me.gbDmrZoneList_0000.Controls.Add(Me.lblDmrZoneList_0107)
        Me.gbDmrZoneList_0000.Controls.Add(Me.cboDmrZoneList_0107)
        Me.gbDmrZoneList_0000.Controls.Add(Me.lblDmrZoneList_0106)
        Me.gbDmrZoneList_0000.Controls.Add(Me.cboDmrZoneList_0106)
        Me.gbDmrZoneList_0000.Controls.Add(Me.lblDmrZoneList_0105)
        Me.gbDmrZoneList_0000.Controls.Add(Me.cboDmrZoneList_0105)
        Me.gbDmrZoneList_0000.Controls.Add(Me.lblDmrZoneList_0104)
        Me.gbDmrZoneList_0000.Controls.Add(Me.cboDmrZoneList_0104)
        Me.gbDmrZoneList_0000.Controls.Add(Me.lblDmrZoneList_0103)
        Me.gbDmrZoneList_0000.Controls.Add(Me.cboDmrZoneList_0103)
        Me.gbDmrZoneList_0000.Controls.Add(Me.lblDmrZoneList_0102)
        Me.gbDmrZoneList_0000.Controls.Add(Me.cboDmrZoneList_0102)
        Me.gbDmrZoneList_0000.Controls.Add(Me.lblDmrZoneList_0101)
        Me.gbDmrZoneList_0000.Controls.Add(Me.cboDmrZoneList_0101)
        Me.gbDmrZoneList_0000.Controls.Add(Me.lblDmrZoneList_0100)
        Me.gbDmrZoneList_0000.Controls.Add(Me.cboDmrZoneList_0100)
        Me.gbDmrZoneList_0000.Location = New System.Drawing.Point(926, 115)
        Me.gbDmrZoneList_0000.Name = "gbDmrZoneList_0000"
        Me.gbDmrZoneList_0000.Size = New System.Drawing.Size(297, 331)
        Me.gbDmrZoneList_0000.TabIndex = 14
        Me.gbDmrZoneList_0000.TabStop = False
        Me.gbDmrZoneList_0000.Tag = "0000"
        Me.gbDmrZoneList_0000.Text = "信道组选择"
        '
        'lblDmrZoneList_0107
        '
        Me.lblDmrZoneList_0107.AutoSize = True
        Me.lblDmrZoneList_0107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrZoneList_0107.Location = New System.Drawing.Point(31, 301)
        Me.lblDmrZoneList_0107.Name = "lblDmrZoneList_0107"
        Me.lblDmrZoneList_0107.Size = New System.Drawing.Size(111, 13)
        Me.lblDmrZoneList_0107.TabIndex = 241
        Me.lblDmrZoneList_0107.Tag = "0107"
        Me.lblDmrZoneList_0107.Text = "D组_信道选择_0107"
        Me.lblDmrZoneList_0107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrZoneList_0107
        '
        Me.cboDmrZoneList_0107.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrZoneList_0107.FormattingEnabled = True
        Me.cboDmrZoneList_0107.Location = New System.Drawing.Point(149, 296)
        Me.cboDmrZoneList_0107.Name = "cboDmrZoneList_0107"
        Me.cboDmrZoneList_0107.Size = New System.Drawing.Size(142, 21)
        Me.cboDmrZoneList_0107.TabIndex = 240
        Me.cboDmrZoneList_0107.Tag = "0107"
        '
        'lblDmrZoneList_0106
        '
        Me.lblDmrZoneList_0106.AutoSize = True
        Me.lblDmrZoneList_0106.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrZoneList_0106.Location = New System.Drawing.Point(31, 271)
        Me.lblDmrZoneList_0106.Name = "lblDmrZoneList_0106"
        Me.lblDmrZoneList_0106.Size = New System.Drawing.Size(111, 13)
        Me.lblDmrZoneList_0106.TabIndex = 239
        Me.lblDmrZoneList_0106.Tag = "0106"
        Me.lblDmrZoneList_0106.Text = "D组_区域选择_0106"
        Me.lblDmrZoneList_0106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrZoneList_0106
        '
        Me.cboDmrZoneList_0106.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrZoneList_0106.FormattingEnabled = True
        Me.cboDmrZoneList_0106.Location = New System.Drawing.Point(149, 266)
        Me.cboDmrZoneList_0106.Name = "cboDmrZoneList_0106"
        Me.cboDmrZoneList_0106.Size = New System.Drawing.Size(142, 21)
        Me.cboDmrZoneList_0106.TabIndex = 238
        Me.cboDmrZoneList_0106.Tag = "0106"
        '
        'lblDmrZoneList_0105
        '
        Me.lblDmrZoneList_0105.AutoSize = True
        Me.lblDmrZoneList_0105.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrZoneList_0105.Location = New System.Drawing.Point(32, 222)
        Me.lblDmrZoneList_0105.Name = "lblDmrZoneList_0105"
        Me.lblDmrZoneList_0105.Size = New System.Drawing.Size(110, 13)
        Me.lblDmrZoneList_0105.TabIndex = 237
        Me.lblDmrZoneList_0105.Tag = "0105"
        Me.lblDmrZoneList_0105.Text = "C组_信道选择_0105"
        Me.lblDmrZoneList_0105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrZoneList_0105
        '
        Me.cboDmrZoneList_0105.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrZoneList_0105.FormattingEnabled = True
        Me.cboDmrZoneList_0105.Location = New System.Drawing.Point(149, 217)
        Me.cboDmrZoneList_0105.Name = "cboDmrZoneList_0105"
        Me.cboDmrZoneList_0105.Size = New System.Drawing.Size(142, 21)
        Me.cboDmrZoneList_0105.TabIndex = 236
        Me.cboDmrZoneList_0105.Tag = "0105"
        '
        'lblDmrZoneList_0104
        '
        Me.lblDmrZoneList_0104.AutoSize = True
        Me.lblDmrZoneList_0104.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrZoneList_0104.Location = New System.Drawing.Point(32, 192)
        Me.lblDmrZoneList_0104.Name = "lblDmrZoneList_0104"
        Me.lblDmrZoneList_0104.Size = New System.Drawing.Size(110, 13)
        Me.lblDmrZoneList_0104.TabIndex = 235
        Me.lblDmrZoneList_0104.Tag = "0104"
        Me.lblDmrZoneList_0104.Text = "C组_区域选择_0104"
        Me.lblDmrZoneList_0104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrZoneList_0104
        '
        Me.cboDmrZoneList_0104.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrZoneList_0104.FormattingEnabled = True
        Me.cboDmrZoneList_0104.Location = New System.Drawing.Point(149, 187)
        Me.cboDmrZoneList_0104.Name = "cboDmrZoneList_0104"
        Me.cboDmrZoneList_0104.Size = New System.Drawing.Size(142, 21)
        Me.cboDmrZoneList_0104.TabIndex = 234
        Me.cboDmrZoneList_0104.Tag = "0104"
        '
        'lblDmrZoneList_0103
        '
        Me.lblDmrZoneList_0103.AutoSize = True
        Me.lblDmrZoneList_0103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrZoneList_0103.Location = New System.Drawing.Point(32, 143)
        Me.lblDmrZoneList_0103.Name = "lblDmrZoneList_0103"
        Me.lblDmrZoneList_0103.Size = New System.Drawing.Size(110, 13)
        Me.lblDmrZoneList_0103.TabIndex = 233
        Me.lblDmrZoneList_0103.Tag = "0103"
        Me.lblDmrZoneList_0103.Text = "B组_信道选择_0103"
        Me.lblDmrZoneList_0103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrZoneList_0103
        '
        Me.cboDmrZoneList_0103.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrZoneList_0103.FormattingEnabled = True
        Me.cboDmrZoneList_0103.Location = New System.Drawing.Point(149, 138)
        Me.cboDmrZoneList_0103.Name = "cboDmrZoneList_0103"
        Me.cboDmrZoneList_0103.Size = New System.Drawing.Size(142, 21)
        Me.cboDmrZoneList_0103.TabIndex = 232
        Me.cboDmrZoneList_0103.Tag = "0103"
        '
        'lblDmrZoneList_0102
        '
        Me.lblDmrZoneList_0102.AutoSize = True
        Me.lblDmrZoneList_0102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrZoneList_0102.Location = New System.Drawing.Point(32, 113)
        Me.lblDmrZoneList_0102.Name = "lblDmrZoneList_0102"
        Me.lblDmrZoneList_0102.Size = New System.Drawing.Size(110, 13)
        Me.lblDmrZoneList_0102.TabIndex = 231
        Me.lblDmrZoneList_0102.Tag = "0102"
        Me.lblDmrZoneList_0102.Text = "B组_区域选择_0102"
        Me.lblDmrZoneList_0102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrZoneList_0102
        '
        Me.cboDmrZoneList_0102.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrZoneList_0102.FormattingEnabled = True
        Me.cboDmrZoneList_0102.Location = New System.Drawing.Point(149, 108)
        Me.cboDmrZoneList_0102.Name = "cboDmrZoneList_0102"
        Me.cboDmrZoneList_0102.Size = New System.Drawing.Size(142, 21)
        Me.cboDmrZoneList_0102.TabIndex = 230
        Me.cboDmrZoneList_0102.Tag = "0102"
        '
        'lblDmrZoneList_0101
        '
        Me.lblDmrZoneList_0101.AutoSize = True
        Me.lblDmrZoneList_0101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrZoneList_0101.Location = New System.Drawing.Point(32, 62)
        Me.lblDmrZoneList_0101.Name = "lblDmrZoneList_0101"
        Me.lblDmrZoneList_0101.Size = New System.Drawing.Size(110, 13)
        Me.lblDmrZoneList_0101.TabIndex = 229
        Me.lblDmrZoneList_0101.Tag = "0101"
        Me.lblDmrZoneList_0101.Text = "A组_信道选择_0101"
        Me.lblDmrZoneList_0101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrZoneList_0101
        '
        Me.cboDmrZoneList_0101.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrZoneList_0101.FormattingEnabled = True
        Me.cboDmrZoneList_0101.Location = New System.Drawing.Point(147, 57)
        Me.cboDmrZoneList_0101.Name = "cboDmrZoneList_0101"
        Me.cboDmrZoneList_0101.Size = New System.Drawing.Size(142, 21)
        Me.cboDmrZoneList_0101.TabIndex = 228
        Me.cboDmrZoneList_0101.Tag = "0101"
        '
        'lblDmrZoneList_0100
        '
        Me.lblDmrZoneList_0100.AutoSize = True
        Me.lblDmrZoneList_0100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrZoneList_0100.Location = New System.Drawing.Point(32, 32)
        Me.lblDmrZoneList_0100.Name = "lblDmrZoneList_0100"
        Me.lblDmrZoneList_0100.Size = New System.Drawing.Size(110, 13)
        Me.lblDmrZoneList_0100.TabIndex = 227
        Me.lblDmrZoneList_0100.Tag = "0100"
        Me.lblDmrZoneList_0100.Text = "A组_区域选择_0100"
        Me.lblDmrZoneList_0100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrZoneList_0100
        '
        Me.cboDmrZoneList_0100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrZoneList_0100.FormattingEnabled = True
        Me.cboDmrZoneList_0100.Location = New System.Drawing.Point(147, 27)
        Me.cboDmrZoneList_0100.Name = "cboDmrZoneList_0100"
        Me.cboDmrZoneList_0100.Size = New System.Drawing.Size(142, 21)
        Me.cboDmrZoneList_0100.TabIndex = 226
        Me.cboDmrZoneList_0100.Tag = "0100"
        '
        'frmDmrZoneList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1417, 716)
        Me.Controls.Add(Me.gbDmrZoneList_0000)
        Me.Controls.Add(Me.txtDmrZoneList_1000)
        Me.Controls.Add(Me.lblDmrZoneList_1000)
        Me.Controls.Add(Me.dgvDmrZoneList_0002)
        Me.Controls.Add(Me.dgvDmrZoneList_0001)
        Me.Controls.Add(Me.dgvDmrZoneList_0000)
        Me.Controls.Add(Me.lblDmrZoneList_0000)
        Me.Controls.Add(Me.btnDmrZoneList_0007)
        Me.Controls.Add(Me.btnDmrZoneList_0006)
        Me.Controls.Add(Me.btnDmrZoneList_0005)
        Me.Controls.Add(Me.btnDmrZoneList_0004)
        Me.Controls.Add(Me.btnDmrZoneList_0003)
        Me.Controls.Add(Me.btnDmrZoneList_0002)
        Me.Controls.Add(Me.btnDmrZoneList_0001)
        Me.Controls.Add(Me.btnDmrZoneList_0000)
        Me.Name = "frmDmrZoneList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmDmrZoneList"
        CType(Me.dgvDmrZoneList_0000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDmrZoneList_0001, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDmrZoneList_0002, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDmrZoneList_0000.ResumeLayout(False)
        Me.gbDmrZoneList_0000.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tpDmrZoneList_0 As System.Windows.Forms.ToolTip
    Friend WithEvents btnDmrZoneList_0000 As System.Windows.Forms.Button
    Friend WithEvents btnDmrZoneList_0001 As System.Windows.Forms.Button
    Friend WithEvents btnDmrZoneList_0002 As System.Windows.Forms.Button
    Friend WithEvents btnDmrZoneList_0003 As System.Windows.Forms.Button
    Friend WithEvents btnDmrZoneList_0004 As System.Windows.Forms.Button
    Friend WithEvents btnDmrZoneList_0005 As System.Windows.Forms.Button
    Friend WithEvents btnDmrZoneList_0006 As System.Windows.Forms.Button
    Friend WithEvents btnDmrZoneList_0007 As System.Windows.Forms.Button
    Friend WithEvents lblDmrZoneList_0000 As System.Windows.Forms.Label
    Friend WithEvents dgvDmrZoneList_0000 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvDmrZoneList_0001 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvDmrZoneList_0002 As System.Windows.Forms.DataGridView
    Friend WithEvents lblDmrZoneList_1000 As System.Windows.Forms.Label
    Friend WithEvents txtDmrZoneList_1000 As System.Windows.Forms.TextBox
    Friend WithEvents gbDmrZoneList_0000 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDmrZoneList_0100 As System.Windows.Forms.Label
    Friend WithEvents cboDmrZoneList_0100 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrZoneList_0101 As System.Windows.Forms.Label
    Friend WithEvents cboDmrZoneList_0101 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrZoneList_0107 As System.Windows.Forms.Label
    Friend WithEvents cboDmrZoneList_0107 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrZoneList_0106 As System.Windows.Forms.Label
    Friend WithEvents cboDmrZoneList_0106 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrZoneList_0105 As System.Windows.Forms.Label
    Friend WithEvents cboDmrZoneList_0105 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrZoneList_0104 As System.Windows.Forms.Label
    Friend WithEvents cboDmrZoneList_0104 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrZoneList_0103 As System.Windows.Forms.Label
    Friend WithEvents cboDmrZoneList_0103 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrZoneList_0102 As System.Windows.Forms.Label
    Friend WithEvents cboDmrZoneList_0102 As System.Windows.Forms.ComboBox
End Class
