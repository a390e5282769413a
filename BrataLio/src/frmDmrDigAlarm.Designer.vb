<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrDigAlarm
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
        Me.tpDmrDigAlarm_0 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDmrDigAlarm_0001 = New System.Windows.Forms.Button()
        Me.btnDmrDigAlarm_0003 = New System.Windows.Forms.Button()
        Me.lblDmrDigAlarm_0001 = New System.Windows.Forms.Label()
        Me.btnDmrDigAlarm_0004 = New System.Windows.Forms.Button()
        Me.nudDmrDigAlarm_0000 = New System.Windows.Forms.NumericUpDown()
        Me.lblDmrDigAlarm_0000 = New System.Windows.Forms.Label()
        Me.btnDmrDigAlarm_0000 = New System.Windows.Forms.Button()
        Me.btnDmrDigAlarm_0002 = New System.Windows.Forms.Button()
        Me.dgvDmrDigAlarm_0000 = New System.Windows.Forms.DataGridView()
        Me.cboDmrDigAlarm_1000 = New System.Windows.Forms.ComboBox()
        Me.txtDmrDigAlarm_1000 = New System.Windows.Forms.TextBox()
        CType(Me.nudDmrDigAlarm_0000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDmrDigAlarm_0000, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tpDmrDigAlarm_0
        '
        Me.tpDmrDigAlarm_0.Tag = "0"
        '
        'btnDmrDigAlarm_0001
        '
        Me.btnDmrDigAlarm_0001.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDmrDigAlarm_0001.Location = New System.Drawing.Point(160, 36)
        Me.btnDmrDigAlarm_0001.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDmrDigAlarm_0001.Name = "btnDmrDigAlarm_0001"
        Me.btnDmrDigAlarm_0001.Size = New System.Drawing.Size(108, 30)
        Me.btnDmrDigAlarm_0001.TabIndex = 245
        Me.btnDmrDigAlarm_0001.Tag = "1"
        Me.btnDmrDigAlarm_0001.Text = "插入"
        Me.btnDmrDigAlarm_0001.UseVisualStyleBackColor = True
        '
        'btnDmrDigAlarm_0003
        '
        Me.btnDmrDigAlarm_0003.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDmrDigAlarm_0003.Location = New System.Drawing.Point(408, 36)
        Me.btnDmrDigAlarm_0003.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDmrDigAlarm_0003.Name = "btnDmrDigAlarm_0003"
        Me.btnDmrDigAlarm_0003.Size = New System.Drawing.Size(108, 30)
        Me.btnDmrDigAlarm_0003.TabIndex = 244
        Me.btnDmrDigAlarm_0003.Tag = "3"
        Me.btnDmrDigAlarm_0003.Text = "全部删除"
        Me.btnDmrDigAlarm_0003.UseVisualStyleBackColor = True
        '
        'lblDmrDigAlarm_0001
        '
        Me.lblDmrDigAlarm_0001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDigAlarm_0001.Location = New System.Drawing.Point(36, 93)
        Me.lblDmrDigAlarm_0001.Name = "lblDmrDigAlarm_0001"
        Me.lblDmrDigAlarm_0001.Size = New System.Drawing.Size(737, 13)
        Me.lblDmrDigAlarm_0001.TabIndex = 243
        Me.lblDmrDigAlarm_0001.Tag = "1"
        Me.lblDmrDigAlarm_0001.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDmrDigAlarm_0004
        '
        Me.btnDmrDigAlarm_0004.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDmrDigAlarm_0004.Location = New System.Drawing.Point(730, 36)
        Me.btnDmrDigAlarm_0004.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDmrDigAlarm_0004.Name = "btnDmrDigAlarm_0004"
        Me.btnDmrDigAlarm_0004.Size = New System.Drawing.Size(139, 30)
        Me.btnDmrDigAlarm_0004.TabIndex = 242
        Me.btnDmrDigAlarm_0004.Tag = "4"
        Me.btnDmrDigAlarm_0004.Text = "自动生成"
        Me.btnDmrDigAlarm_0004.UseVisualStyleBackColor = True
        '
        'nudDmrDigAlarm_0000
        '
        Me.nudDmrDigAlarm_0000.Location = New System.Drawing.Point(676, 42)
        Me.nudDmrDigAlarm_0000.Maximum = New Decimal(New Integer() {16776415, 0, 0, 0})
        Me.nudDmrDigAlarm_0000.Name = "nudDmrDigAlarm_0000"
        Me.nudDmrDigAlarm_0000.Size = New System.Drawing.Size(48, 20)
        Me.nudDmrDigAlarm_0000.TabIndex = 241
        Me.nudDmrDigAlarm_0000.Tag = "0"
        Me.nudDmrDigAlarm_0000.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'lblDmrDigAlarm_0000
        '
        Me.lblDmrDigAlarm_0000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrDigAlarm_0000.Location = New System.Drawing.Point(527, 44)
        Me.lblDmrDigAlarm_0000.Name = "lblDmrDigAlarm_0000"
        Me.lblDmrDigAlarm_0000.Size = New System.Drawing.Size(146, 13)
        Me.lblDmrDigAlarm_0000.TabIndex = 240
        Me.lblDmrDigAlarm_0000.Tag = "0"
        Me.lblDmrDigAlarm_0000.Text = "自动生成的组数"
        Me.lblDmrDigAlarm_0000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDmrDigAlarm_0000
        '
        Me.btnDmrDigAlarm_0000.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDmrDigAlarm_0000.Location = New System.Drawing.Point(36, 36)
        Me.btnDmrDigAlarm_0000.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDmrDigAlarm_0000.Name = "btnDmrDigAlarm_0000"
        Me.btnDmrDigAlarm_0000.Size = New System.Drawing.Size(108, 30)
        Me.btnDmrDigAlarm_0000.TabIndex = 237
        Me.btnDmrDigAlarm_0000.Tag = "0"
        Me.btnDmrDigAlarm_0000.Text = "新增"
        Me.btnDmrDigAlarm_0000.UseVisualStyleBackColor = True
        '
        'btnDmrDigAlarm_0002
        '
        Me.btnDmrDigAlarm_0002.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDmrDigAlarm_0002.Location = New System.Drawing.Point(284, 36)
        Me.btnDmrDigAlarm_0002.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDmrDigAlarm_0002.Name = "btnDmrDigAlarm_0002"
        Me.btnDmrDigAlarm_0002.Size = New System.Drawing.Size(108, 30)
        Me.btnDmrDigAlarm_0002.TabIndex = 238
        Me.btnDmrDigAlarm_0002.Tag = "2"
        Me.btnDmrDigAlarm_0002.Text = "删除"
        Me.btnDmrDigAlarm_0002.UseVisualStyleBackColor = True
        '
        'dgvDmrDigAlarm_0000
        '
        Me.dgvDmrDigAlarm_0000.AllowDrop = True
        Me.dgvDmrDigAlarm_0000.AllowUserToResizeColumns = False
        Me.dgvDmrDigAlarm_0000.AllowUserToResizeRows = False
        Me.dgvDmrDigAlarm_0000.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvDmrDigAlarm_0000.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDmrDigAlarm_0000.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvDmrDigAlarm_0000.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDmrDigAlarm_0000.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDmrDigAlarm_0000.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDmrDigAlarm_0000.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDmrDigAlarm_0000.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvDmrDigAlarm_0000.EnableHeadersVisualStyles = False
        Me.dgvDmrDigAlarm_0000.Location = New System.Drawing.Point(36, 115)
        Me.dgvDmrDigAlarm_0000.MultiSelect = False
        Me.dgvDmrDigAlarm_0000.Name = "dgvDmrDigAlarm_0000"
        Me.dgvDmrDigAlarm_0000.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDmrDigAlarm_0000.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDmrDigAlarm_0000.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvDmrDigAlarm_0000.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDmrDigAlarm_0000.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvDmrDigAlarm_0000.RowTemplate.Height = 23
        Me.dgvDmrDigAlarm_0000.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvDmrDigAlarm_0000.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvDmrDigAlarm_0000.Size = New System.Drawing.Size(857, 432)
        Me.dgvDmrDigAlarm_0000.TabIndex = 239
        Me.dgvDmrDigAlarm_0000.Tag = "0"
        '
        'cboDmrDigAlarm_1000
        '
        Me.cboDmrDigAlarm_1000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrDigAlarm_1000.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboDmrDigAlarm_1000.Location = New System.Drawing.Point(914, 109)
        Me.cboDmrDigAlarm_1000.Name = "cboDmrDigAlarm_1000"
        Me.cboDmrDigAlarm_1000.Size = New System.Drawing.Size(200, 24)
        Me.cboDmrDigAlarm_1000.TabIndex = 251
        Me.cboDmrDigAlarm_1000.Tag = "1000"
        Me.cboDmrDigAlarm_1000.Visible = False
        '
        'txtDmrDigAlarm_1000
        '
        Me.txtDmrDigAlarm_1000.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtDmrDigAlarm_1000.Location = New System.Drawing.Point(914, 147)
        Me.txtDmrDigAlarm_1000.Name = "txtDmrDigAlarm_1000"
        Me.txtDmrDigAlarm_1000.Size = New System.Drawing.Size(300, 26)
        Me.txtDmrDigAlarm_1000.TabIndex = 250
        Me.txtDmrDigAlarm_1000.Tag = "1000"
        Me.txtDmrDigAlarm_1000.Visible = False
        '
        'frmDmrDigAlarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1171, 576)
        Me.Controls.Add(Me.txtDmrDigAlarm_1000)
        Me.Controls.Add(Me.cboDmrDigAlarm_1000)
        Me.Controls.Add(Me.btnDmrDigAlarm_0001)
        Me.Controls.Add(Me.btnDmrDigAlarm_0003)
        Me.Controls.Add(Me.lblDmrDigAlarm_0001)
        Me.Controls.Add(Me.btnDmrDigAlarm_0004)
        Me.Controls.Add(Me.nudDmrDigAlarm_0000)
        Me.Controls.Add(Me.lblDmrDigAlarm_0000)
        Me.Controls.Add(Me.btnDmrDigAlarm_0000)
        Me.Controls.Add(Me.btnDmrDigAlarm_0002)
        Me.Controls.Add(Me.dgvDmrDigAlarm_0000)
        Me.Name = "frmDmrDigAlarm"
        Me.ShowInTaskbar = False
        Me.Text = "frmDmrDigAlarm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.nudDmrDigAlarm_0000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDmrDigAlarm_0000, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tpDmrDigAlarm_0 As System.Windows.Forms.ToolTip
    Friend WithEvents btnDmrDigAlarm_0001 As System.Windows.Forms.Button
    Friend WithEvents btnDmrDigAlarm_0003 As System.Windows.Forms.Button
    Friend WithEvents lblDmrDigAlarm_0001 As System.Windows.Forms.Label
    Friend WithEvents btnDmrDigAlarm_0004 As System.Windows.Forms.Button
    Friend WithEvents nudDmrDigAlarm_0000 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDmrDigAlarm_0000 As System.Windows.Forms.Label
    Friend WithEvents btnDmrDigAlarm_0000 As System.Windows.Forms.Button
    Friend WithEvents btnDmrDigAlarm_0002 As System.Windows.Forms.Button
    Friend WithEvents dgvDmrDigAlarm_0000 As System.Windows.Forms.DataGridView
    Friend WithEvents cboDmrDigAlarm_1000 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDmrDigAlarm_1000 As System.Windows.Forms.TextBox
End Class
