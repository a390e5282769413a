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
        Me.AddButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.DeleteAllButton = New System.Windows.Forms.Button()
        Me.ChannelCountUpDown = New System.Windows.Forms.NumericUpDown()
        Me.AddCountLabel = New System.Windows.Forms.Label()
        Me.SpacerLabel = New System.Windows.Forms.Label()
        Me.ChannelStatusLabel = New System.Windows.Forms.Label()
        Me.ChannelGrid = New System.Windows.Forms.DataGridView()
        Me.ParameterGrid = New System.Windows.Forms.DataGridView()
        Me.EditTextBox = New System.Windows.Forms.TextBox()
        Me.EditComboBox = New System.Windows.Forms.ComboBox()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.ChannelSelectLabel = New System.Windows.Forms.Label()
        Me.ChannelComboBox = New System.Windows.Forms.ComboBox()
        Me.ZoneComboBox = New System.Windows.Forms.ComboBox()
        Me.ObjectLabel = New System.Windows.Forms.Label()
        Me.ObjectComboBox = New System.Windows.Forms.ComboBox()
        CType(Me.ChannelCountUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChannelGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParameterGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(679, 36)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(70, 26)
        Me.AddButton.TabIndex = 0
        Me.AddButton.Tag = "0"
        Me.AddButton.Text = "新增"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(757, 36)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(70, 26)
        Me.DeleteButton.TabIndex = 1
        Me.DeleteButton.Tag = "1"
        Me.DeleteButton.Text = "删除"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'DeleteAllButton
        '
        Me.DeleteAllButton.Location = New System.Drawing.Point(835, 36)
        Me.DeleteAllButton.Name = "DeleteAllButton"
        Me.DeleteAllButton.Size = New System.Drawing.Size(80, 26)
        Me.DeleteAllButton.TabIndex = 2
        Me.DeleteAllButton.Tag = "2"
        Me.DeleteAllButton.Text = "全部删除"
        Me.DeleteAllButton.UseVisualStyleBackColor = True
        '
        'ChannelCountUpDown
        '
        Me.ChannelCountUpDown.Location = New System.Drawing.Point(614, 38)
        Me.ChannelCountUpDown.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.ChannelCountUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ChannelCountUpDown.Name = "ChannelCountUpDown"
        Me.ChannelCountUpDown.Size = New System.Drawing.Size(60, 20)
        Me.ChannelCountUpDown.TabIndex = 8
        Me.ChannelCountUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ChannelCountUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AddCountLabel
        '
        Me.AddCountLabel.AutoSize = True
        Me.AddCountLabel.Location = New System.Drawing.Point(530, 41)
        Me.AddCountLabel.Name = "AddCountLabel"
        Me.AddCountLabel.Size = New System.Drawing.Size(79, 13)
        Me.AddCountLabel.TabIndex = 7
        Me.AddCountLabel.Text = "新增的信道数"
        Me.AddCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SpacerLabel
        '
        Me.SpacerLabel.AutoSize = True
        Me.SpacerLabel.Location = New System.Drawing.Point(814, 38)
        Me.SpacerLabel.Name = "SpacerLabel"
        Me.SpacerLabel.Size = New System.Drawing.Size(0, 13)
        Me.SpacerLabel.TabIndex = 5
        '
        'ChannelStatusLabel
        '
        Me.ChannelStatusLabel.AutoSize = True
        Me.ChannelStatusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ChannelStatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChannelStatusLabel.Location = New System.Drawing.Point(411, 41)
        Me.ChannelStatusLabel.Name = "ChannelStatusLabel"
        Me.ChannelStatusLabel.Size = New System.Drawing.Size(63, 13)
        Me.ChannelStatusLabel.TabIndex = 6
        Me.ChannelStatusLabel.Text = "信道   0 / 0"
        Me.ChannelStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChannelGrid
        '
        Me.ChannelGrid.AllowUserToAddRows = False
        Me.ChannelGrid.AllowUserToDeleteRows = False
        Me.ChannelGrid.AllowUserToResizeRows = False
        Me.ChannelGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ChannelGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ChannelGrid.EnableHeadersVisualStyles = False
        Me.ChannelGrid.Location = New System.Drawing.Point(481, 115)
        Me.ChannelGrid.MultiSelect = False
        Me.ChannelGrid.Name = "ChannelGrid"
        Me.ChannelGrid.RowHeadersWidth = 64
        Me.ChannelGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ChannelGrid.Size = New System.Drawing.Size(470, 520)
        Me.ChannelGrid.TabIndex = 5
        '
        'ParameterGrid
        '
        Me.ParameterGrid.AllowUserToAddRows = False
        Me.ParameterGrid.AllowUserToDeleteRows = False
        Me.ParameterGrid.AllowUserToResizeRows = False
        Me.ParameterGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ParameterGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ParameterGrid.EnableHeadersVisualStyles = False
        Me.ParameterGrid.Location = New System.Drawing.Point(36, 115)
        Me.ParameterGrid.MultiSelect = False
        Me.ParameterGrid.Name = "ParameterGrid"
        Me.ParameterGrid.RowHeadersWidth = 52
        Me.ParameterGrid.RowTemplate.Height = 24
        Me.ParameterGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ParameterGrid.Size = New System.Drawing.Size(420, 303)
        Me.ParameterGrid.TabIndex = 6
        '
        'EditTextBox
        '
        Me.EditTextBox.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.EditTextBox.Location = New System.Drawing.Point(975, 161)
        Me.EditTextBox.Name = "EditTextBox"
        Me.EditTextBox.Size = New System.Drawing.Size(200, 26)
        Me.EditTextBox.TabIndex = 8
        Me.EditTextBox.Visible = False
        '
        'EditComboBox
        '
        Me.EditComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EditComboBox.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.EditComboBox.Location = New System.Drawing.Point(975, 203)
        Me.EditComboBox.Name = "EditComboBox"
        Me.EditComboBox.Size = New System.Drawing.Size(200, 24)
        Me.EditComboBox.TabIndex = 9
        Me.EditComboBox.Visible = False
        '
        'HeaderLabel
        '
        Me.HeaderLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeaderLabel.Location = New System.Drawing.Point(36, 93)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(737, 13)
        Me.HeaderLabel.TabIndex = 241
        Me.HeaderLabel.Tag = "1000"
        Me.HeaderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChannelSelectLabel
        '
        Me.ChannelSelectLabel.AutoSize = True
        Me.ChannelSelectLabel.Location = New System.Drawing.Point(218, 41)
        Me.ChannelSelectLabel.Name = "ChannelSelectLabel"
        Me.ChannelSelectLabel.Size = New System.Drawing.Size(55, 13)
        Me.ChannelSelectLabel.TabIndex = 10
        Me.ChannelSelectLabel.Text = "选择信道"
        Me.ChannelSelectLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChannelComboBox
        '
        Me.ChannelComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChannelComboBox.Location = New System.Drawing.Point(277, 38)
        Me.ChannelComboBox.Name = "ChannelComboBox"
        Me.ChannelComboBox.Size = New System.Drawing.Size(128, 21)
        Me.ChannelComboBox.TabIndex = 11
        '
        'ZoneComboBox
        '
        Me.ZoneComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZoneComboBox.Location = New System.Drawing.Point(936, 40)
        Me.ZoneComboBox.Name = "ZoneComboBox"
        Me.ZoneComboBox.Size = New System.Drawing.Size(102, 21)
        Me.ZoneComboBox.TabIndex = 4
        '
        'ObjectLabel
        '
        Me.ObjectLabel.AutoSize = True
        Me.ObjectLabel.Location = New System.Drawing.Point(39, 40)
        Me.ObjectLabel.Name = "ObjectLabel"
        Me.ObjectLabel.Size = New System.Drawing.Size(55, 13)
        Me.ObjectLabel.TabIndex = 20
        Me.ObjectLabel.Text = "编辑对象"
        Me.ObjectLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ObjectComboBox
        '
        Me.ObjectComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ObjectComboBox.Location = New System.Drawing.Point(100, 37)
        Me.ObjectComboBox.Name = "ObjectComboBox"
        Me.ObjectComboBox.Size = New System.Drawing.Size(96, 21)
        Me.ObjectComboBox.TabIndex = 21
        '
        'frmDmrChannel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1660, 678)
        Me.Controls.Add(Me.ObjectComboBox)
        Me.Controls.Add(Me.ObjectLabel)
        Me.Controls.Add(Me.ZoneComboBox)
        Me.Controls.Add(Me.ChannelComboBox)
        Me.Controls.Add(Me.ChannelSelectLabel)
        Me.Controls.Add(Me.HeaderLabel)
        Me.Controls.Add(Me.EditComboBox)
        Me.Controls.Add(Me.EditTextBox)
        Me.Controls.Add(Me.ParameterGrid)
        Me.Controls.Add(Me.ChannelGrid)
        Me.Controls.Add(Me.ChannelStatusLabel)
        Me.Controls.Add(Me.SpacerLabel)
        Me.Controls.Add(Me.ChannelCountUpDown)
        Me.Controls.Add(Me.AddCountLabel)
        Me.Controls.Add(Me.DeleteAllButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.AddButton)
        Me.Name = "frmDmrChannel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmDmrChannel"
        CType(Me.ChannelCountUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChannelGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParameterGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents DeleteAllButton As System.Windows.Forms.Button
    Friend WithEvents AddCountLabel As System.Windows.Forms.Label
    Friend WithEvents ChannelCountUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents SpacerLabel As System.Windows.Forms.Label
    Friend WithEvents ChannelStatusLabel As System.Windows.Forms.Label
    Friend WithEvents ChannelGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ParameterGrid As System.Windows.Forms.DataGridView
    Friend WithEvents EditTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EditComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents ChannelSelectLabel As System.Windows.Forms.Label
    Friend WithEvents ChannelComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ZoneComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ObjectLabel As System.Windows.Forms.Label
    Friend WithEvents ObjectComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ChannelContextMenu As System.Windows.Forms.ContextMenuStrip
End Class
