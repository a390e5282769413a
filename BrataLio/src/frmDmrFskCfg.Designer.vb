<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrFskCfg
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
        Me.lblDmrFskCfg_0 = New System.Windows.Forms.Label()
        Me.cboDmrFskCfg_0 = New System.Windows.Forms.ComboBox()
        Me.lblDmrFskCfg_1 = New System.Windows.Forms.Label()
        Me.cboDmrFskCfg_1 = New System.Windows.Forms.ComboBox()
        Me.lblDmrFskCfg_2 = New System.Windows.Forms.Label()
        Me.cboDmrFskCfg_2 = New System.Windows.Forms.ComboBox()
        Me.lblDmrFskCfg_3 = New System.Windows.Forms.Label()
        Me.cboDmrFskCfg_3 = New System.Windows.Forms.ComboBox()
        Me.lblDmrFskCfg_4 = New System.Windows.Forms.Label()
        Me.cboDmrFskCfg_4 = New System.Windows.Forms.ComboBox()
        Me.lblDmrFskCfg_5 = New System.Windows.Forms.Label()
        Me.cboDmrFskCfg_5 = New System.Windows.Forms.ComboBox()
        Me.lblDmrFskCfg_6 = New System.Windows.Forms.Label()
        Me.cboDmrFskCfg_6 = New System.Windows.Forms.ComboBox()
        Me.txtDmrFskCfg_0 = New System.Windows.Forms.TextBox()
        Me.txtDmrFskCfg_1 = New System.Windows.Forms.TextBox()
        Me.txtDmrFskCfg_2 = New System.Windows.Forms.TextBox()
        Me.lblDmrFskCfg_7 = New System.Windows.Forms.Label()
        Me.chkDmrFskCfg_0 = New System.Windows.Forms.CheckBox()
        Me.chkDmrFskCfg_1 = New System.Windows.Forms.CheckBox()
        Me.chkDmrFskCfg_2 = New System.Windows.Forms.CheckBox()
        Me.grbDmrFskCfg_1 = New System.Windows.Forms.GroupBox()
        Me.grbDmrFskCfg_2 = New System.Windows.Forms.GroupBox()
        Me.dgvDmrFskCfg_0 = New System.Windows.Forms.DataGridView()
        Me.dgvDmrFskCfg_1 = New System.Windows.Forms.DataGridView()
        CType(Me.dgvDmrFskCfg_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDmrFskCfg_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDmrFskCfg_0
        '
        Me.lblDmrFskCfg_0.Location = New System.Drawing.Point(12, 15)
        Me.lblDmrFskCfg_0.Name = "lblDmrFskCfg_0"
        Me.lblDmrFskCfg_0.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrFskCfg_0.TabIndex = 0
        Me.lblDmrFskCfg_0.Tag = "0"
        Me.lblDmrFskCfg_0.Text = "lblDmrFskCfg_0"
        '
        'cboDmrFskCfg_0
        '
        Me.cboDmrFskCfg_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrFskCfg_0.FormattingEnabled = True
        Me.cboDmrFskCfg_0.Location = New System.Drawing.Point(168, 12)
        Me.cboDmrFskCfg_0.Name = "cboDmrFskCfg_0"
        Me.cboDmrFskCfg_0.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrFskCfg_0.TabIndex = 1
        Me.cboDmrFskCfg_0.Tag = "0"
        '
        'lblDmrFskCfg_1
        '
        Me.lblDmrFskCfg_1.Location = New System.Drawing.Point(342, 15)
        Me.lblDmrFskCfg_1.Name = "lblDmrFskCfg_1"
        Me.lblDmrFskCfg_1.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrFskCfg_1.TabIndex = 2
        Me.lblDmrFskCfg_1.Tag = "1"
        Me.lblDmrFskCfg_1.Text = "lblDmrFskCfg_1"
        '
        'cboDmrFskCfg_1
        '
        Me.cboDmrFskCfg_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrFskCfg_1.FormattingEnabled = True
        Me.cboDmrFskCfg_1.Location = New System.Drawing.Point(498, 12)
        Me.cboDmrFskCfg_1.Name = "cboDmrFskCfg_1"
        Me.cboDmrFskCfg_1.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrFskCfg_1.TabIndex = 3
        Me.cboDmrFskCfg_1.Tag = "1"
        '
        'lblDmrFskCfg_2
        '
        Me.lblDmrFskCfg_2.Location = New System.Drawing.Point(12, 45)
        Me.lblDmrFskCfg_2.Name = "lblDmrFskCfg_2"
        Me.lblDmrFskCfg_2.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrFskCfg_2.TabIndex = 4
        Me.lblDmrFskCfg_2.Tag = "2"
        Me.lblDmrFskCfg_2.Text = "lblDmrFskCfg_2"
        '
        'cboDmrFskCfg_2
        '
        Me.cboDmrFskCfg_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrFskCfg_2.FormattingEnabled = True
        Me.cboDmrFskCfg_2.Location = New System.Drawing.Point(168, 42)
        Me.cboDmrFskCfg_2.Name = "cboDmrFskCfg_2"
        Me.cboDmrFskCfg_2.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrFskCfg_2.TabIndex = 5
        Me.cboDmrFskCfg_2.Tag = "2"
        '
        'lblDmrFskCfg_3
        '
        Me.lblDmrFskCfg_3.Location = New System.Drawing.Point(342, 45)
        Me.lblDmrFskCfg_3.Name = "lblDmrFskCfg_3"
        Me.lblDmrFskCfg_3.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrFskCfg_3.TabIndex = 6
        Me.lblDmrFskCfg_3.Tag = "3"
        Me.lblDmrFskCfg_3.Text = "lblDmrFskCfg_3"
        '
        'cboDmrFskCfg_3
        '
        Me.cboDmrFskCfg_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrFskCfg_3.FormattingEnabled = True
        Me.cboDmrFskCfg_3.Location = New System.Drawing.Point(498, 42)
        Me.cboDmrFskCfg_3.Name = "cboDmrFskCfg_3"
        Me.cboDmrFskCfg_3.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrFskCfg_3.TabIndex = 7
        Me.cboDmrFskCfg_3.Tag = "3"
        '
        'lblDmrFskCfg_4
        '
        Me.lblDmrFskCfg_4.Location = New System.Drawing.Point(12, 75)
        Me.lblDmrFskCfg_4.Name = "lblDmrFskCfg_4"
        Me.lblDmrFskCfg_4.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrFskCfg_4.TabIndex = 8
        Me.lblDmrFskCfg_4.Tag = "4"
        Me.lblDmrFskCfg_4.Text = "lblDmrFskCfg_4"
        '
        'cboDmrFskCfg_4
        '
        Me.cboDmrFskCfg_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrFskCfg_4.FormattingEnabled = True
        Me.cboDmrFskCfg_4.Location = New System.Drawing.Point(168, 72)
        Me.cboDmrFskCfg_4.Name = "cboDmrFskCfg_4"
        Me.cboDmrFskCfg_4.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrFskCfg_4.TabIndex = 9
        Me.cboDmrFskCfg_4.Tag = "4"
        '
        'lblDmrFskCfg_5
        '
        Me.lblDmrFskCfg_5.Location = New System.Drawing.Point(342, 75)
        Me.lblDmrFskCfg_5.Name = "lblDmrFskCfg_5"
        Me.lblDmrFskCfg_5.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrFskCfg_5.TabIndex = 10
        Me.lblDmrFskCfg_5.Tag = "5"
        Me.lblDmrFskCfg_5.Text = "lblDmrFskCfg_5"
        '
        'cboDmrFskCfg_5
        '
        Me.cboDmrFskCfg_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrFskCfg_5.FormattingEnabled = True
        Me.cboDmrFskCfg_5.Location = New System.Drawing.Point(498, 72)
        Me.cboDmrFskCfg_5.Name = "cboDmrFskCfg_5"
        Me.cboDmrFskCfg_5.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrFskCfg_5.TabIndex = 11
        Me.cboDmrFskCfg_5.Tag = "5"
        '
        'lblDmrFskCfg_6
        '
        Me.lblDmrFskCfg_6.Location = New System.Drawing.Point(12, 105)
        Me.lblDmrFskCfg_6.Name = "lblDmrFskCfg_6"
        Me.lblDmrFskCfg_6.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrFskCfg_6.TabIndex = 12
        Me.lblDmrFskCfg_6.Tag = "6"
        Me.lblDmrFskCfg_6.Text = "lblDmrFskCfg_6"
        '
        'cboDmrFskCfg_6
        '
        Me.cboDmrFskCfg_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrFskCfg_6.FormattingEnabled = True
        Me.cboDmrFskCfg_6.Location = New System.Drawing.Point(168, 102)
        Me.cboDmrFskCfg_6.Name = "cboDmrFskCfg_6"
        Me.cboDmrFskCfg_6.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrFskCfg_6.TabIndex = 13
        Me.cboDmrFskCfg_6.Tag = "6"
        '
        'txtDmrFskCfg_0
        '
        Me.txtDmrFskCfg_0.Location = New System.Drawing.Point(12, 132)
        Me.txtDmrFskCfg_0.Name = "txtDmrFskCfg_0"
        Me.txtDmrFskCfg_0.Size = New System.Drawing.Size(160, 21)
        Me.txtDmrFskCfg_0.TabIndex = 14
        Me.txtDmrFskCfg_0.Tag = "0"
        '
        'txtDmrFskCfg_1
        '
        Me.txtDmrFskCfg_1.Location = New System.Drawing.Point(342, 132)
        Me.txtDmrFskCfg_1.Name = "txtDmrFskCfg_1"
        Me.txtDmrFskCfg_1.Size = New System.Drawing.Size(160, 21)
        Me.txtDmrFskCfg_1.TabIndex = 15
        Me.txtDmrFskCfg_1.Tag = "1"
        '
        'txtDmrFskCfg_2
        '
        Me.txtDmrFskCfg_2.Location = New System.Drawing.Point(12, 162)
        Me.txtDmrFskCfg_2.Name = "txtDmrFskCfg_2"
        Me.txtDmrFskCfg_2.Size = New System.Drawing.Size(160, 21)
        Me.txtDmrFskCfg_2.TabIndex = 16
        Me.txtDmrFskCfg_2.Tag = "2"
        '
        'lblDmrFskCfg_7
        '
        Me.lblDmrFskCfg_7.Location = New System.Drawing.Point(12, 195)
        Me.lblDmrFskCfg_7.Name = "lblDmrFskCfg_7"
        Me.lblDmrFskCfg_7.Size = New System.Drawing.Size(310, 20)
        Me.lblDmrFskCfg_7.TabIndex = 17
        Me.lblDmrFskCfg_7.Tag = "7"
        Me.lblDmrFskCfg_7.Text = "lblDmrFskCfg_7"
        '
        'chkDmrFskCfg_0
        '
        Me.chkDmrFskCfg_0.Location = New System.Drawing.Point(12, 225)
        Me.chkDmrFskCfg_0.Name = "chkDmrFskCfg_0"
        Me.chkDmrFskCfg_0.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrFskCfg_0.TabIndex = 18
        Me.chkDmrFskCfg_0.Tag = "0"
        Me.chkDmrFskCfg_0.Text = "chkDmrFskCfg_0"
        Me.chkDmrFskCfg_0.UseVisualStyleBackColor = True
        '
        'chkDmrFskCfg_1
        '
        Me.chkDmrFskCfg_1.Location = New System.Drawing.Point(342, 225)
        Me.chkDmrFskCfg_1.Name = "chkDmrFskCfg_1"
        Me.chkDmrFskCfg_1.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrFskCfg_1.TabIndex = 19
        Me.chkDmrFskCfg_1.Tag = "1"
        Me.chkDmrFskCfg_1.Text = "chkDmrFskCfg_1"
        Me.chkDmrFskCfg_1.UseVisualStyleBackColor = True
        '
        'chkDmrFskCfg_2
        '
        Me.chkDmrFskCfg_2.Location = New System.Drawing.Point(12, 255)
        Me.chkDmrFskCfg_2.Name = "chkDmrFskCfg_2"
        Me.chkDmrFskCfg_2.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrFskCfg_2.TabIndex = 20
        Me.chkDmrFskCfg_2.Tag = "2"
        Me.chkDmrFskCfg_2.Text = "chkDmrFskCfg_2"
        Me.chkDmrFskCfg_2.UseVisualStyleBackColor = True
        '
        'grbDmrFskCfg_1
        '
        Me.grbDmrFskCfg_1.Location = New System.Drawing.Point(12, 288)
        Me.grbDmrFskCfg_1.Name = "grbDmrFskCfg_1"
        Me.grbDmrFskCfg_1.Size = New System.Drawing.Size(320, 50)
        Me.grbDmrFskCfg_1.TabIndex = 21
        Me.grbDmrFskCfg_1.TabStop = False
        Me.grbDmrFskCfg_1.Tag = "1"
        Me.grbDmrFskCfg_1.Text = "grbDmrFskCfg_1"
        '
        'grbDmrFskCfg_2
        '
        Me.grbDmrFskCfg_2.Location = New System.Drawing.Point(344, 288)
        Me.grbDmrFskCfg_2.Name = "grbDmrFskCfg_2"
        Me.grbDmrFskCfg_2.Size = New System.Drawing.Size(320, 50)
        Me.grbDmrFskCfg_2.TabIndex = 22
        Me.grbDmrFskCfg_2.TabStop = False
        Me.grbDmrFskCfg_2.Tag = "2"
        Me.grbDmrFskCfg_2.Text = "grbDmrFskCfg_2"
        '
        'dgvDmrFskCfg_0
        '
        Me.dgvDmrFskCfg_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDmrFskCfg_0.Location = New System.Drawing.Point(12, 346)
        Me.dgvDmrFskCfg_0.Name = "dgvDmrFskCfg_0"
        Me.dgvDmrFskCfg_0.RowTemplate.Height = 23
        Me.dgvDmrFskCfg_0.Size = New System.Drawing.Size(640, 240)
        Me.dgvDmrFskCfg_0.TabIndex = 23
        Me.dgvDmrFskCfg_0.Tag = "0"
        '
        'dgvDmrFskCfg_1
        '
        Me.dgvDmrFskCfg_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDmrFskCfg_1.Location = New System.Drawing.Point(12, 594)
        Me.dgvDmrFskCfg_1.Name = "dgvDmrFskCfg_1"
        Me.dgvDmrFskCfg_1.RowTemplate.Height = 23
        Me.dgvDmrFskCfg_1.Size = New System.Drawing.Size(640, 240)
        Me.dgvDmrFskCfg_1.TabIndex = 24
        Me.dgvDmrFskCfg_1.Tag = "1"
        '
        'frmDmrFskCfg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(676, 720)
        Me.Controls.Add(Me.dgvDmrFskCfg_1)
        Me.Controls.Add(Me.dgvDmrFskCfg_0)
        Me.Controls.Add(Me.grbDmrFskCfg_2)
        Me.Controls.Add(Me.grbDmrFskCfg_1)
        Me.Controls.Add(Me.chkDmrFskCfg_2)
        Me.Controls.Add(Me.chkDmrFskCfg_1)
        Me.Controls.Add(Me.chkDmrFskCfg_0)
        Me.Controls.Add(Me.lblDmrFskCfg_7)
        Me.Controls.Add(Me.txtDmrFskCfg_2)
        Me.Controls.Add(Me.txtDmrFskCfg_1)
        Me.Controls.Add(Me.txtDmrFskCfg_0)
        Me.Controls.Add(Me.cboDmrFskCfg_6)
        Me.Controls.Add(Me.lblDmrFskCfg_6)
        Me.Controls.Add(Me.cboDmrFskCfg_5)
        Me.Controls.Add(Me.lblDmrFskCfg_5)
        Me.Controls.Add(Me.cboDmrFskCfg_4)
        Me.Controls.Add(Me.lblDmrFskCfg_4)
        Me.Controls.Add(Me.cboDmrFskCfg_3)
        Me.Controls.Add(Me.lblDmrFskCfg_3)
        Me.Controls.Add(Me.cboDmrFskCfg_2)
        Me.Controls.Add(Me.lblDmrFskCfg_2)
        Me.Controls.Add(Me.cboDmrFskCfg_1)
        Me.Controls.Add(Me.lblDmrFskCfg_1)
        Me.Controls.Add(Me.cboDmrFskCfg_0)
        Me.Controls.Add(Me.lblDmrFskCfg_0)
        Me.Name = "frmDmrFskCfg"
        Me.Text = "frmDmrFskCfg"
        CType(Me.dgvDmrFskCfg_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDmrFskCfg_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDmrFskCfg_0 As System.Windows.Forms.Label
    Friend WithEvents cboDmrFskCfg_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrFskCfg_1 As System.Windows.Forms.Label
    Friend WithEvents cboDmrFskCfg_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrFskCfg_2 As System.Windows.Forms.Label
    Friend WithEvents cboDmrFskCfg_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrFskCfg_3 As System.Windows.Forms.Label
    Friend WithEvents cboDmrFskCfg_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrFskCfg_4 As System.Windows.Forms.Label
    Friend WithEvents cboDmrFskCfg_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrFskCfg_5 As System.Windows.Forms.Label
    Friend WithEvents cboDmrFskCfg_5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrFskCfg_6 As System.Windows.Forms.Label
    Friend WithEvents cboDmrFskCfg_6 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDmrFskCfg_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtDmrFskCfg_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDmrFskCfg_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrFskCfg_7 As System.Windows.Forms.Label
    Friend WithEvents chkDmrFskCfg_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrFskCfg_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrFskCfg_2 As System.Windows.Forms.CheckBox
    Friend WithEvents grbDmrFskCfg_1 As System.Windows.Forms.GroupBox
    Friend WithEvents grbDmrFskCfg_2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvDmrFskCfg_0 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvDmrFskCfg_1 As System.Windows.Forms.DataGridView
End Class
