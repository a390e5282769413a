<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrChannel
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
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDmrChannel_0000 = New System.Windows.Forms.Button()
        Me.btnDmrChannel_0001 = New System.Windows.Forms.Button()
        Me.btnDmrChannel_0002 = New System.Windows.Forms.Button()
        Me.btnDmrChannel_0003 = New System.Windows.Forms.Button()
        Me.btnDmrChannel_0004 = New System.Windows.Forms.Button()
        Me.nudDmrChannel_0000 = New System.Windows.Forms.NumericUpDown()
        Me.lblDmrChannel_0002 = New System.Windows.Forms.Label()
        Me.lblDmrChannel_0001 = New System.Windows.Forms.Label()
        Me.lblDmrChannel_0000 = New System.Windows.Forms.Label()
        Me.dgvDmrChannel_0000 = New System.Windows.Forms.DataGridView()
        Me.dgvDmrChannel_0001 = New System.Windows.Forms.DataGridView()
        Me.txtDmrChannel_1000 = New System.Windows.Forms.TextBox()
        Me.cboDmrChannel_1000 = New System.Windows.Forms.ComboBox()
        Me.lblDmrChannel_1000 = New System.Windows.Forms.Label()
        Me.lblDmrChannel_0003 = New System.Windows.Forms.Label()
        Me.cboDmrChannel_3000 = New System.Windows.Forms.ComboBox()
        Me.cboDmrChannel_2000 = New System.Windows.Forms.ComboBox()
        Me.lblDmrChannel_0004 = New System.Windows.Forms.Label()
        Me.cboDmrChannel_4000 = New System.Windows.Forms.ComboBox()
        CType(Me.nudDmrChannel_0000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDmrChannel_0000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDmrChannel_0001, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDmrChannel_0000
        '
        Me.btnDmrChannel_0000.Location = New System.Drawing.Point(679, 36)
        Me.btnDmrChannel_0000.Name = "btnDmrChannel_0000"
        Me.btnDmrChannel_0000.Size = New System.Drawing.Size(70, 26)
        Me.btnDmrChannel_0000.TabIndex = 0
        Me.btnDmrChannel_0000.Tag = "0"
        Me.btnDmrChannel_0000.Text = "新增"
        Me.btnDmrChannel_0000.UseVisualStyleBackColor = True
        '
        'btnDmrChannel_0001
        '
        Me.btnDmrChannel_0001.Location = New System.Drawing.Point(757, 36)
        Me.btnDmrChannel_0001.Name = "btnDmrChannel_0001"
        Me.btnDmrChannel_0001.Size = New System.Drawing.Size(70, 26)
        Me.btnDmrChannel_0001.TabIndex = 1
        Me.btnDmrChannel_0001.Tag = "1"
        Me.btnDmrChannel_0001.Text = "删除"
        Me.btnDmrChannel_0001.UseVisualStyleBackColor = True
        '
        'btnDmrChannel_0002
        '
        Me.btnDmrChannel_0002.Location = New System.Drawing.Point(835, 36)
        Me.btnDmrChannel_0002.Name = "btnDmrChannel_0002"
        Me.btnDmrChannel_0002.Size = New System.Drawing.Size(80, 26)
        Me.btnDmrChannel_0002.TabIndex = 2
        Me.btnDmrChannel_0002.Tag = "2"
        Me.btnDmrChannel_0002.Text = "全部删除"
        Me.btnDmrChannel_0002.UseVisualStyleBackColor = True
        '
        'btnDmrChannel_0003
        '
        Me.btnDmrChannel_0003.Location = New System.Drawing.Point(1046, 36)
        Me.btnDmrChannel_0003.Name = "btnDmrChannel_0003"
        Me.btnDmrChannel_0003.Size = New System.Drawing.Size(80, 26)
        Me.btnDmrChannel_0003.TabIndex = 22
        Me.btnDmrChannel_0003.Tag = "3"
        Me.btnDmrChannel_0003.UseVisualStyleBackColor = True
        '
        'btnDmrChannel_0004
        '
        Me.btnDmrChannel_0004.Location = New System.Drawing.Point(1134, 36)
        Me.btnDmrChannel_0004.Name = "btnDmrChannel_0004"
        Me.btnDmrChannel_0004.Size = New System.Drawing.Size(80, 26)
        Me.btnDmrChannel_0004.TabIndex = 23
        Me.btnDmrChannel_0004.Tag = "4"
        Me.btnDmrChannel_0004.UseVisualStyleBackColor = True
        '
        'nudDmrChannel_0000
        '
        Me.nudDmrChannel_0000.Location = New System.Drawing.Point(614, 38)
        Me.nudDmrChannel_0000.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.nudDmrChannel_0000.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDmrChannel_0000.Name = "nudDmrChannel_0000"
        Me.nudDmrChannel_0000.Size = New System.Drawing.Size(60, 20)
        Me.nudDmrChannel_0000.TabIndex = 8
        Me.nudDmrChannel_0000.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudDmrChannel_0000.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDmrChannel_0002
        '
        Me.lblDmrChannel_0002.AutoSize = True
        Me.lblDmrChannel_0002.Location = New System.Drawing.Point(530, 41)
        Me.lblDmrChannel_0002.Name = "lblDmrChannel_0002"
        Me.lblDmrChannel_0002.Size = New System.Drawing.Size(79, 13)
        Me.lblDmrChannel_0002.TabIndex = 7
        Me.lblDmrChannel_0002.Text = "新增的信道数"
        Me.lblDmrChannel_0002.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDmrChannel_0001
        '
        Me.lblDmrChannel_0001.AutoSize = True
        Me.lblDmrChannel_0001.Location = New System.Drawing.Point(814, 38)
        Me.lblDmrChannel_0001.Name = "lblDmrChannel_0001"
        Me.lblDmrChannel_0001.Size = New System.Drawing.Size(0, 13)
        Me.lblDmrChannel_0001.TabIndex = 5
        '
        'lblDmrChannel_0000
        '
        Me.lblDmrChannel_0000.AutoSize = True
        Me.lblDmrChannel_0000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblDmrChannel_0000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrChannel_0000.Location = New System.Drawing.Point(411, 41)
        Me.lblDmrChannel_0000.Name = "lblDmrChannel_0000"
        Me.lblDmrChannel_0000.Size = New System.Drawing.Size(63, 13)
        Me.lblDmrChannel_0000.TabIndex = 6
        Me.lblDmrChannel_0000.Text = "信道   0 / 0"
        Me.lblDmrChannel_0000.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvDmrChannel_0000
        '
        Me.dgvDmrChannel_0000.AllowUserToAddRows = False
        Me.dgvDmrChannel_0000.AllowUserToDeleteRows = False
        Me.dgvDmrChannel_0000.AllowUserToResizeRows = False
        Me.dgvDmrChannel_0000.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDmrChannel_0000.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDmrChannel_0000.EnableHeadersVisualStyles = False
        Me.dgvDmrChannel_0000.Location = New System.Drawing.Point(481, 115)
        Me.dgvDmrChannel_0000.MultiSelect = False
        Me.dgvDmrChannel_0000.Name = "dgvDmrChannel_0000"
        Me.dgvDmrChannel_0000.RowHeadersWidth = 64
        Me.dgvDmrChannel_0000.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDmrChannel_0000.Size = New System.Drawing.Size(470, 520)
        Me.dgvDmrChannel_0000.TabIndex = 5
        '
        'dgvDmrChannel_0001
        '
        Me.dgvDmrChannel_0001.AllowUserToAddRows = False
        Me.dgvDmrChannel_0001.AllowUserToDeleteRows = False
        Me.dgvDmrChannel_0001.AllowUserToResizeRows = False
        Me.dgvDmrChannel_0001.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDmrChannel_0001.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDmrChannel_0001.EnableHeadersVisualStyles = False
        Me.dgvDmrChannel_0001.Location = New System.Drawing.Point(36, 115)
        Me.dgvDmrChannel_0001.MultiSelect = False
        Me.dgvDmrChannel_0001.Name = "dgvDmrChannel_0001"
        Me.dgvDmrChannel_0001.RowHeadersWidth = 52
        Me.dgvDmrChannel_0001.RowTemplate.Height = 24
        Me.dgvDmrChannel_0001.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDmrChannel_0001.Size = New System.Drawing.Size(420, 303)
        Me.dgvDmrChannel_0001.TabIndex = 6
        '
        'txtDmrChannel_1000
        '
        Me.txtDmrChannel_1000.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtDmrChannel_1000.Location = New System.Drawing.Point(975, 161)
        Me.txtDmrChannel_1000.Name = "txtDmrChannel_1000"
        Me.txtDmrChannel_1000.Size = New System.Drawing.Size(200, 26)
        Me.txtDmrChannel_1000.TabIndex = 8
        Me.txtDmrChannel_1000.Visible = False
        '
        'cboDmrChannel_1000
        '
        Me.cboDmrChannel_1000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrChannel_1000.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboDmrChannel_1000.Location = New System.Drawing.Point(975, 203)
        Me.cboDmrChannel_1000.Name = "cboDmrChannel_1000"
        Me.cboDmrChannel_1000.Size = New System.Drawing.Size(200, 24)
        Me.cboDmrChannel_1000.TabIndex = 9
        Me.cboDmrChannel_1000.Visible = False
        '
        'lblDmrChannel_1000
        '
        Me.lblDmrChannel_1000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDmrChannel_1000.Location = New System.Drawing.Point(36, 93)
        Me.lblDmrChannel_1000.Name = "lblDmrChannel_1000"
        Me.lblDmrChannel_1000.Size = New System.Drawing.Size(737, 13)
        Me.lblDmrChannel_1000.TabIndex = 241
        Me.lblDmrChannel_1000.Tag = "1000"
        Me.lblDmrChannel_1000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDmrChannel_0003
        '
        Me.lblDmrChannel_0003.AutoSize = True
        Me.lblDmrChannel_0003.Location = New System.Drawing.Point(218, 41)
        Me.lblDmrChannel_0003.Name = "lblDmrChannel_0003"
        Me.lblDmrChannel_0003.Size = New System.Drawing.Size(55, 13)
        Me.lblDmrChannel_0003.TabIndex = 10
        Me.lblDmrChannel_0003.Text = "选择信道"
        Me.lblDmrChannel_0003.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrChannel_3000
        '
        Me.cboDmrChannel_3000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrChannel_3000.Location = New System.Drawing.Point(277, 38)
        Me.cboDmrChannel_3000.Name = "cboDmrChannel_3000"
        Me.cboDmrChannel_3000.Size = New System.Drawing.Size(128, 21)
        Me.cboDmrChannel_3000.TabIndex = 11
        '
        'cboDmrChannel_2000
        '
        Me.cboDmrChannel_2000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrChannel_2000.Location = New System.Drawing.Point(936, 40)
        Me.cboDmrChannel_2000.Name = "cboDmrChannel_2000"
        Me.cboDmrChannel_2000.Size = New System.Drawing.Size(102, 21)
        Me.cboDmrChannel_2000.TabIndex = 4
        '
        'lblDmrChannel_0004
        '
        Me.lblDmrChannel_0004.AutoSize = True
        Me.lblDmrChannel_0004.Location = New System.Drawing.Point(39, 40)
        Me.lblDmrChannel_0004.Name = "lblDmrChannel_0004"
        Me.lblDmrChannel_0004.Size = New System.Drawing.Size(55, 13)
        Me.lblDmrChannel_0004.TabIndex = 20
        Me.lblDmrChannel_0004.Text = "编辑对象"
        Me.lblDmrChannel_0004.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDmrChannel_4000
        '
        Me.cboDmrChannel_4000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrChannel_4000.Location = New System.Drawing.Point(100, 37)
        Me.cboDmrChannel_4000.Name = "cboDmrChannel_4000"
        Me.cboDmrChannel_4000.Size = New System.Drawing.Size(96, 21)
        Me.cboDmrChannel_4000.TabIndex = 21
        '
        'frmDmrChannel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1660, 678)
        Me.Controls.Add(Me.cboDmrChannel_4000)
        Me.Controls.Add(Me.lblDmrChannel_0004)
        Me.Controls.Add(Me.cboDmrChannel_2000)
        Me.Controls.Add(Me.cboDmrChannel_3000)
        Me.Controls.Add(Me.lblDmrChannel_0003)
        Me.Controls.Add(Me.lblDmrChannel_1000)
        Me.Controls.Add(Me.cboDmrChannel_1000)
        Me.Controls.Add(Me.txtDmrChannel_1000)
        Me.Controls.Add(Me.dgvDmrChannel_0001)
        Me.Controls.Add(Me.dgvDmrChannel_0000)
        Me.Controls.Add(Me.lblDmrChannel_0000)
        Me.Controls.Add(Me.lblDmrChannel_0001)
        Me.Controls.Add(Me.nudDmrChannel_0000)
        Me.Controls.Add(Me.lblDmrChannel_0002)
        Me.Controls.Add(Me.btnDmrChannel_0002)
        Me.Controls.Add(Me.btnDmrChannel_0001)
        Me.Controls.Add(Me.btnDmrChannel_0000)
        Me.Controls.Add(Me.btnDmrChannel_0003)
        Me.Controls.Add(Me.btnDmrChannel_0004)
        Me.Name = "frmDmrChannel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmDmrChannel"
        CType(Me.nudDmrChannel_0000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDmrChannel_0000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDmrChannel_0001, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnDmrChannel_0000 As System.Windows.Forms.Button
    Friend WithEvents btnDmrChannel_0001 As System.Windows.Forms.Button
    Friend WithEvents btnDmrChannel_0002 As System.Windows.Forms.Button
    Friend WithEvents btnDmrChannel_0003 As System.Windows.Forms.Button
    Friend WithEvents btnDmrChannel_0004 As System.Windows.Forms.Button
    Friend WithEvents lblDmrChannel_0002 As System.Windows.Forms.Label
    Friend WithEvents nudDmrChannel_0000 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDmrChannel_0001 As System.Windows.Forms.Label
    Friend WithEvents lblDmrChannel_0000 As System.Windows.Forms.Label
    Friend WithEvents dgvDmrChannel_0000 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvDmrChannel_0001 As System.Windows.Forms.DataGridView
    Friend WithEvents txtDmrChannel_1000 As System.Windows.Forms.TextBox
    Friend WithEvents cboDmrChannel_1000 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrChannel_1000 As System.Windows.Forms.Label
    Friend WithEvents lblDmrChannel_0003 As System.Windows.Forms.Label
    Friend WithEvents cboDmrChannel_3000 As System.Windows.Forms.ComboBox
    Friend WithEvents cboDmrChannel_2000 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrChannel_0004 As System.Windows.Forms.Label
    Friend WithEvents cboDmrChannel_4000 As System.Windows.Forms.ComboBox
    Friend WithEvents cmsDmrCh As System.Windows.Forms.ContextMenuStrip
End Class
