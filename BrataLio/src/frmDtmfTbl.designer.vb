<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDtmfTbl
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDtmfTbl))
        Me.grbDtmfTbl_0 = New System.Windows.Forms.GroupBox()
        Me.cboDtmfTbl_0 = New System.Windows.Forms.ComboBox()
        Me.btnDtmfTbl_2 = New System.Windows.Forms.Button()
        Me.btnDtmfTbl_1 = New System.Windows.Forms.Button()
        Me.btnDtmfTbl_0 = New System.Windows.Forms.Button()
        Me.dgvDtmfTbl_0 = New System.Windows.Forms.DataGridView()
        CType(Me.dgvDtmfTbl_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grbDtmfTbl_0
        '
        Me.grbDtmfTbl_0.Location = New System.Drawing.Point(458, 347)
        Me.grbDtmfTbl_0.Name = "grbDtmfTbl_0"
        Me.grbDtmfTbl_0.Size = New System.Drawing.Size(45, 30)
        Me.grbDtmfTbl_0.TabIndex = 0
        Me.grbDtmfTbl_0.TabStop = False
        Me.grbDtmfTbl_0.Tag = "0"
        Me.grbDtmfTbl_0.Visible = False
        '
        'cboDtmfTbl_0
        '
        Me.cboDtmfTbl_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cboDtmfTbl_0.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboDtmfTbl_0.FormattingEnabled = True
        Me.cboDtmfTbl_0.ItemHeight = 16
        Me.cboDtmfTbl_0.Location = New System.Drawing.Point(191, 79)
        Me.cboDtmfTbl_0.MaxDropDownItems = 25
        Me.cboDtmfTbl_0.MaxLength = 16
        Me.cboDtmfTbl_0.Name = "cboDtmfTbl_0"
        Me.cboDtmfTbl_0.Size = New System.Drawing.Size(142, 27)
        Me.cboDtmfTbl_0.TabIndex = 65
        Me.cboDtmfTbl_0.Tag = "0"
        Me.cboDtmfTbl_0.Visible = False
        '
        'btnDtmfTbl_2
        '
        Me.btnDtmfTbl_2.Location = New System.Drawing.Point(382, 258)
        Me.btnDtmfTbl_2.Name = "btnDtmfTbl_2"
        Me.btnDtmfTbl_2.Size = New System.Drawing.Size(76, 28)
        Me.btnDtmfTbl_2.TabIndex = 64
        Me.btnDtmfTbl_2.Tag = "2"
        Me.btnDtmfTbl_2.Text = "删除(&D)"
        Me.btnDtmfTbl_2.UseVisualStyleBackColor = True
        Me.btnDtmfTbl_2.Visible = False
        '
        'btnDtmfTbl_1
        '
        Me.btnDtmfTbl_1.Location = New System.Drawing.Point(382, 218)
        Me.btnDtmfTbl_1.Name = "btnDtmfTbl_1"
        Me.btnDtmfTbl_1.Size = New System.Drawing.Size(76, 28)
        Me.btnDtmfTbl_1.TabIndex = 63
        Me.btnDtmfTbl_1.Tag = "1"
        Me.btnDtmfTbl_1.Text = "插入(&I)"
        Me.btnDtmfTbl_1.UseVisualStyleBackColor = True
        Me.btnDtmfTbl_1.Visible = False
        '
        'btnDtmfTbl_0
        '
        Me.btnDtmfTbl_0.Location = New System.Drawing.Point(382, 178)
        Me.btnDtmfTbl_0.Name = "btnDtmfTbl_0"
        Me.btnDtmfTbl_0.Size = New System.Drawing.Size(76, 28)
        Me.btnDtmfTbl_0.TabIndex = 62
        Me.btnDtmfTbl_0.Tag = "0"
        Me.btnDtmfTbl_0.Text = "增加(&A)"
        Me.btnDtmfTbl_0.UseVisualStyleBackColor = True
        Me.btnDtmfTbl_0.Visible = False
        '
        'dgvDtmfTbl_0
        '
        Me.dgvDtmfTbl_0.AllowDrop = True
        Me.dgvDtmfTbl_0.AllowUserToResizeColumns = False
        Me.dgvDtmfTbl_0.AllowUserToResizeRows = False
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.dgvDtmfTbl_0.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvDtmfTbl_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDtmfTbl_0.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvDtmfTbl_0.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDtmfTbl_0.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvDtmfTbl_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDtmfTbl_0.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgvDtmfTbl_0.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDtmfTbl_0.EnableHeadersVisualStyles = False
        Me.dgvDtmfTbl_0.Location = New System.Drawing.Point(9, 9)
        Me.dgvDtmfTbl_0.MultiSelect = False
        Me.dgvDtmfTbl_0.Name = "dgvDtmfTbl_0"
        Me.dgvDtmfTbl_0.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDtmfTbl_0.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvDtmfTbl_0.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvDtmfTbl_0.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvDtmfTbl_0.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvDtmfTbl_0.RowTemplate.Height = 23
        Me.dgvDtmfTbl_0.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvDtmfTbl_0.Size = New System.Drawing.Size(361, 484)
        Me.dgvDtmfTbl_0.TabIndex = 61
        Me.dgvDtmfTbl_0.Tag = "0"
        '
        'frmDtmfTbl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(763, 948)
        Me.Controls.Add(Me.cboDtmfTbl_0)
        Me.Controls.Add(Me.grbDtmfTbl_0)
        Me.Controls.Add(Me.btnDtmfTbl_2)
        Me.Controls.Add(Me.dgvDtmfTbl_0)
        Me.Controls.Add(Me.btnDtmfTbl_1)
        Me.Controls.Add(Me.btnDtmfTbl_0)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDtmfTbl"
        Me.ShowInTaskbar = False
        Me.Text = "DTMF拨号列表"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dgvDtmfTbl_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbDtmfTbl_0 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDtmfTbl_0 As System.Windows.Forms.ComboBox
    Friend WithEvents btnDtmfTbl_2 As System.Windows.Forms.Button
    Friend WithEvents btnDtmfTbl_1 As System.Windows.Forms.Button
    Friend WithEvents btnDtmfTbl_0 As System.Windows.Forms.Button
    Friend WithEvents dgvDtmfTbl_0 As System.Windows.Forms.DataGridView
End Class
