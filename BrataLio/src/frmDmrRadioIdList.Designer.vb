<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrRadioIdList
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
        Me.lblRadioIdList_1000 = New System.Windows.Forms.Label()
        Me.btnRadioIdList_0003 = New System.Windows.Forms.Button()
        Me.btnRadioIdList_0001 = New System.Windows.Forms.Button()
        Me.btnRadioIdList_0002 = New System.Windows.Forms.Button()
        Me.btnRadioIdList_0000 = New System.Windows.Forms.Button()
        Me.dgvRadioIdList_0000 = New System.Windows.Forms.DataGridView()
        Me.txtRadioIdList_1000 = New System.Windows.Forms.TextBox()
        CType(Me.dgvRadioIdList_0000, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRadioIdList_1000
        '
        Me.lblRadioIdList_1000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRadioIdList_1000.Location = New System.Drawing.Point(36, 93)
        Me.lblRadioIdList_1000.Name = "lblRadioIdList_1000"
        Me.lblRadioIdList_1000.Size = New System.Drawing.Size(737, 13)
        Me.lblRadioIdList_1000.TabIndex = 240
        Me.lblRadioIdList_1000.Tag = "1000"
        Me.lblRadioIdList_1000.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRadioIdList_0003
        '
        Me.btnRadioIdList_0003.Location = New System.Drawing.Point(519, 36)
        Me.btnRadioIdList_0003.Name = "btnRadioIdList_0003"
        Me.btnRadioIdList_0003.Size = New System.Drawing.Size(90, 30)
        Me.btnRadioIdList_0003.TabIndex = 238
        Me.btnRadioIdList_0003.Tag = "3"
        Me.btnRadioIdList_0003.Text = "全部删除"
        Me.btnRadioIdList_0003.UseVisualStyleBackColor = True
        '
        'btnRadioIdList_0001
        '
        Me.btnRadioIdList_0001.Location = New System.Drawing.Point(197, 36)
        Me.btnRadioIdList_0001.Name = "btnRadioIdList_0001"
        Me.btnRadioIdList_0001.Size = New System.Drawing.Size(90, 30)
        Me.btnRadioIdList_0001.TabIndex = 239
        Me.btnRadioIdList_0001.Tag = "1"
        Me.btnRadioIdList_0001.Text = "插入"
        Me.btnRadioIdList_0001.UseVisualStyleBackColor = True
        '
        'btnRadioIdList_0002
        '
        Me.btnRadioIdList_0002.Location = New System.Drawing.Point(358, 36)
        Me.btnRadioIdList_0002.Name = "btnRadioIdList_0002"
        Me.btnRadioIdList_0002.Size = New System.Drawing.Size(90, 30)
        Me.btnRadioIdList_0002.TabIndex = 237
        Me.btnRadioIdList_0002.Tag = "2"
        Me.btnRadioIdList_0002.Text = "删除"
        Me.btnRadioIdList_0002.UseVisualStyleBackColor = True
        '
        'btnRadioIdList_0000
        '
        Me.btnRadioIdList_0000.Location = New System.Drawing.Point(36, 36)
        Me.btnRadioIdList_0000.Name = "btnRadioIdList_0000"
        Me.btnRadioIdList_0000.Size = New System.Drawing.Size(90, 30)
        Me.btnRadioIdList_0000.TabIndex = 236
        Me.btnRadioIdList_0000.Tag = "0"
        Me.btnRadioIdList_0000.Text = "增加"
        Me.btnRadioIdList_0000.UseVisualStyleBackColor = True
        '
        'dgvRadioIdList_0000
        '
        Me.dgvRadioIdList_0000.AllowDrop = True
        Me.dgvRadioIdList_0000.AllowUserToResizeColumns = False
        Me.dgvRadioIdList_0000.AllowUserToResizeRows = False
        Me.dgvRadioIdList_0000.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRadioIdList_0000.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvRadioIdList_0000.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRadioIdList_0000.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvRadioIdList_0000.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRadioIdList_0000.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvRadioIdList_0000.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvRadioIdList_0000.EnableHeadersVisualStyles = False
        Me.dgvRadioIdList_0000.Location = New System.Drawing.Point(36, 115)
        Me.dgvRadioIdList_0000.MultiSelect = False
        Me.dgvRadioIdList_0000.Name = "dgvRadioIdList_0000"
        Me.dgvRadioIdList_0000.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRadioIdList_0000.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvRadioIdList_0000.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvRadioIdList_0000.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvRadioIdList_0000.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvRadioIdList_0000.RowTemplate.Height = 23
        Me.dgvRadioIdList_0000.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvRadioIdList_0000.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvRadioIdList_0000.Size = New System.Drawing.Size(628, 428)
        Me.dgvRadioIdList_0000.TabIndex = 235
        Me.dgvRadioIdList_0000.Tag = "0"
        '
        'txtRadioIdList_1000
        '
        Me.txtRadioIdList_1000.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtRadioIdList_1000.Location = New System.Drawing.Point(900, 200)
        Me.txtRadioIdList_1000.Name = "txtRadioIdList_1000"
        Me.txtRadioIdList_1000.Size = New System.Drawing.Size(300, 26)
        Me.txtRadioIdList_1000.TabIndex = 250
        Me.txtRadioIdList_1000.Tag = "1000"
        Me.txtRadioIdList_1000.Visible = False
        '
        'frmDmrRadioIdList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1146, 634)
        Me.Controls.Add(Me.txtRadioIdList_1000)
        Me.Controls.Add(Me.lblRadioIdList_1000)
        Me.Controls.Add(Me.btnRadioIdList_0003)
        Me.Controls.Add(Me.btnRadioIdList_0001)
        Me.Controls.Add(Me.btnRadioIdList_0002)
        Me.Controls.Add(Me.btnRadioIdList_0000)
        Me.Controls.Add(Me.dgvRadioIdList_0000)
        Me.Name = "frmDmrRadioIdList"
        Me.Text = "frmRadioIdList"
        CType(Me.dgvRadioIdList_0000, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRadioIdList_1000 As System.Windows.Forms.Label
    Friend WithEvents txtRadioIdList_1000 As System.Windows.Forms.TextBox
    Friend WithEvents btnRadioIdList_0003 As System.Windows.Forms.Button
    Friend WithEvents btnRadioIdList_0001 As System.Windows.Forms.Button
    Friend WithEvents btnRadioIdList_0002 As System.Windows.Forms.Button
    Friend WithEvents btnRadioIdList_0000 As System.Windows.Forms.Button
    Friend WithEvents dgvRadioIdList_0000 As System.Windows.Forms.DataGridView
End Class
