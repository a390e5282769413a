<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrDigContacts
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
        Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.DeleteAllButton = New System.Windows.Forms.Button()
        Me.InsertButton = New System.Windows.Forms.Button()
        Me.ContactsGrid = New System.Windows.Forms.DataGridView()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.ContactIdComboBox = New System.Windows.Forms.ComboBox()
        Me.ContactIdTextBox = New System.Windows.Forms.TextBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        CType(Me.ContactsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HelpToolTip
        '
        Me.HelpToolTip.Tag = "0"
        '
        'DeleteAllButton
        '
        Me.DeleteAllButton.Location = New System.Drawing.Point(519, 36)
        Me.DeleteAllButton.Name = "DeleteAllButton"
        Me.DeleteAllButton.Size = New System.Drawing.Size(90, 30)
        Me.DeleteAllButton.TabIndex = 95
        Me.DeleteAllButton.Tag = "2"
        Me.DeleteAllButton.Text = "全部删除"
        Me.DeleteAllButton.UseVisualStyleBackColor = True
        '
        'InsertButton
        '
        Me.InsertButton.Location = New System.Drawing.Point(197, 36)
        Me.InsertButton.Name = "InsertButton"
        Me.InsertButton.Size = New System.Drawing.Size(90, 30)
        Me.InsertButton.TabIndex = 96
        Me.InsertButton.Tag = "3"
        Me.InsertButton.Text = "插入"
        Me.InsertButton.UseVisualStyleBackColor = True
        '
        'ContactsGrid
        '
        Me.ContactsGrid.AllowDrop = True
        Me.ContactsGrid.AllowUserToResizeColumns = False
        Me.ContactsGrid.AllowUserToResizeRows = False
        Me.ContactsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ContactsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.ContactsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ContactsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.ContactsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ContactsGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.ContactsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ContactsGrid.EnableHeadersVisualStyles = False
        Me.ContactsGrid.Location = New System.Drawing.Point(36, 115)
        Me.ContactsGrid.MultiSelect = False
        Me.ContactsGrid.Name = "ContactsGrid"
        Me.ContactsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ContactsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.ContactsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.ContactsGrid.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.ContactsGrid.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ContactsGrid.RowTemplate.Height = 23
        Me.ContactsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ContactsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.ContactsGrid.Size = New System.Drawing.Size(628, 428)
        Me.ContactsGrid.TabIndex = 92
        Me.ContactsGrid.Tag = "0"
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(358, 36)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(90, 30)
        Me.DeleteButton.TabIndex = 94
        Me.DeleteButton.Tag = "1"
        Me.DeleteButton.Text = "删除"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(36, 36)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(90, 30)
        Me.AddButton.TabIndex = 93
        Me.AddButton.Tag = "0"
        Me.AddButton.Text = "增加"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'ContactIdComboBox
        '
        Me.ContactIdComboBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ContactIdComboBox.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ContactIdComboBox.FormattingEnabled = True
        Me.ContactIdComboBox.ItemHeight = 21
        Me.ContactIdComboBox.Items.AddRange(New Object() {"000", "001", "002"})
        Me.ContactIdComboBox.Location = New System.Drawing.Point(1130, 69)
        Me.ContactIdComboBox.MaxDropDownItems = 25
        Me.ContactIdComboBox.Name = "ContactIdComboBox"
        Me.ContactIdComboBox.Size = New System.Drawing.Size(166, 29)
        Me.ContactIdComboBox.TabIndex = 159
        Me.ContactIdComboBox.Tag = "1000"
        Me.ContactIdComboBox.Visible = False
        '
        'ContactIdTextBox
        '
        Me.ContactIdTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ContactIdTextBox.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ContactIdTextBox.Location = New System.Drawing.Point(1130, 123)
        Me.ContactIdTextBox.Name = "ContactIdTextBox"
        Me.ContactIdTextBox.Size = New System.Drawing.Size(166, 26)
        Me.ContactIdTextBox.TabIndex = 169
        Me.ContactIdTextBox.Tag = "1000"
        Me.ContactIdTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ContactIdTextBox.Visible = False
        '
        'StatusLabel
        '
        Me.StatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StatusLabel.Location = New System.Drawing.Point(36, 93)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(737, 13)
        Me.StatusLabel.TabIndex = 234
        Me.StatusLabel.Tag = "1000"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmDmrDigContacts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1719, 794)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.ContactIdTextBox)
        Me.Controls.Add(Me.ContactIdComboBox)
        Me.Controls.Add(Me.DeleteAllButton)
        Me.Controls.Add(Me.InsertButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.ContactsGrid)
        Me.Name = "frmDmrDigContacts"
        Me.ShowInTaskbar = False
        Me.Text = "frmDmrDigContacts"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ContactsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents DeleteAllButton As System.Windows.Forms.Button
    Friend WithEvents InsertButton As System.Windows.Forms.Button
    Friend WithEvents ContactsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents ContactIdComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ContactIdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
End Class
