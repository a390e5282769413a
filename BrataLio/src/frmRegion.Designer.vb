<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegion))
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
        Me.grbRegion_0 = New System.Windows.Forms.GroupBox()
        Me.grbRegion_1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnRegion_2 = New System.Windows.Forms.Button()
        Me.lblRegion_3 = New System.Windows.Forms.Label()
        Me.btnRegion_4 = New System.Windows.Forms.Button()
        Me.btnRegion_5 = New System.Windows.Forms.Button()
        Me.btnRegion_1 = New System.Windows.Forms.Button()
        Me.btnRegion_3 = New System.Windows.Forms.Button()
        Me.btnRegion_0 = New System.Windows.Forms.Button()
        Me.btnRegion_9 = New System.Windows.Forms.Button()
        Me.btnRegion_8 = New System.Windows.Forms.Button()
        Me.dgvRegion_1 = New System.Windows.Forms.DataGridView()
        Me.dgvRegion_0 = New System.Windows.Forms.DataGridView()
        Me.btnRegion_7 = New System.Windows.Forms.Button()
        Me.btnRegion_6 = New System.Windows.Forms.Button()
        Me.lblRegion_2 = New System.Windows.Forms.Label()
        Me.lblRegion_1 = New System.Windows.Forms.Label()
        Me.txtRegion_0 = New System.Windows.Forms.TextBox()
        Me.lblRegion_0 = New System.Windows.Forms.Label()
        Me.grbRegion_1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvRegion_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRegion_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grbRegion_0
        '
        Me.grbRegion_0.Location = New System.Drawing.Point(604, 27)
        Me.grbRegion_0.Name = "grbRegion_0"
        Me.grbRegion_0.Size = New System.Drawing.Size(42, 30)
        Me.grbRegion_0.TabIndex = 1
        Me.grbRegion_0.TabStop = False
        Me.grbRegion_0.Tag = "0"
        Me.grbRegion_0.Visible = False
        '
        'grbRegion_1
        '
        Me.grbRegion_1.Controls.Add(Me.GroupBox1)
        Me.grbRegion_1.Controls.Add(Me.btnRegion_9)
        Me.grbRegion_1.Controls.Add(Me.btnRegion_8)
        Me.grbRegion_1.Controls.Add(Me.dgvRegion_1)
        Me.grbRegion_1.Controls.Add(Me.dgvRegion_0)
        Me.grbRegion_1.Controls.Add(Me.btnRegion_7)
        Me.grbRegion_1.Controls.Add(Me.btnRegion_6)
        Me.grbRegion_1.Controls.Add(Me.lblRegion_2)
        Me.grbRegion_1.Controls.Add(Me.lblRegion_1)
        Me.grbRegion_1.Location = New System.Drawing.Point(21, 57)
        Me.grbRegion_1.Name = "grbRegion_1"
        Me.grbRegion_1.Size = New System.Drawing.Size(619, 599)
        Me.grbRegion_1.TabIndex = 96
        Me.grbRegion_1.TabStop = False
        Me.grbRegion_1.Tag = "1"
        Me.grbRegion_1.Text = "区域列表"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnRegion_2)
        Me.GroupBox1.Controls.Add(Me.lblRegion_3)
        Me.GroupBox1.Controls.Add(Me.btnRegion_4)
        Me.GroupBox1.Controls.Add(Me.btnRegion_5)
        Me.GroupBox1.Controls.Add(Me.btnRegion_1)
        Me.GroupBox1.Controls.Add(Me.btnRegion_3)
        Me.GroupBox1.Controls.Add(Me.btnRegion_0)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(3, 539)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(613, 57)
        Me.GroupBox1.TabIndex = 148
        Me.GroupBox1.TabStop = False
        '
        'btnRegion_2
        '
        Me.btnRegion_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRegion_2.Image = CType(resources.GetObject("btnRegion_2.Image"), System.Drawing.Image)
        Me.btnRegion_2.Location = New System.Drawing.Point(215, 11)
        Me.btnRegion_2.Name = "btnRegion_2"
        Me.btnRegion_2.Size = New System.Drawing.Size(40, 40)
        Me.btnRegion_2.TabIndex = 140
        Me.btnRegion_2.Tag = "2"
        Me.btnRegion_2.UseVisualStyleBackColor = True
        '
        'lblRegion_3
        '
        Me.lblRegion_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRegion_3.Font = New System.Drawing.Font("楷体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblRegion_3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblRegion_3.Location = New System.Drawing.Point(31, 16)
        Me.lblRegion_3.Name = "lblRegion_3"
        Me.lblRegion_3.Size = New System.Drawing.Size(98, 28)
        Me.lblRegion_3.TabIndex = 145
        Me.lblRegion_3.Tag = "3"
        Me.lblRegion_3.Text = "1/4"
        Me.lblRegion_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRegion_4
        '
        Me.btnRegion_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRegion_4.Image = CType(resources.GetObject("btnRegion_4.Image"), System.Drawing.Image)
        Me.btnRegion_4.Location = New System.Drawing.Point(295, 11)
        Me.btnRegion_4.Name = "btnRegion_4"
        Me.btnRegion_4.Size = New System.Drawing.Size(40, 40)
        Me.btnRegion_4.TabIndex = 141
        Me.btnRegion_4.Tag = "4"
        Me.btnRegion_4.UseVisualStyleBackColor = True
        '
        'btnRegion_5
        '
        Me.btnRegion_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRegion_5.Image = CType(resources.GetObject("btnRegion_5.Image"), System.Drawing.Image)
        Me.btnRegion_5.Location = New System.Drawing.Point(335, 11)
        Me.btnRegion_5.Name = "btnRegion_5"
        Me.btnRegion_5.Size = New System.Drawing.Size(40, 40)
        Me.btnRegion_5.TabIndex = 142
        Me.btnRegion_5.Tag = "5"
        Me.btnRegion_5.UseVisualStyleBackColor = True
        '
        'btnRegion_1
        '
        Me.btnRegion_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRegion_1.Image = CType(resources.GetObject("btnRegion_1.Image"), System.Drawing.Image)
        Me.btnRegion_1.Location = New System.Drawing.Point(175, 11)
        Me.btnRegion_1.Name = "btnRegion_1"
        Me.btnRegion_1.Size = New System.Drawing.Size(40, 40)
        Me.btnRegion_1.TabIndex = 139
        Me.btnRegion_1.Tag = "1"
        Me.btnRegion_1.UseVisualStyleBackColor = True
        '
        'btnRegion_3
        '
        Me.btnRegion_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRegion_3.Image = CType(resources.GetObject("btnRegion_3.Image"), System.Drawing.Image)
        Me.btnRegion_3.Location = New System.Drawing.Point(255, 11)
        Me.btnRegion_3.Name = "btnRegion_3"
        Me.btnRegion_3.Size = New System.Drawing.Size(40, 40)
        Me.btnRegion_3.TabIndex = 144
        Me.btnRegion_3.Tag = "3"
        Me.btnRegion_3.UseVisualStyleBackColor = True
        '
        'btnRegion_0
        '
        Me.btnRegion_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRegion_0.Image = CType(resources.GetObject("btnRegion_0.Image"), System.Drawing.Image)
        Me.btnRegion_0.Location = New System.Drawing.Point(135, 11)
        Me.btnRegion_0.Name = "btnRegion_0"
        Me.btnRegion_0.Size = New System.Drawing.Size(40, 40)
        Me.btnRegion_0.TabIndex = 143
        Me.btnRegion_0.Tag = "0"
        Me.btnRegion_0.UseVisualStyleBackColor = True
        '
        'btnRegion_9
        '
        Me.btnRegion_9.Image = CType(resources.GetObject("btnRegion_9.Image"), System.Drawing.Image)
        Me.btnRegion_9.Location = New System.Drawing.Point(561, 475)
        Me.btnRegion_9.Name = "btnRegion_9"
        Me.btnRegion_9.Size = New System.Drawing.Size(49, 56)
        Me.btnRegion_9.TabIndex = 137
        Me.btnRegion_9.Tag = "9"
        Me.btnRegion_9.UseVisualStyleBackColor = True
        '
        'btnRegion_8
        '
        Me.btnRegion_8.Image = CType(resources.GetObject("btnRegion_8.Image"), System.Drawing.Image)
        Me.btnRegion_8.Location = New System.Drawing.Point(561, 409)
        Me.btnRegion_8.Name = "btnRegion_8"
        Me.btnRegion_8.Size = New System.Drawing.Size(49, 56)
        Me.btnRegion_8.TabIndex = 136
        Me.btnRegion_8.Tag = "8"
        Me.btnRegion_8.UseVisualStyleBackColor = True
        '
        'dgvRegion_1
        '
        Me.dgvRegion_1.AllowDrop = True
        Me.dgvRegion_1.AllowUserToResizeColumns = False
        Me.dgvRegion_1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.dgvRegion_1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvRegion_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRegion_1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvRegion_1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegion_1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvRegion_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegion_1.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvRegion_1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvRegion_1.EnableHeadersVisualStyles = False
        Me.dgvRegion_1.Location = New System.Drawing.Point(342, 44)
        Me.dgvRegion_1.MultiSelect = False
        Me.dgvRegion_1.Name = "dgvRegion_1"
        Me.dgvRegion_1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegion_1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvRegion_1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvRegion_1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvRegion_1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvRegion_1.RowTemplate.Height = 23
        Me.dgvRegion_1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvRegion_1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvRegion_1.Size = New System.Drawing.Size(211, 486)
        Me.dgvRegion_1.TabIndex = 135
        Me.dgvRegion_1.Tag = "1"
        '
        'dgvRegion_0
        '
        Me.dgvRegion_0.AllowDrop = True
        Me.dgvRegion_0.AllowUserToResizeColumns = False
        Me.dgvRegion_0.AllowUserToResizeRows = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.dgvRegion_0.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvRegion_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRegion_0.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvRegion_0.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegion_0.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvRegion_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegion_0.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvRegion_0.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvRegion_0.EnableHeadersVisualStyles = False
        Me.dgvRegion_0.Location = New System.Drawing.Point(19, 44)
        Me.dgvRegion_0.MultiSelect = False
        Me.dgvRegion_0.Name = "dgvRegion_0"
        Me.dgvRegion_0.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegion_0.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvRegion_0.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvRegion_0.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvRegion_0.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvRegion_0.RowTemplate.Height = 23
        Me.dgvRegion_0.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvRegion_0.Size = New System.Drawing.Size(228, 486)
        Me.dgvRegion_0.TabIndex = 134
        Me.dgvRegion_0.Tag = "0"
        '
        'btnRegion_7
        '
        Me.btnRegion_7.Location = New System.Drawing.Point(260, 338)
        Me.btnRegion_7.Name = "btnRegion_7"
        Me.btnRegion_7.Size = New System.Drawing.Size(67, 36)
        Me.btnRegion_7.TabIndex = 133
        Me.btnRegion_7.Tag = "7"
        Me.btnRegion_7.Text = "<<删除"
        Me.btnRegion_7.UseVisualStyleBackColor = True
        '
        'btnRegion_6
        '
        Me.btnRegion_6.Location = New System.Drawing.Point(260, 271)
        Me.btnRegion_6.Name = "btnRegion_6"
        Me.btnRegion_6.Size = New System.Drawing.Size(67, 36)
        Me.btnRegion_6.TabIndex = 132
        Me.btnRegion_6.Tag = "6"
        Me.btnRegion_6.Text = "增加>>"
        Me.btnRegion_6.UseVisualStyleBackColor = True
        '
        'lblRegion_2
        '
        Me.lblRegion_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRegion_2.Location = New System.Drawing.Point(342, 25)
        Me.lblRegion_2.Name = "lblRegion_2"
        Me.lblRegion_2.Size = New System.Drawing.Size(228, 16)
        Me.lblRegion_2.TabIndex = 131
        Me.lblRegion_2.Tag = "2"
        Me.lblRegion_2.Text = "信道成员"
        Me.lblRegion_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRegion_1
        '
        Me.lblRegion_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRegion_1.Location = New System.Drawing.Point(17, 25)
        Me.lblRegion_1.Name = "lblRegion_1"
        Me.lblRegion_1.Size = New System.Drawing.Size(230, 16)
        Me.lblRegion_1.TabIndex = 130
        Me.lblRegion_1.Tag = "1"
        Me.lblRegion_1.Text = "可用到的信道"
        Me.lblRegion_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRegion_0
        '
        Me.txtRegion_0.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRegion_0.Location = New System.Drawing.Point(325, 27)
        Me.txtRegion_0.MaxLength = 8
        Me.txtRegion_0.Name = "txtRegion_0"
        Me.txtRegion_0.Size = New System.Drawing.Size(142, 21)
        Me.txtRegion_0.TabIndex = 89
        Me.txtRegion_0.Tag = "0"
        '
        'lblRegion_0
        '
        Me.lblRegion_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRegion_0.Location = New System.Drawing.Point(167, 28)
        Me.lblRegion_0.Name = "lblRegion_0"
        Me.lblRegion_0.Size = New System.Drawing.Size(154, 16)
        Me.lblRegion_0.TabIndex = 88
        Me.lblRegion_0.Tag = "0"
        Me.lblRegion_0.Text = "区域名称"
        Me.lblRegion_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmRegion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1056, 948)
        Me.Controls.Add(Me.grbRegion_1)
        Me.Controls.Add(Me.grbRegion_0)
        Me.Controls.Add(Me.txtRegion_0)
        Me.Controls.Add(Me.lblRegion_0)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRegion"
        Me.ShowInTaskbar = False
        Me.Text = "区域信息"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grbRegion_1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvRegion_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRegion_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grbRegion_0 As System.Windows.Forms.GroupBox
    Friend WithEvents grbRegion_1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRegion_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblRegion_0 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRegion_2 As System.Windows.Forms.Button
    Friend WithEvents lblRegion_3 As System.Windows.Forms.Label
    Friend WithEvents btnRegion_4 As System.Windows.Forms.Button
    Friend WithEvents btnRegion_5 As System.Windows.Forms.Button
    Friend WithEvents btnRegion_1 As System.Windows.Forms.Button
    Friend WithEvents btnRegion_3 As System.Windows.Forms.Button
    Friend WithEvents btnRegion_0 As System.Windows.Forms.Button
    Friend WithEvents btnRegion_9 As System.Windows.Forms.Button
    Friend WithEvents btnRegion_8 As System.Windows.Forms.Button
    Friend WithEvents dgvRegion_1 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvRegion_0 As System.Windows.Forms.DataGridView
    Friend WithEvents btnRegion_7 As System.Windows.Forms.Button
    Friend WithEvents btnRegion_6 As System.Windows.Forms.Button
    Friend WithEvents lblRegion_2 As System.Windows.Forms.Label
    Friend WithEvents lblRegion_1 As System.Windows.Forms.Label
End Class
