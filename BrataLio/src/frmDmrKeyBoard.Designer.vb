<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrKeyBoard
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
        Me.lblDmrKeyBoard_20 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_20 = New System.Windows.Forms.ComboBox()
        Me.lblDmrKeyBoard_1000 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_1000 = New System.Windows.Forms.ComboBox()
        Me.chkDmrKeyBoard_0 = New System.Windows.Forms.CheckBox()
        Me.grbDmrKeyBoard_0 = New System.Windows.Forms.GroupBox()
        Me.lblDmrKeyBoard_0 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_0 = New System.Windows.Forms.ComboBox()
        Me.lblDmrKeyBoard_1 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_1 = New System.Windows.Forms.ComboBox()
        Me.grbDmrKeyBoard_1 = New System.Windows.Forms.GroupBox()
        Me.lblDmrKeyBoard_2 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_2 = New System.Windows.Forms.ComboBox()
        Me.lblDmrKeyBoard_3 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_3 = New System.Windows.Forms.ComboBox()
        Me.grbDmrKeyBoard_2 = New System.Windows.Forms.GroupBox()
        Me.lblDmrKeyBoard_4 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_4 = New System.Windows.Forms.ComboBox()
        Me.lblDmrKeyBoard_5 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_5 = New System.Windows.Forms.ComboBox()
        Me.grbDmrKeyBoard_3 = New System.Windows.Forms.GroupBox()
        Me.lblDmrKeyBoard_6 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_6 = New System.Windows.Forms.ComboBox()
        Me.lblDmrKeyBoard_7 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_7 = New System.Windows.Forms.ComboBox()
        Me.grbDmrKeyBoard_4 = New System.Windows.Forms.GroupBox()
        Me.lblDmrKeyBoard_8 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_8 = New System.Windows.Forms.ComboBox()
        Me.lblDmrKeyBoard_9 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_9 = New System.Windows.Forms.ComboBox()
        Me.grbDmrKeyBoard_5 = New System.Windows.Forms.GroupBox()
        Me.lblDmrKeyBoard_10 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_10 = New System.Windows.Forms.ComboBox()
        Me.lblDmrKeyBoard_11 = New System.Windows.Forms.Label()
        Me.cboDmrKeyBoard_11 = New System.Windows.Forms.ComboBox()
        Me.grbDmrKeyBoard_Ot = New System.Windows.Forms.GroupBox()
        Me.dgvDmrKeyBoard_0000 = New System.Windows.Forms.DataGridView()
        Me.grbDmrKeyBoard_0.SuspendLayout()
        Me.grbDmrKeyBoard_1.SuspendLayout()
        Me.grbDmrKeyBoard_2.SuspendLayout()
        Me.grbDmrKeyBoard_3.SuspendLayout()
        Me.grbDmrKeyBoard_4.SuspendLayout()
        Me.grbDmrKeyBoard_5.SuspendLayout()
        Me.grbDmrKeyBoard_Ot.SuspendLayout()
        CType(Me.dgvDmrKeyBoard_0000, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDmrKeyBoard_20
        '
        Me.lblDmrKeyBoard_20.Location = New System.Drawing.Point(12, 15)
        Me.lblDmrKeyBoard_20.Name = "lblDmrKeyBoard_20"
        Me.lblDmrKeyBoard_20.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_20.TabIndex = 0
        Me.lblDmrKeyBoard_20.Tag = "20"
        Me.lblDmrKeyBoard_20.Text = "lblDmrKeyBoard_20"
        '
        'cboDmrKeyBoard_20
        '
        Me.cboDmrKeyBoard_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_20.FormattingEnabled = True
        Me.cboDmrKeyBoard_20.Location = New System.Drawing.Point(168, 12)
        Me.cboDmrKeyBoard_20.Name = "cboDmrKeyBoard_20"
        Me.cboDmrKeyBoard_20.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_20.TabIndex = 1
        Me.cboDmrKeyBoard_20.Tag = "20"
        '
        'lblDmrKeyBoard_1000
        '
        Me.lblDmrKeyBoard_1000.Location = New System.Drawing.Point(12, 45)
        Me.lblDmrKeyBoard_1000.Name = "lblDmrKeyBoard_1000"
        Me.lblDmrKeyBoard_1000.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_1000.TabIndex = 2
        Me.lblDmrKeyBoard_1000.Tag = "1000"
        Me.lblDmrKeyBoard_1000.Text = "lblDmrKeyBoard_1000"
        '
        'cboDmrKeyBoard_1000
        '
        Me.cboDmrKeyBoard_1000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_1000.FormattingEnabled = True
        Me.cboDmrKeyBoard_1000.Location = New System.Drawing.Point(168, 42)
        Me.cboDmrKeyBoard_1000.Name = "cboDmrKeyBoard_1000"
        Me.cboDmrKeyBoard_1000.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_1000.TabIndex = 3
        Me.cboDmrKeyBoard_1000.Tag = "1000"
        '
        'chkDmrKeyBoard_0
        '
        Me.chkDmrKeyBoard_0.Location = New System.Drawing.Point(12, 75)
        Me.chkDmrKeyBoard_0.Name = "chkDmrKeyBoard_0"
        Me.chkDmrKeyBoard_0.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrKeyBoard_0.TabIndex = 4
        Me.chkDmrKeyBoard_0.Tag = "0"
        Me.chkDmrKeyBoard_0.Text = "chkDmrKeyBoard_0"
        Me.chkDmrKeyBoard_0.UseVisualStyleBackColor = True
        '
        'grbDmrKeyBoard_0
        '
        Me.grbDmrKeyBoard_0.Controls.Add(Me.cboDmrKeyBoard_1)
        Me.grbDmrKeyBoard_0.Controls.Add(Me.lblDmrKeyBoard_1)
        Me.grbDmrKeyBoard_0.Controls.Add(Me.cboDmrKeyBoard_0)
        Me.grbDmrKeyBoard_0.Controls.Add(Me.lblDmrKeyBoard_0)
        Me.grbDmrKeyBoard_0.Location = New System.Drawing.Point(12, 108)
        Me.grbDmrKeyBoard_0.Name = "grbDmrKeyBoard_0"
        Me.grbDmrKeyBoard_0.Size = New System.Drawing.Size(340, 92)
        Me.grbDmrKeyBoard_0.TabIndex = 5
        Me.grbDmrKeyBoard_0.TabStop = False
        Me.grbDmrKeyBoard_0.Tag = "0"
        Me.grbDmrKeyBoard_0.Text = "grbDmrKeyBoard_0"
        '
        'lblDmrKeyBoard_0
        '
        Me.lblDmrKeyBoard_0.Location = New System.Drawing.Point(10, 23)
        Me.lblDmrKeyBoard_0.Name = "lblDmrKeyBoard_0"
        Me.lblDmrKeyBoard_0.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_0.TabIndex = 0
        Me.lblDmrKeyBoard_0.Tag = "0"
        Me.lblDmrKeyBoard_0.Text = "lblDmrKeyBoard_0"
        '
        'cboDmrKeyBoard_0
        '
        Me.cboDmrKeyBoard_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_0.FormattingEnabled = True
        Me.cboDmrKeyBoard_0.Location = New System.Drawing.Point(166, 20)
        Me.cboDmrKeyBoard_0.Name = "cboDmrKeyBoard_0"
        Me.cboDmrKeyBoard_0.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_0.TabIndex = 1
        Me.cboDmrKeyBoard_0.Tag = "0"
        '
        'lblDmrKeyBoard_1
        '
        Me.lblDmrKeyBoard_1.Location = New System.Drawing.Point(10, 53)
        Me.lblDmrKeyBoard_1.Name = "lblDmrKeyBoard_1"
        Me.lblDmrKeyBoard_1.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_1.TabIndex = 2
        Me.lblDmrKeyBoard_1.Tag = "6"
        Me.lblDmrKeyBoard_1.Text = "lblDmrKeyBoard_1"
        '
        'cboDmrKeyBoard_1
        '
        Me.cboDmrKeyBoard_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_1.FormattingEnabled = True
        Me.cboDmrKeyBoard_1.Location = New System.Drawing.Point(166, 50)
        Me.cboDmrKeyBoard_1.Name = "cboDmrKeyBoard_1"
        Me.cboDmrKeyBoard_1.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_1.TabIndex = 3
        Me.cboDmrKeyBoard_1.Tag = "6"
        '
        'grbDmrKeyBoard_1
        '
        Me.grbDmrKeyBoard_1.Controls.Add(Me.cboDmrKeyBoard_3)
        Me.grbDmrKeyBoard_1.Controls.Add(Me.lblDmrKeyBoard_3)
        Me.grbDmrKeyBoard_1.Controls.Add(Me.cboDmrKeyBoard_2)
        Me.grbDmrKeyBoard_1.Controls.Add(Me.lblDmrKeyBoard_2)
        Me.grbDmrKeyBoard_1.Location = New System.Drawing.Point(364, 108)
        Me.grbDmrKeyBoard_1.Name = "grbDmrKeyBoard_1"
        Me.grbDmrKeyBoard_1.Size = New System.Drawing.Size(340, 92)
        Me.grbDmrKeyBoard_1.TabIndex = 6
        Me.grbDmrKeyBoard_1.TabStop = False
        Me.grbDmrKeyBoard_1.Tag = "1"
        Me.grbDmrKeyBoard_1.Text = "grbDmrKeyBoard_1"
        '
        'lblDmrKeyBoard_2
        '
        Me.lblDmrKeyBoard_2.Location = New System.Drawing.Point(10, 23)
        Me.lblDmrKeyBoard_2.Name = "lblDmrKeyBoard_2"
        Me.lblDmrKeyBoard_2.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_2.TabIndex = 0
        Me.lblDmrKeyBoard_2.Tag = "1"
        Me.lblDmrKeyBoard_2.Text = "lblDmrKeyBoard_2"
        '
        'cboDmrKeyBoard_2
        '
        Me.cboDmrKeyBoard_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_2.FormattingEnabled = True
        Me.cboDmrKeyBoard_2.Location = New System.Drawing.Point(166, 20)
        Me.cboDmrKeyBoard_2.Name = "cboDmrKeyBoard_2"
        Me.cboDmrKeyBoard_2.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_2.TabIndex = 1
        Me.cboDmrKeyBoard_2.Tag = "1"
        '
        'lblDmrKeyBoard_3
        '
        Me.lblDmrKeyBoard_3.Location = New System.Drawing.Point(10, 53)
        Me.lblDmrKeyBoard_3.Name = "lblDmrKeyBoard_3"
        Me.lblDmrKeyBoard_3.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_3.TabIndex = 2
        Me.lblDmrKeyBoard_3.Tag = "7"
        Me.lblDmrKeyBoard_3.Text = "lblDmrKeyBoard_3"
        '
        'cboDmrKeyBoard_3
        '
        Me.cboDmrKeyBoard_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_3.FormattingEnabled = True
        Me.cboDmrKeyBoard_3.Location = New System.Drawing.Point(166, 50)
        Me.cboDmrKeyBoard_3.Name = "cboDmrKeyBoard_3"
        Me.cboDmrKeyBoard_3.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_3.TabIndex = 3
        Me.cboDmrKeyBoard_3.Tag = "7"
        '
        'grbDmrKeyBoard_2
        '
        Me.grbDmrKeyBoard_2.Controls.Add(Me.cboDmrKeyBoard_5)
        Me.grbDmrKeyBoard_2.Controls.Add(Me.lblDmrKeyBoard_5)
        Me.grbDmrKeyBoard_2.Controls.Add(Me.cboDmrKeyBoard_4)
        Me.grbDmrKeyBoard_2.Controls.Add(Me.lblDmrKeyBoard_4)
        Me.grbDmrKeyBoard_2.Location = New System.Drawing.Point(12, 208)
        Me.grbDmrKeyBoard_2.Name = "grbDmrKeyBoard_2"
        Me.grbDmrKeyBoard_2.Size = New System.Drawing.Size(340, 92)
        Me.grbDmrKeyBoard_2.TabIndex = 7
        Me.grbDmrKeyBoard_2.TabStop = False
        Me.grbDmrKeyBoard_2.Tag = "2"
        Me.grbDmrKeyBoard_2.Text = "grbDmrKeyBoard_2"
        '
        'lblDmrKeyBoard_4
        '
        Me.lblDmrKeyBoard_4.Location = New System.Drawing.Point(10, 23)
        Me.lblDmrKeyBoard_4.Name = "lblDmrKeyBoard_4"
        Me.lblDmrKeyBoard_4.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_4.TabIndex = 0
        Me.lblDmrKeyBoard_4.Tag = "2"
        Me.lblDmrKeyBoard_4.Text = "lblDmrKeyBoard_4"
        '
        'cboDmrKeyBoard_4
        '
        Me.cboDmrKeyBoard_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_4.FormattingEnabled = True
        Me.cboDmrKeyBoard_4.Location = New System.Drawing.Point(166, 20)
        Me.cboDmrKeyBoard_4.Name = "cboDmrKeyBoard_4"
        Me.cboDmrKeyBoard_4.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_4.TabIndex = 1
        Me.cboDmrKeyBoard_4.Tag = "2"
        '
        'lblDmrKeyBoard_5
        '
        Me.lblDmrKeyBoard_5.Location = New System.Drawing.Point(10, 53)
        Me.lblDmrKeyBoard_5.Name = "lblDmrKeyBoard_5"
        Me.lblDmrKeyBoard_5.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_5.TabIndex = 2
        Me.lblDmrKeyBoard_5.Tag = "8"
        Me.lblDmrKeyBoard_5.Text = "lblDmrKeyBoard_5"
        '
        'cboDmrKeyBoard_5
        '
        Me.cboDmrKeyBoard_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_5.FormattingEnabled = True
        Me.cboDmrKeyBoard_5.Location = New System.Drawing.Point(166, 50)
        Me.cboDmrKeyBoard_5.Name = "cboDmrKeyBoard_5"
        Me.cboDmrKeyBoard_5.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_5.TabIndex = 3
        Me.cboDmrKeyBoard_5.Tag = "8"
        '
        'grbDmrKeyBoard_3
        '
        Me.grbDmrKeyBoard_3.Controls.Add(Me.cboDmrKeyBoard_7)
        Me.grbDmrKeyBoard_3.Controls.Add(Me.lblDmrKeyBoard_7)
        Me.grbDmrKeyBoard_3.Controls.Add(Me.cboDmrKeyBoard_6)
        Me.grbDmrKeyBoard_3.Controls.Add(Me.lblDmrKeyBoard_6)
        Me.grbDmrKeyBoard_3.Location = New System.Drawing.Point(364, 208)
        Me.grbDmrKeyBoard_3.Name = "grbDmrKeyBoard_3"
        Me.grbDmrKeyBoard_3.Size = New System.Drawing.Size(340, 92)
        Me.grbDmrKeyBoard_3.TabIndex = 8
        Me.grbDmrKeyBoard_3.TabStop = False
        Me.grbDmrKeyBoard_3.Tag = "3"
        Me.grbDmrKeyBoard_3.Text = "grbDmrKeyBoard_3"
        '
        'lblDmrKeyBoard_6
        '
        Me.lblDmrKeyBoard_6.Location = New System.Drawing.Point(10, 23)
        Me.lblDmrKeyBoard_6.Name = "lblDmrKeyBoard_6"
        Me.lblDmrKeyBoard_6.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_6.TabIndex = 0
        Me.lblDmrKeyBoard_6.Tag = "3"
        Me.lblDmrKeyBoard_6.Text = "lblDmrKeyBoard_6"
        '
        'cboDmrKeyBoard_6
        '
        Me.cboDmrKeyBoard_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_6.FormattingEnabled = True
        Me.cboDmrKeyBoard_6.Location = New System.Drawing.Point(166, 20)
        Me.cboDmrKeyBoard_6.Name = "cboDmrKeyBoard_6"
        Me.cboDmrKeyBoard_6.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_6.TabIndex = 1
        Me.cboDmrKeyBoard_6.Tag = "3"
        '
        'lblDmrKeyBoard_7
        '
        Me.lblDmrKeyBoard_7.Location = New System.Drawing.Point(10, 53)
        Me.lblDmrKeyBoard_7.Name = "lblDmrKeyBoard_7"
        Me.lblDmrKeyBoard_7.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_7.TabIndex = 2
        Me.lblDmrKeyBoard_7.Tag = "9"
        Me.lblDmrKeyBoard_7.Text = "lblDmrKeyBoard_7"
        '
        'cboDmrKeyBoard_7
        '
        Me.cboDmrKeyBoard_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_7.FormattingEnabled = True
        Me.cboDmrKeyBoard_7.Location = New System.Drawing.Point(166, 50)
        Me.cboDmrKeyBoard_7.Name = "cboDmrKeyBoard_7"
        Me.cboDmrKeyBoard_7.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_7.TabIndex = 3
        Me.cboDmrKeyBoard_7.Tag = "9"
        '
        'grbDmrKeyBoard_4
        '
        Me.grbDmrKeyBoard_4.Controls.Add(Me.cboDmrKeyBoard_9)
        Me.grbDmrKeyBoard_4.Controls.Add(Me.lblDmrKeyBoard_9)
        Me.grbDmrKeyBoard_4.Controls.Add(Me.cboDmrKeyBoard_8)
        Me.grbDmrKeyBoard_4.Controls.Add(Me.lblDmrKeyBoard_8)
        Me.grbDmrKeyBoard_4.Location = New System.Drawing.Point(12, 308)
        Me.grbDmrKeyBoard_4.Name = "grbDmrKeyBoard_4"
        Me.grbDmrKeyBoard_4.Size = New System.Drawing.Size(340, 92)
        Me.grbDmrKeyBoard_4.TabIndex = 9
        Me.grbDmrKeyBoard_4.TabStop = False
        Me.grbDmrKeyBoard_4.Tag = "4"
        Me.grbDmrKeyBoard_4.Text = "grbDmrKeyBoard_4"
        '
        'lblDmrKeyBoard_8
        '
        Me.lblDmrKeyBoard_8.Location = New System.Drawing.Point(10, 23)
        Me.lblDmrKeyBoard_8.Name = "lblDmrKeyBoard_8"
        Me.lblDmrKeyBoard_8.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_8.TabIndex = 0
        Me.lblDmrKeyBoard_8.Tag = "4"
        Me.lblDmrKeyBoard_8.Text = "lblDmrKeyBoard_8"
        '
        'cboDmrKeyBoard_8
        '
        Me.cboDmrKeyBoard_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_8.FormattingEnabled = True
        Me.cboDmrKeyBoard_8.Location = New System.Drawing.Point(166, 20)
        Me.cboDmrKeyBoard_8.Name = "cboDmrKeyBoard_8"
        Me.cboDmrKeyBoard_8.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_8.TabIndex = 1
        Me.cboDmrKeyBoard_8.Tag = "4"
        '
        'lblDmrKeyBoard_9
        '
        Me.lblDmrKeyBoard_9.Location = New System.Drawing.Point(10, 53)
        Me.lblDmrKeyBoard_9.Name = "lblDmrKeyBoard_9"
        Me.lblDmrKeyBoard_9.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_9.TabIndex = 2
        Me.lblDmrKeyBoard_9.Tag = "10"
        Me.lblDmrKeyBoard_9.Text = "lblDmrKeyBoard_9"
        '
        'cboDmrKeyBoard_9
        '
        Me.cboDmrKeyBoard_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_9.FormattingEnabled = True
        Me.cboDmrKeyBoard_9.Location = New System.Drawing.Point(166, 50)
        Me.cboDmrKeyBoard_9.Name = "cboDmrKeyBoard_9"
        Me.cboDmrKeyBoard_9.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_9.TabIndex = 3
        Me.cboDmrKeyBoard_9.Tag = "10"
        '
        'grbDmrKeyBoard_5
        '
        Me.grbDmrKeyBoard_5.Controls.Add(Me.cboDmrKeyBoard_11)
        Me.grbDmrKeyBoard_5.Controls.Add(Me.lblDmrKeyBoard_11)
        Me.grbDmrKeyBoard_5.Controls.Add(Me.cboDmrKeyBoard_10)
        Me.grbDmrKeyBoard_5.Controls.Add(Me.lblDmrKeyBoard_10)
        Me.grbDmrKeyBoard_5.Location = New System.Drawing.Point(364, 308)
        Me.grbDmrKeyBoard_5.Name = "grbDmrKeyBoard_5"
        Me.grbDmrKeyBoard_5.Size = New System.Drawing.Size(340, 92)
        Me.grbDmrKeyBoard_5.TabIndex = 10
        Me.grbDmrKeyBoard_5.TabStop = False
        Me.grbDmrKeyBoard_5.Tag = "5"
        Me.grbDmrKeyBoard_5.Text = "grbDmrKeyBoard_5"
        '
        'lblDmrKeyBoard_10
        '
        Me.lblDmrKeyBoard_10.Location = New System.Drawing.Point(10, 23)
        Me.lblDmrKeyBoard_10.Name = "lblDmrKeyBoard_10"
        Me.lblDmrKeyBoard_10.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_10.TabIndex = 0
        Me.lblDmrKeyBoard_10.Tag = "5"
        Me.lblDmrKeyBoard_10.Text = "lblDmrKeyBoard_10"
        '
        'cboDmrKeyBoard_10
        '
        Me.cboDmrKeyBoard_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_10.FormattingEnabled = True
        Me.cboDmrKeyBoard_10.Location = New System.Drawing.Point(166, 20)
        Me.cboDmrKeyBoard_10.Name = "cboDmrKeyBoard_10"
        Me.cboDmrKeyBoard_10.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_10.TabIndex = 1
        Me.cboDmrKeyBoard_10.Tag = "5"
        '
        'lblDmrKeyBoard_11
        '
        Me.lblDmrKeyBoard_11.Location = New System.Drawing.Point(10, 53)
        Me.lblDmrKeyBoard_11.Name = "lblDmrKeyBoard_11"
        Me.lblDmrKeyBoard_11.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrKeyBoard_11.TabIndex = 2
        Me.lblDmrKeyBoard_11.Tag = "11"
        Me.lblDmrKeyBoard_11.Text = "lblDmrKeyBoard_11"
        '
        'cboDmrKeyBoard_11
        '
        Me.cboDmrKeyBoard_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrKeyBoard_11.FormattingEnabled = True
        Me.cboDmrKeyBoard_11.Location = New System.Drawing.Point(166, 50)
        Me.cboDmrKeyBoard_11.Name = "cboDmrKeyBoard_11"
        Me.cboDmrKeyBoard_11.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrKeyBoard_11.TabIndex = 3
        Me.cboDmrKeyBoard_11.Tag = "11"
        '
        'grbDmrKeyBoard_Ot
        '
        Me.grbDmrKeyBoard_Ot.Controls.Add(Me.dgvDmrKeyBoard_0000)
        Me.grbDmrKeyBoard_Ot.Location = New System.Drawing.Point(12, 408)
        Me.grbDmrKeyBoard_Ot.Name = "grbDmrKeyBoard_Ot"
        Me.grbDmrKeyBoard_Ot.Size = New System.Drawing.Size(660, 274)
        Me.grbDmrKeyBoard_Ot.TabIndex = 11
        Me.grbDmrKeyBoard_Ot.TabStop = False
        Me.grbDmrKeyBoard_Ot.Text = "grbDmrKeyBoard_Ot"
        '
        'dgvDmrKeyBoard_0000
        '
        Me.dgvDmrKeyBoard_0000.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDmrKeyBoard_0000.Location = New System.Drawing.Point(10, 20)
        Me.dgvDmrKeyBoard_0000.Name = "dgvDmrKeyBoard_0000"
        Me.dgvDmrKeyBoard_0000.RowTemplate.Height = 23
        Me.dgvDmrKeyBoard_0000.Size = New System.Drawing.Size(640, 240)
        Me.dgvDmrKeyBoard_0000.TabIndex = 0
        Me.dgvDmrKeyBoard_0000.Tag = "0"
        '
        'frmDmrKeyBoard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 696)
        Me.Controls.Add(Me.grbDmrKeyBoard_Ot)
        Me.Controls.Add(Me.grbDmrKeyBoard_5)
        Me.Controls.Add(Me.grbDmrKeyBoard_4)
        Me.Controls.Add(Me.grbDmrKeyBoard_3)
        Me.Controls.Add(Me.grbDmrKeyBoard_2)
        Me.Controls.Add(Me.grbDmrKeyBoard_1)
        Me.Controls.Add(Me.grbDmrKeyBoard_0)
        Me.Controls.Add(Me.chkDmrKeyBoard_0)
        Me.Controls.Add(Me.cboDmrKeyBoard_1000)
        Me.Controls.Add(Me.lblDmrKeyBoard_1000)
        Me.Controls.Add(Me.cboDmrKeyBoard_20)
        Me.Controls.Add(Me.lblDmrKeyBoard_20)
        Me.Name = "frmDmrKeyBoard"
        Me.Text = "frmDmrKeyBoard"
        Me.grbDmrKeyBoard_Ot.ResumeLayout(False)
        Me.grbDmrKeyBoard_Ot.PerformLayout()
        Me.grbDmrKeyBoard_5.ResumeLayout(False)
        Me.grbDmrKeyBoard_5.PerformLayout()
        Me.grbDmrKeyBoard_4.ResumeLayout(False)
        Me.grbDmrKeyBoard_4.PerformLayout()
        Me.grbDmrKeyBoard_3.ResumeLayout(False)
        Me.grbDmrKeyBoard_3.PerformLayout()
        Me.grbDmrKeyBoard_2.ResumeLayout(False)
        Me.grbDmrKeyBoard_2.PerformLayout()
        Me.grbDmrKeyBoard_1.ResumeLayout(False)
        Me.grbDmrKeyBoard_1.PerformLayout()
        Me.grbDmrKeyBoard_0.ResumeLayout(False)
        Me.grbDmrKeyBoard_0.PerformLayout()
        CType(Me.dgvDmrKeyBoard_0000, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDmrKeyBoard_20 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_20 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrKeyBoard_1000 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_1000 As System.Windows.Forms.ComboBox
    Friend WithEvents chkDmrKeyBoard_0 As System.Windows.Forms.CheckBox
    Friend WithEvents grbDmrKeyBoard_0 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDmrKeyBoard_0 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrKeyBoard_1 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_1 As System.Windows.Forms.ComboBox
    Friend WithEvents grbDmrKeyBoard_1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDmrKeyBoard_2 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrKeyBoard_3 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_3 As System.Windows.Forms.ComboBox
    Friend WithEvents grbDmrKeyBoard_2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDmrKeyBoard_4 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrKeyBoard_5 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_5 As System.Windows.Forms.ComboBox
    Friend WithEvents grbDmrKeyBoard_3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDmrKeyBoard_6 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrKeyBoard_7 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_7 As System.Windows.Forms.ComboBox
    Friend WithEvents grbDmrKeyBoard_4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDmrKeyBoard_8 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_8 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrKeyBoard_9 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_9 As System.Windows.Forms.ComboBox
    Friend WithEvents grbDmrKeyBoard_5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDmrKeyBoard_10 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_10 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrKeyBoard_11 As System.Windows.Forms.Label
    Friend WithEvents cboDmrKeyBoard_11 As System.Windows.Forms.ComboBox
    Friend WithEvents grbDmrKeyBoard_Ot As System.Windows.Forms.GroupBox
    Friend WithEvents dgvDmrKeyBoard_0000 As System.Windows.Forms.DataGridView
End Class
