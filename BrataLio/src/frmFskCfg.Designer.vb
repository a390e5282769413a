<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFskCfg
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtFskCfg_1 = New System.Windows.Forms.TextBox()
        Me.lblFskCfg_2 = New System.Windows.Forms.Label()
        Me.chkFskCfg_0 = New System.Windows.Forms.CheckBox()
        Me.txtFskCfg_0 = New System.Windows.Forms.TextBox()
        Me.lblFskCfg_1 = New System.Windows.Forms.Label()
        Me.cboFskCfg_0 = New System.Windows.Forms.ComboBox()
        Me.lblFskCfg_0 = New System.Windows.Forms.Label()
        Me.txtFskCfg_2 = New System.Windows.Forms.TextBox()
        Me.lblFskCfg_3 = New System.Windows.Forms.Label()
        Me.cboFskCfg_1 = New System.Windows.Forms.ComboBox()
        Me.lblFskCfg_4 = New System.Windows.Forms.Label()
        Me.cboFskCfg_2 = New System.Windows.Forms.ComboBox()
        Me.lblFskCfg_5 = New System.Windows.Forms.Label()
        Me.cboFskCfg_3 = New System.Windows.Forms.ComboBox()
        Me.lblFskCfg_6 = New System.Windows.Forms.Label()
        Me.chkFskCfg_1 = New System.Windows.Forms.CheckBox()
        Me.cboFskCfg_4 = New System.Windows.Forms.ComboBox()
        Me.lblFskCfg_7 = New System.Windows.Forms.Label()
        Me.grbFskCfg_0 = New System.Windows.Forms.GroupBox()
        Me.grbFskCfg_1 = New System.Windows.Forms.GroupBox()
        Me.dgvFskCfg_0 = New System.Windows.Forms.DataGridView()
        Me.grbFskCfg_2 = New System.Windows.Forms.GroupBox()
        Me.dgvFskCfg_1 = New System.Windows.Forms.DataGridView()
        Me.cboFskCfg_5 = New System.Windows.Forms.ComboBox()
        Me.cboFskCfg_6 = New System.Windows.Forms.ComboBox()
        Me.grbFskCfg_3 = New System.Windows.Forms.GroupBox()
        Me.grbFskCfg_0.SuspendLayout()
        Me.grbFskCfg_1.SuspendLayout()
        CType(Me.dgvFskCfg_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbFskCfg_2.SuspendLayout()
        CType(Me.dgvFskCfg_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbFskCfg_3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFskCfg_1
        '
        Me.txtFskCfg_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFskCfg_1.Location = New System.Drawing.Point(202, 174)
        Me.txtFskCfg_1.MaxLength = 5
        Me.txtFskCfg_1.Name = "txtFskCfg_1"
        Me.txtFskCfg_1.Size = New System.Drawing.Size(273, 21)
        Me.txtFskCfg_1.TabIndex = 88
        Me.txtFskCfg_1.Tag = "1"
        '
        'lblFskCfg_2
        '
        Me.lblFskCfg_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFskCfg_2.Location = New System.Drawing.Point(20, 174)
        Me.lblFskCfg_2.Name = "lblFskCfg_2"
        Me.lblFskCfg_2.Size = New System.Drawing.Size(176, 16)
        Me.lblFskCfg_2.TabIndex = 87
        Me.lblFskCfg_2.Tag = "2"
        Me.lblFskCfg_2.Text = "语音加密的密码[1000-8999]"
        Me.lblFskCfg_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkFskCfg_0
        '
        Me.chkFskCfg_0.Location = New System.Drawing.Point(20, 19)
        Me.chkFskCfg_0.Name = "chkFskCfg_0"
        Me.chkFskCfg_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkFskCfg_0.Size = New System.Drawing.Size(197, 16)
        Me.chkFskCfg_0.TabIndex = 86
        Me.chkFskCfg_0.Tag = "0"
        Me.chkFskCfg_0.Text = "启用数字服务"
        Me.chkFskCfg_0.UseVisualStyleBackColor = True
        '
        'txtFskCfg_0
        '
        Me.txtFskCfg_0.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFskCfg_0.Enabled = False
        Me.txtFskCfg_0.Location = New System.Drawing.Point(394, 139)
        Me.txtFskCfg_0.MaxLength = 3
        Me.txtFskCfg_0.Name = "txtFskCfg_0"
        Me.txtFskCfg_0.Size = New System.Drawing.Size(81, 21)
        Me.txtFskCfg_0.TabIndex = 90
        Me.txtFskCfg_0.Tag = "0"
        '
        'lblFskCfg_1
        '
        Me.lblFskCfg_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFskCfg_1.Location = New System.Drawing.Point(31, 142)
        Me.lblFskCfg_1.Name = "lblFskCfg_1"
        Me.lblFskCfg_1.Size = New System.Drawing.Size(164, 16)
        Me.lblFskCfg_1.TabIndex = 89
        Me.lblFskCfg_1.Tag = "1"
        Me.lblFskCfg_1.Text = "本机身份码"
        Me.lblFskCfg_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFskCfg_0
        '
        Me.cboFskCfg_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFskCfg_0.Enabled = False
        Me.cboFskCfg_0.FormattingEnabled = True
        Me.cboFskCfg_0.Location = New System.Drawing.Point(394, 78)
        Me.cboFskCfg_0.Name = "cboFskCfg_0"
        Me.cboFskCfg_0.Size = New System.Drawing.Size(81, 20)
        Me.cboFskCfg_0.TabIndex = 92
        Me.cboFskCfg_0.Tag = "0"
        '
        'lblFskCfg_0
        '
        Me.lblFskCfg_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFskCfg_0.Location = New System.Drawing.Point(20, 82)
        Me.lblFskCfg_0.Name = "lblFskCfg_0"
        Me.lblFskCfg_0.Size = New System.Drawing.Size(176, 16)
        Me.lblFskCfg_0.TabIndex = 91
        Me.lblFskCfg_0.Tag = "0"
        Me.lblFskCfg_0.Text = "本机所属群组"
        Me.lblFskCfg_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFskCfg_2
        '
        Me.txtFskCfg_2.Enabled = False
        Me.txtFskCfg_2.Location = New System.Drawing.Point(202, 113)
        Me.txtFskCfg_2.MaxLength = 12
        Me.txtFskCfg_2.Name = "txtFskCfg_2"
        Me.txtFskCfg_2.Size = New System.Drawing.Size(273, 21)
        Me.txtFskCfg_2.TabIndex = 94
        Me.txtFskCfg_2.Tag = "2"
        '
        'lblFskCfg_3
        '
        Me.lblFskCfg_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFskCfg_3.Location = New System.Drawing.Point(31, 114)
        Me.lblFskCfg_3.Name = "lblFskCfg_3"
        Me.lblFskCfg_3.Size = New System.Drawing.Size(164, 16)
        Me.lblFskCfg_3.TabIndex = 93
        Me.lblFskCfg_3.Tag = "3"
        Me.lblFskCfg_3.Text = "本机名称"
        Me.lblFskCfg_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFskCfg_1
        '
        Me.cboFskCfg_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFskCfg_1.FormattingEnabled = True
        Me.cboFskCfg_1.Location = New System.Drawing.Point(166, 25)
        Me.cboFskCfg_1.Name = "cboFskCfg_1"
        Me.cboFskCfg_1.Size = New System.Drawing.Size(267, 20)
        Me.cboFskCfg_1.TabIndex = 96
        Me.cboFskCfg_1.Tag = "1"
        '
        'lblFskCfg_4
        '
        Me.lblFskCfg_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFskCfg_4.Location = New System.Drawing.Point(6, 25)
        Me.lblFskCfg_4.Name = "lblFskCfg_4"
        Me.lblFskCfg_4.Size = New System.Drawing.Size(154, 16)
        Me.lblFskCfg_4.TabIndex = 95
        Me.lblFskCfg_4.Tag = "4"
        Me.lblFskCfg_4.Text = "个呼保持时间[秒]"
        Me.lblFskCfg_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFskCfg_2
        '
        Me.cboFskCfg_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFskCfg_2.FormattingEnabled = True
        Me.cboFskCfg_2.Location = New System.Drawing.Point(166, 56)
        Me.cboFskCfg_2.Name = "cboFskCfg_2"
        Me.cboFskCfg_2.Size = New System.Drawing.Size(267, 20)
        Me.cboFskCfg_2.TabIndex = 98
        Me.cboFskCfg_2.Tag = "2"
        '
        'lblFskCfg_5
        '
        Me.lblFskCfg_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFskCfg_5.Location = New System.Drawing.Point(6, 56)
        Me.lblFskCfg_5.Name = "lblFskCfg_5"
        Me.lblFskCfg_5.Size = New System.Drawing.Size(154, 16)
        Me.lblFskCfg_5.TabIndex = 97
        Me.lblFskCfg_5.Tag = "5"
        Me.lblFskCfg_5.Text = "组呼保持时间[秒]"
        Me.lblFskCfg_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFskCfg_3
        '
        Me.cboFskCfg_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFskCfg_3.FormattingEnabled = True
        Me.cboFskCfg_3.Location = New System.Drawing.Point(166, 86)
        Me.cboFskCfg_3.Name = "cboFskCfg_3"
        Me.cboFskCfg_3.Size = New System.Drawing.Size(267, 20)
        Me.cboFskCfg_3.TabIndex = 100
        Me.cboFskCfg_3.Tag = "3"
        '
        'lblFskCfg_6
        '
        Me.lblFskCfg_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFskCfg_6.Location = New System.Drawing.Point(6, 86)
        Me.lblFskCfg_6.Name = "lblFskCfg_6"
        Me.lblFskCfg_6.Size = New System.Drawing.Size(154, 16)
        Me.lblFskCfg_6.TabIndex = 99
        Me.lblFskCfg_6.Tag = "6"
        Me.lblFskCfg_6.Text = "全呼保持时间[秒]"
        Me.lblFskCfg_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkFskCfg_1
        '
        Me.chkFskCfg_1.Location = New System.Drawing.Point(64, 45)
        Me.chkFskCfg_1.Name = "chkFskCfg_1"
        Me.chkFskCfg_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkFskCfg_1.Size = New System.Drawing.Size(153, 16)
        Me.chkFskCfg_1.TabIndex = 101
        Me.chkFskCfg_1.Tag = "1"
        Me.chkFskCfg_1.Text = "显示讲话者名称"
        Me.chkFskCfg_1.UseVisualStyleBackColor = True
        '
        'cboFskCfg_4
        '
        Me.cboFskCfg_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFskCfg_4.FormattingEnabled = True
        Me.cboFskCfg_4.Location = New System.Drawing.Point(482, 31)
        Me.cboFskCfg_4.Name = "cboFskCfg_4"
        Me.cboFskCfg_4.Size = New System.Drawing.Size(68, 20)
        Me.cboFskCfg_4.TabIndex = 103
        Me.cboFskCfg_4.Tag = "4"
        Me.cboFskCfg_4.Visible = False
        '
        'lblFskCfg_7
        '
        Me.lblFskCfg_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFskCfg_7.Location = New System.Drawing.Point(360, 31)
        Me.lblFskCfg_7.Name = "lblFskCfg_7"
        Me.lblFskCfg_7.Size = New System.Drawing.Size(115, 16)
        Me.lblFskCfg_7.TabIndex = 102
        Me.lblFskCfg_7.Tag = "7"
        Me.lblFskCfg_7.Text = "数据加密的密码"
        Me.lblFskCfg_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFskCfg_7.Visible = False
        '
        'grbFskCfg_0
        '
        Me.grbFskCfg_0.Controls.Add(Me.cboFskCfg_3)
        Me.grbFskCfg_0.Controls.Add(Me.lblFskCfg_6)
        Me.grbFskCfg_0.Controls.Add(Me.lblFskCfg_4)
        Me.grbFskCfg_0.Controls.Add(Me.cboFskCfg_2)
        Me.grbFskCfg_0.Controls.Add(Me.cboFskCfg_1)
        Me.grbFskCfg_0.Controls.Add(Me.lblFskCfg_5)
        Me.grbFskCfg_0.Location = New System.Drawing.Point(18, 532)
        Me.grbFskCfg_0.Name = "grbFskCfg_0"
        Me.grbFskCfg_0.Size = New System.Drawing.Size(439, 117)
        Me.grbFskCfg_0.TabIndex = 104
        Me.grbFskCfg_0.TabStop = False
        Me.grbFskCfg_0.Tag = "0"
        '
        'grbFskCfg_1
        '
        Me.grbFskCfg_1.Controls.Add(Me.dgvFskCfg_0)
        Me.grbFskCfg_1.Location = New System.Drawing.Point(18, 224)
        Me.grbFskCfg_1.Name = "grbFskCfg_1"
        Me.grbFskCfg_1.Size = New System.Drawing.Size(211, 298)
        Me.grbFskCfg_1.TabIndex = 105
        Me.grbFskCfg_1.TabStop = False
        Me.grbFskCfg_1.Tag = "1"
        Me.grbFskCfg_1.Text = "群组名称"
        '
        'dgvFskCfg_0
        '
        Me.dgvFskCfg_0.AllowDrop = True
        Me.dgvFskCfg_0.AllowUserToResizeColumns = False
        Me.dgvFskCfg_0.AllowUserToResizeRows = False
        Me.dgvFskCfg_0.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvFskCfg_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFskCfg_0.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvFskCfg_0.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFskCfg_0.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFskCfg_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFskCfg_0.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvFskCfg_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFskCfg_0.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvFskCfg_0.EnableHeadersVisualStyles = False
        Me.dgvFskCfg_0.Location = New System.Drawing.Point(3, 17)
        Me.dgvFskCfg_0.MultiSelect = False
        Me.dgvFskCfg_0.Name = "dgvFskCfg_0"
        Me.dgvFskCfg_0.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFskCfg_0.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvFskCfg_0.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvFskCfg_0.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvFskCfg_0.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvFskCfg_0.RowTemplate.Height = 23
        Me.dgvFskCfg_0.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvFskCfg_0.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvFskCfg_0.Size = New System.Drawing.Size(205, 278)
        Me.dgvFskCfg_0.TabIndex = 65
        Me.dgvFskCfg_0.Tag = "0"
        '
        'grbFskCfg_2
        '
        Me.grbFskCfg_2.Controls.Add(Me.dgvFskCfg_1)
        Me.grbFskCfg_2.Location = New System.Drawing.Point(249, 224)
        Me.grbFskCfg_2.Name = "grbFskCfg_2"
        Me.grbFskCfg_2.Size = New System.Drawing.Size(211, 298)
        Me.grbFskCfg_2.TabIndex = 106
        Me.grbFskCfg_2.TabStop = False
        Me.grbFskCfg_2.Tag = "2"
        Me.grbFskCfg_2.Text = "用户名称"
        '
        'dgvFskCfg_1
        '
        Me.dgvFskCfg_1.AllowDrop = True
        Me.dgvFskCfg_1.AllowUserToResizeColumns = False
        Me.dgvFskCfg_1.AllowUserToResizeRows = False
        Me.dgvFskCfg_1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvFskCfg_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFskCfg_1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvFskCfg_1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFskCfg_1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvFskCfg_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFskCfg_1.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvFskCfg_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFskCfg_1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvFskCfg_1.EnableHeadersVisualStyles = False
        Me.dgvFskCfg_1.Location = New System.Drawing.Point(3, 17)
        Me.dgvFskCfg_1.MultiSelect = False
        Me.dgvFskCfg_1.Name = "dgvFskCfg_1"
        Me.dgvFskCfg_1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFskCfg_1.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvFskCfg_1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvFskCfg_1.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvFskCfg_1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvFskCfg_1.RowTemplate.Height = 23
        Me.dgvFskCfg_1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvFskCfg_1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvFskCfg_1.Size = New System.Drawing.Size(205, 278)
        Me.dgvFskCfg_1.TabIndex = 65
        Me.dgvFskCfg_1.Tag = "1"
        '
        'cboFskCfg_5
        '
        Me.cboFskCfg_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFskCfg_5.FormattingEnabled = True
        Me.cboFskCfg_5.Location = New System.Drawing.Point(202, 140)
        Me.cboFskCfg_5.Name = "cboFskCfg_5"
        Me.cboFskCfg_5.Size = New System.Drawing.Size(186, 20)
        Me.cboFskCfg_5.TabIndex = 107
        Me.cboFskCfg_5.Tag = "5"
        '
        'cboFskCfg_6
        '
        Me.cboFskCfg_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFskCfg_6.FormattingEnabled = True
        Me.cboFskCfg_6.Location = New System.Drawing.Point(202, 78)
        Me.cboFskCfg_6.Name = "cboFskCfg_6"
        Me.cboFskCfg_6.Size = New System.Drawing.Size(186, 20)
        Me.cboFskCfg_6.TabIndex = 108
        Me.cboFskCfg_6.Tag = "6"
        '
        'grbFskCfg_3
        '
        Me.grbFskCfg_3.Controls.Add(Me.txtFskCfg_1)
        Me.grbFskCfg_3.Controls.Add(Me.cboFskCfg_6)
        Me.grbFskCfg_3.Controls.Add(Me.chkFskCfg_0)
        Me.grbFskCfg_3.Controls.Add(Me.cboFskCfg_5)
        Me.grbFskCfg_3.Controls.Add(Me.cboFskCfg_0)
        Me.grbFskCfg_3.Controls.Add(Me.lblFskCfg_1)
        Me.grbFskCfg_3.Controls.Add(Me.txtFskCfg_0)
        Me.grbFskCfg_3.Controls.Add(Me.cboFskCfg_4)
        Me.grbFskCfg_3.Controls.Add(Me.lblFskCfg_0)
        Me.grbFskCfg_3.Controls.Add(Me.lblFskCfg_2)
        Me.grbFskCfg_3.Controls.Add(Me.lblFskCfg_3)
        Me.grbFskCfg_3.Controls.Add(Me.txtFskCfg_2)
        Me.grbFskCfg_3.Controls.Add(Me.lblFskCfg_7)
        Me.grbFskCfg_3.Controls.Add(Me.chkFskCfg_1)
        Me.grbFskCfg_3.Location = New System.Drawing.Point(21, 12)
        Me.grbFskCfg_3.Name = "grbFskCfg_3"
        Me.grbFskCfg_3.Size = New System.Drawing.Size(485, 202)
        Me.grbFskCfg_3.TabIndex = 109
        Me.grbFskCfg_3.TabStop = False
        Me.grbFskCfg_3.Tag = "3"
        '
        'frmFskCfg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1247, 741)
        Me.Controls.Add(Me.grbFskCfg_3)
        Me.Controls.Add(Me.grbFskCfg_2)
        Me.Controls.Add(Me.grbFskCfg_1)
        Me.Controls.Add(Me.grbFskCfg_0)
        Me.Name = "frmFskCfg"
        Me.Text = "数字配置"
        Me.grbFskCfg_0.ResumeLayout(False)
        Me.grbFskCfg_1.ResumeLayout(False)
        CType(Me.dgvFskCfg_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbFskCfg_2.ResumeLayout(False)
        CType(Me.dgvFskCfg_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbFskCfg_3.ResumeLayout(False)
        Me.grbFskCfg_3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtFskCfg_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFskCfg_2 As System.Windows.Forms.Label
    Friend WithEvents chkFskCfg_0 As System.Windows.Forms.CheckBox
    Friend WithEvents txtFskCfg_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblFskCfg_1 As System.Windows.Forms.Label
    Friend WithEvents cboFskCfg_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFskCfg_0 As System.Windows.Forms.Label
    Friend WithEvents txtFskCfg_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblFskCfg_3 As System.Windows.Forms.Label
    Friend WithEvents cboFskCfg_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFskCfg_4 As System.Windows.Forms.Label
    Friend WithEvents cboFskCfg_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFskCfg_5 As System.Windows.Forms.Label
    Friend WithEvents cboFskCfg_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFskCfg_6 As System.Windows.Forms.Label
    Friend WithEvents chkFskCfg_1 As System.Windows.Forms.CheckBox
    Friend WithEvents cboFskCfg_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFskCfg_7 As System.Windows.Forms.Label
    Friend WithEvents grbFskCfg_0 As System.Windows.Forms.GroupBox
    Friend WithEvents grbFskCfg_1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvFskCfg_0 As System.Windows.Forms.DataGridView
    Friend WithEvents grbFskCfg_2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvFskCfg_1 As System.Windows.Forms.DataGridView
    Friend WithEvents cboFskCfg_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboFskCfg_6 As System.Windows.Forms.ComboBox
    Friend WithEvents grbFskCfg_3 As System.Windows.Forms.GroupBox
End Class
