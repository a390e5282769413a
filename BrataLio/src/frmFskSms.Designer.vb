<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFskSms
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
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grbFskSms_0 = New System.Windows.Forms.GroupBox()
        Me.grbFskSms_2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboFskSms_0 = New System.Windows.Forms.ComboBox()
        Me.txtFskSms_0 = New System.Windows.Forms.TextBox()
        Me.dgvFskSms_1 = New System.Windows.Forms.DataGridView()
        Me.btnFskSms_3 = New System.Windows.Forms.Button()
        Me.grbFskSms_1 = New System.Windows.Forms.GroupBox()
        Me.dgvFskSms_0 = New System.Windows.Forms.DataGridView()
        Me.btnFskSms_1 = New System.Windows.Forms.Button()
        Me.btnFskSms_0 = New System.Windows.Forms.Button()
        Me.btnFskSms_2 = New System.Windows.Forms.Button()
        Me.tmrFskSms_0 = New System.Windows.Forms.Timer(Me.components)
        Me.grbFskSms_2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvFskSms_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbFskSms_1.SuspendLayout()
        CType(Me.dgvFskSms_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grbFskSms_0
        '
        Me.grbFskSms_0.Location = New System.Drawing.Point(17, 89)
        Me.grbFskSms_0.Name = "grbFskSms_0"
        Me.grbFskSms_0.Size = New System.Drawing.Size(60, 27)
        Me.grbFskSms_0.TabIndex = 0
        Me.grbFskSms_0.TabStop = False
        Me.grbFskSms_0.Tag = "0"
        Me.grbFskSms_0.Visible = False
        '
        'grbFskSms_2
        '
        Me.grbFskSms_2.Controls.Add(Me.GroupBox1)
        Me.grbFskSms_2.Controls.Add(Me.dgvFskSms_1)
        Me.grbFskSms_2.Controls.Add(Me.btnFskSms_3)
        Me.grbFskSms_2.Location = New System.Drawing.Point(9, 262)
        Me.grbFskSms_2.Name = "grbFskSms_2"
        Me.grbFskSms_2.Size = New System.Drawing.Size(636, 234)
        Me.grbFskSms_2.TabIndex = 92
        Me.grbFskSms_2.TabStop = False
        Me.grbFskSms_2.Tag = "2"
        Me.grbFskSms_2.Text = "收件箱"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboFskSms_0)
        Me.GroupBox1.Controls.Add(Me.txtFskSms_0)
        Me.GroupBox1.Controls.Add(Me.grbFskSms_0)
        Me.GroupBox1.Location = New System.Drawing.Point(566, 111)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(45, 39)
        Me.GroupBox1.TabIndex = 95
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "不用"
        Me.GroupBox1.Visible = False
        '
        'cboFskSms_0
        '
        Me.cboFskSms_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cboFskSms_0.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboFskSms_0.FormattingEnabled = True
        Me.cboFskSms_0.ItemHeight = 16
        Me.cboFskSms_0.Location = New System.Drawing.Point(17, 20)
        Me.cboFskSms_0.MaxDropDownItems = 25
        Me.cboFskSms_0.MaxLength = 16
        Me.cboFskSms_0.Name = "cboFskSms_0"
        Me.cboFskSms_0.Size = New System.Drawing.Size(142, 27)
        Me.cboFskSms_0.TabIndex = 93
        Me.cboFskSms_0.Tag = "0"
        Me.cboFskSms_0.Visible = False
        '
        'txtFskSms_0
        '
        Me.txtFskSms_0.Location = New System.Drawing.Point(17, 53)
        Me.txtFskSms_0.Name = "txtFskSms_0"
        Me.txtFskSms_0.Size = New System.Drawing.Size(87, 21)
        Me.txtFskSms_0.TabIndex = 94
        Me.txtFskSms_0.Tag = "0"
        Me.txtFskSms_0.Visible = False
        '
        'dgvFskSms_1
        '
        Me.dgvFskSms_1.AllowDrop = True
        Me.dgvFskSms_1.AllowUserToResizeColumns = False
        Me.dgvFskSms_1.AllowUserToResizeRows = False
        Me.dgvFskSms_1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvFskSms_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFskSms_1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvFskSms_1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle73.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle73.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle73.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle73.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle73.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle73.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFskSms_1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle73
        Me.dgvFskSms_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle74.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle74.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle74.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle74.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle74.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle74.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFskSms_1.DefaultCellStyle = DataGridViewCellStyle74
        Me.dgvFskSms_1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvFskSms_1.EnableHeadersVisualStyles = False
        Me.dgvFskSms_1.Location = New System.Drawing.Point(6, 20)
        Me.dgvFskSms_1.MultiSelect = False
        Me.dgvFskSms_1.Name = "dgvFskSms_1"
        Me.dgvFskSms_1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle75.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle75.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle75.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle75.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle75.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle75.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFskSms_1.RowHeadersDefaultCellStyle = DataGridViewCellStyle75
        Me.dgvFskSms_1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle76.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvFskSms_1.RowsDefaultCellStyle = DataGridViewCellStyle76
        Me.dgvFskSms_1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvFskSms_1.RowTemplate.Height = 23
        Me.dgvFskSms_1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvFskSms_1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvFskSms_1.Size = New System.Drawing.Size(543, 208)
        Me.dgvFskSms_1.TabIndex = 64
        Me.dgvFskSms_1.Tag = "1"
        '
        'btnFskSms_3
        '
        Me.btnFskSms_3.Location = New System.Drawing.Point(555, 20)
        Me.btnFskSms_3.Name = "btnFskSms_3"
        Me.btnFskSms_3.Size = New System.Drawing.Size(76, 28)
        Me.btnFskSms_3.TabIndex = 67
        Me.btnFskSms_3.Tag = "3"
        Me.btnFskSms_3.Text = "删除(&D)"
        Me.btnFskSms_3.UseVisualStyleBackColor = True
        '
        'grbFskSms_1
        '
        Me.grbFskSms_1.Controls.Add(Me.dgvFskSms_0)
        Me.grbFskSms_1.Controls.Add(Me.btnFskSms_1)
        Me.grbFskSms_1.Controls.Add(Me.btnFskSms_0)
        Me.grbFskSms_1.Controls.Add(Me.btnFskSms_2)
        Me.grbFskSms_1.Location = New System.Drawing.Point(9, 12)
        Me.grbFskSms_1.Name = "grbFskSms_1"
        Me.grbFskSms_1.Size = New System.Drawing.Size(636, 244)
        Me.grbFskSms_1.TabIndex = 91
        Me.grbFskSms_1.TabStop = False
        Me.grbFskSms_1.Tag = "1"
        Me.grbFskSms_1.Text = "快捷文本(草稿箱)"
        '
        'dgvFskSms_0
        '
        Me.dgvFskSms_0.AllowDrop = True
        Me.dgvFskSms_0.AllowUserToResizeColumns = False
        Me.dgvFskSms_0.AllowUserToResizeRows = False
        Me.dgvFskSms_0.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvFskSms_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFskSms_0.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvFskSms_0.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle77.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle77.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle77.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle77.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle77.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle77.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFskSms_0.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle77
        Me.dgvFskSms_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle78.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle78.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle78.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle78.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle78.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle78.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFskSms_0.DefaultCellStyle = DataGridViewCellStyle78
        Me.dgvFskSms_0.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvFskSms_0.EnableHeadersVisualStyles = False
        Me.dgvFskSms_0.Location = New System.Drawing.Point(6, 20)
        Me.dgvFskSms_0.MultiSelect = False
        Me.dgvFskSms_0.Name = "dgvFskSms_0"
        Me.dgvFskSms_0.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle79.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle79.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle79.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle79.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle79.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle79.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFskSms_0.RowHeadersDefaultCellStyle = DataGridViewCellStyle79
        Me.dgvFskSms_0.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle80.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvFskSms_0.RowsDefaultCellStyle = DataGridViewCellStyle80
        Me.dgvFskSms_0.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvFskSms_0.RowTemplate.Height = 23
        Me.dgvFskSms_0.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvFskSms_0.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvFskSms_0.Size = New System.Drawing.Size(543, 218)
        Me.dgvFskSms_0.TabIndex = 64
        Me.dgvFskSms_0.Tag = "0"
        '
        'btnFskSms_1
        '
        Me.btnFskSms_1.Location = New System.Drawing.Point(555, 114)
        Me.btnFskSms_1.Name = "btnFskSms_1"
        Me.btnFskSms_1.Size = New System.Drawing.Size(76, 28)
        Me.btnFskSms_1.TabIndex = 67
        Me.btnFskSms_1.Tag = "1"
        Me.btnFskSms_1.Text = "删除(&D)"
        Me.btnFskSms_1.UseVisualStyleBackColor = True
        '
        'btnFskSms_0
        '
        Me.btnFskSms_0.Location = New System.Drawing.Point(555, 24)
        Me.btnFskSms_0.Name = "btnFskSms_0"
        Me.btnFskSms_0.Size = New System.Drawing.Size(76, 28)
        Me.btnFskSms_0.TabIndex = 65
        Me.btnFskSms_0.Tag = "0"
        Me.btnFskSms_0.Text = "增加(&A)"
        Me.btnFskSms_0.UseVisualStyleBackColor = True
        '
        'btnFskSms_2
        '
        Me.btnFskSms_2.Location = New System.Drawing.Point(555, 69)
        Me.btnFskSms_2.Name = "btnFskSms_2"
        Me.btnFskSms_2.Size = New System.Drawing.Size(76, 28)
        Me.btnFskSms_2.TabIndex = 66
        Me.btnFskSms_2.Tag = "2"
        Me.btnFskSms_2.Text = "插入(&I)"
        Me.btnFskSms_2.UseVisualStyleBackColor = True
        '
        'tmrFskSms_0
        '
        Me.tmrFskSms_0.Interval = 500
        Me.tmrFskSms_0.Tag = "0"
        '
        'frmFskSms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1007, 1064)
        Me.Controls.Add(Me.grbFskSms_2)
        Me.Controls.Add(Me.grbFskSms_1)
        Me.Name = "frmFskSms"
        Me.ShowInTaskbar = False
        Me.Text = "短信设定"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grbFskSms_2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvFskSms_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbFskSms_1.ResumeLayout(False)
        CType(Me.dgvFskSms_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbFskSms_0 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFskSms_1 As System.Windows.Forms.Button
    Friend WithEvents btnFskSms_2 As System.Windows.Forms.Button
    Friend WithEvents btnFskSms_0 As System.Windows.Forms.Button
    Friend WithEvents dgvFskSms_0 As System.Windows.Forms.DataGridView
    Friend WithEvents grbFskSms_1 As System.Windows.Forms.GroupBox
    Friend WithEvents grbFskSms_2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvFskSms_1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnFskSms_3 As System.Windows.Forms.Button
    Friend WithEvents cboFskSms_0 As System.Windows.Forms.ComboBox
    Friend WithEvents txtFskSms_0 As System.Windows.Forms.TextBox
    Friend WithEvents tmrFskSms_0 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
