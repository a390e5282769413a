<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrScanList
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDmrScanList_0000 = New System.Windows.Forms.Button()
        Me.btnDmrScanList_0001 = New System.Windows.Forms.Button()
        Me.btnDmrScanList_0002 = New System.Windows.Forms.Button()
        Me.btnDmrScanList_0003 = New System.Windows.Forms.Button()
        Me.btnDmrScanList_0004 = New System.Windows.Forms.Button()
        Me.lblDmrScanList_1000 = New System.Windows.Forms.Label()
        Me.dgvDmrScanList_0000 = New System.Windows.Forms.DataGridView()
        Me.dgvDmrScanList_0001 = New System.Windows.Forms.DataGridView()
        Me.dgvDmrScanList_0002 = New System.Windows.Forms.DataGridView()
        Me.txtDmrScanList_1000 = New System.Windows.Forms.TextBox()
        Me.cboDmrScanList_1000 = New System.Windows.Forms.ComboBox()
        CType(Me.dgvDmrScanList_0000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDmrScanList_0001, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDmrScanList_0002, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTips
        '
        Me.ToolTips.Tag = "0"
        '
        'btnDmrScanList_0000
        '
        Me.btnDmrScanList_0000.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDmrScanList_0000.Location = New System.Drawing.Point(36, 28)
        Me.btnDmrScanList_0000.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDmrScanList_0000.Name = "btnDmrScanList_0000"
        Me.btnDmrScanList_0000.Size = New System.Drawing.Size(108, 30)
        Me.btnDmrScanList_0000.TabIndex = 237
        Me.btnDmrScanList_0000.Tag = "0"
        Me.btnDmrScanList_0000.Text = "新增"
        Me.btnDmrScanList_0000.UseVisualStyleBackColor = True
        '
        'btnDmrScanList_0001
        '
        Me.btnDmrScanList_0001.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDmrScanList_0001.Location = New System.Drawing.Point(158, 28)
        Me.btnDmrScanList_0001.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDmrScanList_0001.Name = "btnDmrScanList_0001"
        Me.btnDmrScanList_0001.Size = New System.Drawing.Size(108, 30)
        Me.btnDmrScanList_0001.TabIndex = 238
        Me.btnDmrScanList_0001.Tag = "1"
        Me.btnDmrScanList_0001.Text = "插入"
        Me.btnDmrScanList_0001.UseVisualStyleBackColor = True
        '
        'btnDmrScanList_0002
        '
        Me.btnDmrScanList_0002.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDmrScanList_0002.Location = New System.Drawing.Point(280, 28)
        Me.btnDmrScanList_0002.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDmrScanList_0002.Name = "btnDmrScanList_0002"
        Me.btnDmrScanList_0002.Size = New System.Drawing.Size(108, 30)
        Me.btnDmrScanList_0002.TabIndex = 239
        Me.btnDmrScanList_0002.Tag = "2"
        Me.btnDmrScanList_0002.Text = "删除"
        Me.btnDmrScanList_0002.UseVisualStyleBackColor = True
        '
        'btnDmrScanList_0003
        '
        Me.btnDmrScanList_0003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDmrScanList_0003.Location = New System.Drawing.Point(925, 190)
        Me.btnDmrScanList_0003.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDmrScanList_0003.Name = "btnDmrScanList_0003"
        Me.btnDmrScanList_0003.Size = New System.Drawing.Size(70, 30)
        Me.btnDmrScanList_0003.TabIndex = 240
        Me.btnDmrScanList_0003.Tag = "3"
        Me.btnDmrScanList_0003.Text = "« 加入"
        Me.btnDmrScanList_0003.UseVisualStyleBackColor = True
        '
        'btnDmrScanList_0004
        '
        Me.btnDmrScanList_0004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDmrScanList_0004.Location = New System.Drawing.Point(925, 260)
        Me.btnDmrScanList_0004.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDmrScanList_0004.Name = "btnDmrScanList_0004"
        Me.btnDmrScanList_0004.Size = New System.Drawing.Size(70, 30)
        Me.btnDmrScanList_0004.TabIndex = 241
        Me.btnDmrScanList_0004.Tag = "4"
        Me.btnDmrScanList_0004.Text = "» 移除"
        Me.btnDmrScanList_0004.UseVisualStyleBackColor = True
        '
        'lblDmrScanList_1000
        '
        Me.lblDmrScanList_1000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrScanList_1000.Location = New System.Drawing.Point(36, 68)
        Me.lblDmrScanList_1000.Name = "lblDmrScanList_1000"
        Me.lblDmrScanList_1000.Size = New System.Drawing.Size(737, 13)
        Me.lblDmrScanList_1000.TabIndex = 242
        Me.lblDmrScanList_1000.Tag = "1000"
        Me.lblDmrScanList_1000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvDmrScanList_0000
        '
        Me.dgvDmrScanList_0000.AllowUserToResizeColumns = False
        Me.dgvDmrScanList_0000.AllowUserToResizeRows = False
        Me.dgvDmrScanList_0000.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvDmrScanList_0000.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDmrScanList_0000.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvDmrScanList_0000.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDmrScanList_0000.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDmrScanList_0000.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDmrScanList_0000.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDmrScanList_0000.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvDmrScanList_0000.EnableHeadersVisualStyles = False
        Me.dgvDmrScanList_0000.Location = New System.Drawing.Point(36, 92)
        Me.dgvDmrScanList_0000.MultiSelect = False
        Me.dgvDmrScanList_0000.Name = "dgvDmrScanList_0000"
        Me.dgvDmrScanList_0000.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDmrScanList_0000.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDmrScanList_0000.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvDmrScanList_0000.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDmrScanList_0000.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvDmrScanList_0000.RowTemplate.Height = 23
        Me.dgvDmrScanList_0000.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvDmrScanList_0000.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvDmrScanList_0000.Size = New System.Drawing.Size(329, 460)
        Me.dgvDmrScanList_0000.TabIndex = 243
        Me.dgvDmrScanList_0000.Tag = "0"
        '
        'dgvDmrScanList_0001
        '
        Me.dgvDmrScanList_0001.AllowUserToResizeColumns = False
        Me.dgvDmrScanList_0001.AllowUserToResizeRows = False
        Me.dgvDmrScanList_0001.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvDmrScanList_0001.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDmrScanList_0001.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvDmrScanList_0001.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDmrScanList_0001.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvDmrScanList_0001.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDmrScanList_0001.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvDmrScanList_0001.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvDmrScanList_0001.EnableHeadersVisualStyles = False
        Me.dgvDmrScanList_0001.Location = New System.Drawing.Point(379, 92)
        Me.dgvDmrScanList_0001.MultiSelect = False
        Me.dgvDmrScanList_0001.Name = "dgvDmrScanList_0001"
        Me.dgvDmrScanList_0001.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDmrScanList_0001.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvDmrScanList_0001.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvDmrScanList_0001.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvDmrScanList_0001.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvDmrScanList_0001.RowTemplate.Height = 23
        Me.dgvDmrScanList_0001.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvDmrScanList_0001.Size = New System.Drawing.Size(540, 460)
        Me.dgvDmrScanList_0001.TabIndex = 244
        Me.dgvDmrScanList_0001.Tag = "1"
        '
        'dgvDmrScanList_0002
        '
        Me.dgvDmrScanList_0002.AllowUserToResizeColumns = False
        Me.dgvDmrScanList_0002.AllowUserToResizeRows = False
        Me.dgvDmrScanList_0002.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvDmrScanList_0002.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDmrScanList_0002.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvDmrScanList_0002.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDmrScanList_0002.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvDmrScanList_0002.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDmrScanList_0002.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgvDmrScanList_0002.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvDmrScanList_0002.EnableHeadersVisualStyles = False
        Me.dgvDmrScanList_0002.Location = New System.Drawing.Point(999, 92)
        Me.dgvDmrScanList_0002.MultiSelect = False
        Me.dgvDmrScanList_0002.Name = "dgvDmrScanList_0002"
        Me.dgvDmrScanList_0002.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDmrScanList_0002.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvDmrScanList_0002.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvDmrScanList_0002.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvDmrScanList_0002.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvDmrScanList_0002.RowTemplate.Height = 23
        Me.dgvDmrScanList_0002.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvDmrScanList_0002.Size = New System.Drawing.Size(540, 460)
        Me.dgvDmrScanList_0002.TabIndex = 245
        Me.dgvDmrScanList_0002.Tag = "2"
        '
        'txtDmrScanList_1000
        '
        Me.txtDmrScanList_1000.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtDmrScanList_1000.Location = New System.Drawing.Point(36, 620)
        Me.txtDmrScanList_1000.Name = "txtDmrScanList_1000"
        Me.txtDmrScanList_1000.Size = New System.Drawing.Size(300, 26)
        Me.txtDmrScanList_1000.TabIndex = 246
        Me.txtDmrScanList_1000.Tag = "1000"
        Me.txtDmrScanList_1000.Visible = False
        '
        'cboDmrScanList_1000
        '
        Me.cboDmrScanList_1000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrScanList_1000.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboDmrScanList_1000.Location = New System.Drawing.Point(360, 620)
        Me.cboDmrScanList_1000.Name = "cboDmrScanList_1000"
        Me.cboDmrScanList_1000.Size = New System.Drawing.Size(260, 24)
        Me.cboDmrScanList_1000.TabIndex = 247
        Me.cboDmrScanList_1000.Tag = "1000"
        Me.cboDmrScanList_1000.Visible = False
        '
        'frmDmrScanList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1580, 700)
        Me.Controls.Add(Me.cboDmrScanList_1000)
        Me.Controls.Add(Me.txtDmrScanList_1000)
        Me.Controls.Add(Me.dgvDmrScanList_0002)
        Me.Controls.Add(Me.dgvDmrScanList_0001)
        Me.Controls.Add(Me.dgvDmrScanList_0000)
        Me.Controls.Add(Me.lblDmrScanList_1000)
        Me.Controls.Add(Me.btnDmrScanList_0004)
        Me.Controls.Add(Me.btnDmrScanList_0003)
        Me.Controls.Add(Me.btnDmrScanList_0002)
        Me.Controls.Add(Me.btnDmrScanList_0001)
        Me.Controls.Add(Me.btnDmrScanList_0000)
        Me.Name = "frmDmrScanList"
        Me.ShowInTaskbar = False
        Me.Text = "frmDmrScanList"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dgvDmrScanList_0000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDmrScanList_0001, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDmrScanList_0002, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents btnDmrScanList_0000 As System.Windows.Forms.Button
    Friend WithEvents btnDmrScanList_0001 As System.Windows.Forms.Button
    Friend WithEvents btnDmrScanList_0002 As System.Windows.Forms.Button
    Friend WithEvents btnDmrScanList_0003 As System.Windows.Forms.Button
    Friend WithEvents btnDmrScanList_0004 As System.Windows.Forms.Button
    Friend WithEvents lblDmrScanList_1000 As System.Windows.Forms.Label
    Friend WithEvents dgvDmrScanList_0000 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvDmrScanList_0001 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvDmrScanList_0002 As System.Windows.Forms.DataGridView
    Friend WithEvents txtDmrScanList_1000 As System.Windows.Forms.TextBox
    Friend WithEvents cboDmrScanList_1000 As System.Windows.Forms.ComboBox
End Class
