<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrVoiceEnc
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TipHelper = New System.Windows.Forms.ToolTip(Me.components)
        Me.AddButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.GroupGrid = New System.Windows.Forms.DataGridView()
        Me.GroupCountBox = New System.Windows.Forms.NumericUpDown()
        Me.GroupCountLabel = New System.Windows.Forms.Label()
        Me.AutoGenerateButton = New System.Windows.Forms.Button()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.DeleteAllButton = New System.Windows.Forms.Button()
        Me.KeyTextBox = New System.Windows.Forms.TextBox()
        Me.KeyComboBox = New System.Windows.Forms.ComboBox()
        Me.KeyOnlyCheck = New System.Windows.Forms.CheckBox()
        Me.InsertButton = New System.Windows.Forms.Button()
        CType(Me.GroupGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupCountBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TipHelper
        '
        Me.TipHelper.Tag = "0"
        '
        'AddButton
        '
        Me.AddButton.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.AddButton.Location = New System.Drawing.Point(36, 36)
        Me.AddButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(108, 30)
        Me.AddButton.TabIndex = 71
        Me.AddButton.Tag = "0"
        Me.AddButton.Text = "新增"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.DeleteButton.Location = New System.Drawing.Point(284, 36)
        Me.DeleteButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(108, 30)
        Me.DeleteButton.TabIndex = 72
        Me.DeleteButton.Tag = "1"
        Me.DeleteButton.Text = "删除"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'GroupGrid
        '
        Me.GroupGrid.AllowDrop = True
        Me.GroupGrid.AllowUserToResizeColumns = False
        Me.GroupGrid.AllowUserToResizeRows = False
        Me.GroupGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GroupGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GroupGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.GroupGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GroupGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GroupGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GroupGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.GroupGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GroupGrid.EnableHeadersVisualStyles = False
        Me.GroupGrid.Location = New System.Drawing.Point(36, 115)
        Me.GroupGrid.MultiSelect = False
        Me.GroupGrid.Name = "GroupGrid"
        Me.GroupGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GroupGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GroupGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.GroupGrid.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GroupGrid.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GroupGrid.RowTemplate.Height = 23
        Me.GroupGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GroupGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GroupGrid.Size = New System.Drawing.Size(742, 399)
        Me.GroupGrid.TabIndex = 73
        Me.GroupGrid.Tag = "0"
        '
        'GroupCountBox
        '
        Me.GroupCountBox.Location = New System.Drawing.Point(676, 42)
        Me.GroupCountBox.Maximum = New Decimal(New Integer() {16776415, 0, 0, 0})
        Me.GroupCountBox.Name = "GroupCountBox"
        Me.GroupCountBox.Size = New System.Drawing.Size(48, 20)
        Me.GroupCountBox.TabIndex = 231
        Me.GroupCountBox.Tag = "0"
        Me.GroupCountBox.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'GroupCountLabel
        '
        Me.GroupCountLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupCountLabel.Location = New System.Drawing.Point(527, 44)
        Me.GroupCountLabel.Name = "GroupCountLabel"
        Me.GroupCountLabel.Size = New System.Drawing.Size(146, 13)
        Me.GroupCountLabel.TabIndex = 230
        Me.GroupCountLabel.Tag = "0"
        Me.GroupCountLabel.Text = "自动生成的组数"
        Me.GroupCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AutoGenerateButton
        '
        Me.AutoGenerateButton.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.AutoGenerateButton.Location = New System.Drawing.Point(730, 36)
        Me.AutoGenerateButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.AutoGenerateButton.Name = "AutoGenerateButton"
        Me.AutoGenerateButton.Size = New System.Drawing.Size(139, 30)
        Me.AutoGenerateButton.TabIndex = 232
        Me.AutoGenerateButton.Tag = "3"
        Me.AutoGenerateButton.Text = "自动生成"
        Me.AutoGenerateButton.UseVisualStyleBackColor = True
        '
        'HintLabel
        '
        Me.HintLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HintLabel.Location = New System.Drawing.Point(36, 93)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(737, 13)
        Me.HintLabel.TabIndex = 233
        Me.HintLabel.Tag = "1"
        Me.HintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DeleteAllButton
        '
        Me.DeleteAllButton.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.DeleteAllButton.Location = New System.Drawing.Point(408, 36)
        Me.DeleteAllButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DeleteAllButton.Name = "DeleteAllButton"
        Me.DeleteAllButton.Size = New System.Drawing.Size(108, 30)
        Me.DeleteAllButton.TabIndex = 234
        Me.DeleteAllButton.Tag = "2"
        Me.DeleteAllButton.Text = "全部删除"
        Me.DeleteAllButton.UseVisualStyleBackColor = True
        '
        'KeyTextBox
        '
        Me.KeyTextBox.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.KeyTextBox.Location = New System.Drawing.Point(780, 208)
        Me.KeyTextBox.Name = "KeyTextBox"
        Me.KeyTextBox.Size = New System.Drawing.Size(300, 26)
        Me.KeyTextBox.TabIndex = 80
        Me.KeyTextBox.Tag = "1000"
        Me.KeyTextBox.Visible = False
        '
        'KeyComboBox
        '
        Me.KeyComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.KeyComboBox.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.KeyComboBox.Location = New System.Drawing.Point(780, 263)
        Me.KeyComboBox.Name = "KeyComboBox"
        Me.KeyComboBox.Size = New System.Drawing.Size(200, 24)
        Me.KeyComboBox.TabIndex = 81
        Me.KeyComboBox.Tag = "1000"
        Me.KeyComboBox.Visible = False
        '
        'KeyOnlyCheck
        '
        Me.KeyOnlyCheck.Checked = True
        Me.KeyOnlyCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KeyOnlyCheck.Location = New System.Drawing.Point(878, 44)
        Me.KeyOnlyCheck.Name = "KeyOnlyCheck"
        Me.KeyOnlyCheck.Size = New System.Drawing.Size(171, 17)
        Me.KeyOnlyCheck.TabIndex = 235
        Me.KeyOnlyCheck.Tag = "0"
        Me.KeyOnlyCheck.Text = "仅生成秘钥"
        Me.KeyOnlyCheck.UseVisualStyleBackColor = True
        '
        'InsertButton
        '
        Me.InsertButton.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.InsertButton.Location = New System.Drawing.Point(160, 36)
        Me.InsertButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.InsertButton.Name = "InsertButton"
        Me.InsertButton.Size = New System.Drawing.Size(108, 30)
        Me.InsertButton.TabIndex = 236
        Me.InsertButton.Tag = "4"
        Me.InsertButton.Text = "插入"
        Me.InsertButton.UseVisualStyleBackColor = True
        '
        'frmDmrVoiceEnc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1127, 585)
        Me.Controls.Add(Me.InsertButton)
        Me.Controls.Add(Me.KeyOnlyCheck)
        Me.Controls.Add(Me.KeyTextBox)
        Me.Controls.Add(Me.KeyComboBox)
        Me.Controls.Add(Me.DeleteAllButton)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.AutoGenerateButton)
        Me.Controls.Add(Me.GroupCountBox)
        Me.Controls.Add(Me.GroupCountLabel)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.GroupGrid)
        Me.Name = "frmDmrVoiceEnc"
        Me.ShowInTaskbar = False
        Me.Text = "frmDmrVoiceEnc"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GroupGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupCountBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TipHelper As System.Windows.Forms.ToolTip
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents GroupGrid As System.Windows.Forms.DataGridView
    Friend WithEvents GroupCountBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupCountLabel As System.Windows.Forms.Label
    Friend WithEvents AutoGenerateButton As System.Windows.Forms.Button
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents DeleteAllButton As System.Windows.Forms.Button
    Friend WithEvents KeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KeyComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents KeyOnlyCheck As System.Windows.Forms.CheckBox
    Friend WithEvents InsertButton As System.Windows.Forms.Button
End Class
