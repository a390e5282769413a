<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DmrMessageForm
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.HelpTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.MessageGrid = New System.Windows.Forms.DataGridView()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.InputBox = New System.Windows.Forms.TextBox()
        Me.DeleteAllButton = New System.Windows.Forms.Button()
        Me.InsertButton = New System.Windows.Forms.Button()
        CType(Me.MessageGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HelpTip
        '
        Me.HelpTip.Tag = "0"
        '
        'DeleteButton
        '
        Me.DeleteButton.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.DeleteButton.Location = New System.Drawing.Point(296, 36)
        Me.DeleteButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(108, 30)
        Me.DeleteButton.TabIndex = 69
        Me.DeleteButton.Tag = "0"
        Me.DeleteButton.Text = "Delete"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'AddButton
        '
        Me.AddButton.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.AddButton.Location = New System.Drawing.Point(36, 36)
        Me.AddButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(108, 30)
        Me.AddButton.TabIndex = 68
        Me.AddButton.Tag = "1"
        Me.AddButton.Text = "Add"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'MessageGrid
        '
        Me.MessageGrid.AllowDrop = True
        Me.MessageGrid.AllowUserToResizeColumns = False
        Me.MessageGrid.AllowUserToResizeRows = False
        Me.MessageGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.MessageGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MessageGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.MessageGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MessageGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.MessageGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MessageGrid.DefaultCellStyle = DataGridViewCellStyle10
        Me.MessageGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.MessageGrid.EnableHeadersVisualStyles = False
        Me.MessageGrid.Location = New System.Drawing.Point(36, 115)
        Me.MessageGrid.MultiSelect = False
        Me.MessageGrid.Name = "MessageGrid"
        Me.MessageGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MessageGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.MessageGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.MessageGrid.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.MessageGrid.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MessageGrid.RowTemplate.Height = 23
        Me.MessageGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MessageGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.MessageGrid.Size = New System.Drawing.Size(372, 194)
        Me.MessageGrid.TabIndex = 70
        Me.MessageGrid.Tag = "0"
        '
        'TitleLabel
        '
        Me.TitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TitleLabel.Location = New System.Drawing.Point(36, 93)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(737, 13)
        Me.TitleLabel.TabIndex = 234
        Me.TitleLabel.Tag = "0"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'InputBox
        '
        Me.InputBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.InputBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.InputBox.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.InputBox.Location = New System.Drawing.Point(426, 131)
        Me.InputBox.Multiline = True
        Me.InputBox.Name = "InputBox"
        Me.InputBox.Size = New System.Drawing.Size(300, 26)
        Me.InputBox.TabIndex = 71
        Me.InputBox.Tag = "1000"
        Me.InputBox.Visible = False
        Me.InputBox.WordWrap = False
        '
        'DeleteAllButton
        '
        Me.DeleteAllButton.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.DeleteAllButton.Location = New System.Drawing.Point(426, 36)
        Me.DeleteAllButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DeleteAllButton.Name = "DeleteAllButton"
        Me.DeleteAllButton.Size = New System.Drawing.Size(108, 30)
        Me.DeleteAllButton.TabIndex = 235
        Me.DeleteAllButton.Tag = "2"
        Me.DeleteAllButton.Text = "Delete All"
        Me.DeleteAllButton.UseVisualStyleBackColor = True
        '
        'InsertButton
        '
        Me.InsertButton.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.InsertButton.Location = New System.Drawing.Point(166, 36)
        Me.InsertButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.InsertButton.Name = "InsertButton"
        Me.InsertButton.Size = New System.Drawing.Size(108, 30)
        Me.InsertButton.TabIndex = 236
        Me.InsertButton.Tag = "3"
        Me.InsertButton.Text = "Insert"
        Me.InsertButton.UseVisualStyleBackColor = True
        '
        'DmrMessageForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(832, 499)
        Me.Controls.Add(Me.InsertButton)
        Me.Controls.Add(Me.DeleteAllButton)
        Me.Controls.Add(Me.InputBox)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.MessageGrid)
        Me.Name = "DmrMessageForm"
        Me.ShowInTaskbar = False
        Me.Text = "DmrMessageForm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.MessageGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpTip As System.Windows.Forms.ToolTip
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents DeleteAllButton As System.Windows.Forms.Button
    Friend WithEvents MessageGrid As System.Windows.Forms.DataGridView
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents InputBox As System.Windows.Forms.TextBox
    Friend WithEvents InsertButton As System.Windows.Forms.Button
End Class
