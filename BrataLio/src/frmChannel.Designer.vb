<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChannel
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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
        Me.SplitCont_Channel_0 = New System.Windows.Forms.SplitContainer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkChannel_0 = New System.Windows.Forms.CheckBox()
        Me.radChannel_0 = New System.Windows.Forms.RadioButton()
        Me.radChannel_1 = New System.Windows.Forms.RadioButton()
        Me.radChannel_2 = New System.Windows.Forms.RadioButton()
        Me.radChannel_3 = New System.Windows.Forms.RadioButton()
        Me.radChannel_4 = New System.Windows.Forms.RadioButton()
        Me.radChannel_5 = New System.Windows.Forms.RadioButton()
        Me.radChannel_6 = New System.Windows.Forms.RadioButton()
        Me.radChannel_7 = New System.Windows.Forms.RadioButton()
        Me.radChannel_8 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.SplitCont_Channel_1 = New System.Windows.Forms.SplitContainer()
        Me.btnChannel_0 = New System.Windows.Forms.Button()
        Me.grbChannel_0 = New System.Windows.Forms.GroupBox()
        Me.lblChannel_0 = New System.Windows.Forms.Label()
        Me.cboChannel_0 = New System.Windows.Forms.ComboBox()
        Me.lblChannel_1 = New System.Windows.Forms.Label()
        Me.cboChannel_1 = New System.Windows.Forms.ComboBox()
        Me.radChannel_17 = New System.Windows.Forms.RadioButton()
        Me.radChannel_18 = New System.Windows.Forms.RadioButton()
        Me.grbChannel_1 = New System.Windows.Forms.GroupBox()
        Me.chkChannel_1 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_2 = New System.Windows.Forms.Label()
        Me.cboChannel_2 = New System.Windows.Forms.ComboBox()
        Me.lblChannel_3 = New System.Windows.Forms.Label()
        Me.cboChannel_3 = New System.Windows.Forms.ComboBox()
        Me.lblChannel_4 = New System.Windows.Forms.Label()
        Me.cboChannel_4 = New System.Windows.Forms.ComboBox()
        Me.radChannel_10 = New System.Windows.Forms.RadioButton()
        Me.radChannel_11 = New System.Windows.Forms.RadioButton()
        Me.grbChannel_2 = New System.Windows.Forms.GroupBox()
        Me.chkChannel_2 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_5 = New System.Windows.Forms.Label()
        Me.cboChannel_5 = New System.Windows.Forms.ComboBox()
        Me.lblChannel_6 = New System.Windows.Forms.Label()
        Me.cboChannel_6 = New System.Windows.Forms.ComboBox()
        Me.radChannel_12 = New System.Windows.Forms.RadioButton()
        Me.radChannel_13 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.radChannel_14 = New System.Windows.Forms.RadioButton()
        Me.radChannel_15 = New System.Windows.Forms.RadioButton()
        Me.radChannel_16 = New System.Windows.Forms.RadioButton()
        Me.chkChannel_3 = New System.Windows.Forms.CheckBox()
        Me.grbChannel_3 = New System.Windows.Forms.GroupBox()
        Me.lblChannel_7 = New System.Windows.Forms.Label()
        Me.cboChannel_7 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_7 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_8 = New System.Windows.Forms.Label()
        Me.cboChannel_8 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_8 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_9 = New System.Windows.Forms.Label()
        Me.cboChannel_9 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_9 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_10 = New System.Windows.Forms.Label()
        Me.cboChannel_10 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_10 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_11 = New System.Windows.Forms.Label()
        Me.cboChannel_11 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_11 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_12 = New System.Windows.Forms.Label()
        Me.cboChannel_12 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_12 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_13 = New System.Windows.Forms.Label()
        Me.cboChannel_13 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_13 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_14 = New System.Windows.Forms.Label()
        Me.cboChannel_14 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_14 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_15 = New System.Windows.Forms.Label()
        Me.cboChannel_15 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_15 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_16 = New System.Windows.Forms.Label()
        Me.cboChannel_16 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_16 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_17 = New System.Windows.Forms.Label()
        Me.cboChannel_17 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_17 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_18 = New System.Windows.Forms.Label()
        Me.cboChannel_18 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_18 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_19 = New System.Windows.Forms.Label()
        Me.cboChannel_19 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_19 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_20 = New System.Windows.Forms.Label()
        Me.cboChannel_20 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_20 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_21 = New System.Windows.Forms.Label()
        Me.cboChannel_21 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_21 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_22 = New System.Windows.Forms.Label()
        Me.cboChannel_22 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_22 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_23 = New System.Windows.Forms.Label()
        Me.cboChannel_23 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_23 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_24 = New System.Windows.Forms.Label()
        Me.cboChannel_24 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_24 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_25 = New System.Windows.Forms.Label()
        Me.cboChannel_25 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_25 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_26 = New System.Windows.Forms.Label()
        Me.cboChannel_26 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_26 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_27 = New System.Windows.Forms.Label()
        Me.cboChannel_27 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_27 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_28 = New System.Windows.Forms.Label()
        Me.cboChannel_28 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_28 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_29 = New System.Windows.Forms.Label()
        Me.cboChannel_29 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_29 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_30 = New System.Windows.Forms.Label()
        Me.cboChannel_30 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_30 = New System.Windows.Forms.CheckBox()
        Me.lblChannel_31 = New System.Windows.Forms.Label()
        Me.cboChannel_31 = New System.Windows.Forms.ComboBox()
        Me.chkChannel_31 = New System.Windows.Forms.CheckBox()
        Me.SplitCont_Channel_2 = New System.Windows.Forms.SplitContainer()
        Me.vsChannel_0 = New System.Windows.Forms.VScrollBar()
        Me.txtChannel_500 = New System.Windows.Forms.TextBox()
        Me.cboChannel_500 = New System.Windows.Forms.ComboBox()
        Me.cboChannel_600 = New System.Windows.Forms.ComboBox()
        Me.dgvChInfo = New System.Windows.Forms.DataGridView()
        Me.tmrChannel_0 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.SplitCont_Channel_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCont_Channel_0.Panel1.SuspendLayout()
        Me.SplitCont_Channel_0.Panel2.SuspendLayout()
        Me.SplitCont_Channel_0.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitCont_Channel_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCont_Channel_1.Panel1.SuspendLayout()
        Me.SplitCont_Channel_1.Panel2.SuspendLayout()
        Me.SplitCont_Channel_1.SuspendLayout()
        Me.grbChannel_0.SuspendLayout()
        Me.grbChannel_1.SuspendLayout()
        Me.grbChannel_2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grbChannel_3.SuspendLayout()
        CType(Me.SplitCont_Channel_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCont_Channel_2.Panel1.SuspendLayout()
        Me.SplitCont_Channel_2.Panel2.SuspendLayout()
        Me.SplitCont_Channel_2.SuspendLayout()
        CType(Me.dgvChInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitCont_Channel_0
        '
        Me.SplitCont_Channel_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCont_Channel_0.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitCont_Channel_0.IsSplitterFixed = True
        Me.SplitCont_Channel_0.Location = New System.Drawing.Point(0, 0)
        Me.SplitCont_Channel_0.Name = "SplitCont_Channel_0"
        Me.SplitCont_Channel_0.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitCont_Channel_0.Panel1
        '
        Me.SplitCont_Channel_0.Panel1.Controls.Add(Me.RadioButton8)
        Me.SplitCont_Channel_0.Panel1.Controls.Add(Me.RadioButton7)
        Me.SplitCont_Channel_0.Panel1.Controls.Add(Me.RadioButton6)
        Me.SplitCont_Channel_0.Panel1.Controls.Add(Me.RadioButton5)
        Me.SplitCont_Channel_0.Panel1.Controls.Add(Me.RadioButton4)
        Me.SplitCont_Channel_0.Panel1.Controls.Add(Me.RadioButton3)
        Me.SplitCont_Channel_0.Panel1.Controls.Add(Me.RadioButton2)
        Me.SplitCont_Channel_0.Panel1.Controls.Add(Me.RadioButton1)
        Me.SplitCont_Channel_0.Panel1.Controls.Add(Me.Label3)
        Me.SplitCont_Channel_0.Panel1.Controls.Add(Me.Label2)
        Me.SplitCont_Channel_0.Panel1.Controls.Add(Me.Label1)
        Me.SplitCont_Channel_0.Panel1.Controls.Add(Me.Panel2)
        '
        'SplitCont_Channel_0.Panel2
        '
        Me.SplitCont_Channel_0.Panel2.Controls.Add(Me.SplitCont_Channel_1)
        Me.SplitCont_Channel_0.Size = New System.Drawing.Size(1004, 720)
        Me.SplitCont_Channel_0.SplitterDistance = 56
        Me.SplitCont_Channel_0.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.radChannel_8)
        Me.Panel2.Controls.Add(Me.radChannel_7)
        Me.Panel2.Controls.Add(Me.radChannel_6)
        Me.Panel2.Controls.Add(Me.radChannel_5)
        Me.Panel2.Controls.Add(Me.radChannel_4)
        Me.Panel2.Controls.Add(Me.radChannel_3)
        Me.Panel2.Controls.Add(Me.radChannel_2)
        Me.Panel2.Controls.Add(Me.radChannel_1)
        Me.Panel2.Controls.Add(Me.radChannel_0)
        Me.Panel2.Controls.Add(Me.chkChannel_0)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1004, 28)
        Me.Panel2.TabIndex = 0
        '
        'chkChannel_0
        '
        Me.chkChannel_0.Location = New System.Drawing.Point(3, 4)
        Me.chkChannel_0.Name = "chkChannel_0"
        Me.chkChannel_0.Size = New System.Drawing.Size(100, 20)
        Me.chkChannel_0.TabIndex = 0
        Me.chkChannel_0.Tag = "0"
        Me.chkChannel_0.Text = "chkChannel_0"
        Me.chkChannel_0.UseVisualStyleBackColor = True
        '
        'radChannel_0
        '
        Me.radChannel_0.Location = New System.Drawing.Point(108, 4)
        Me.radChannel_0.Name = "radChannel_0"
        Me.radChannel_0.Size = New System.Drawing.Size(90, 20)
        Me.radChannel_0.TabIndex = 1
        Me.radChannel_0.Tag = "0"
        Me.radChannel_0.Text = "radChannel_0"
        Me.radChannel_0.UseVisualStyleBackColor = True
        '
        'radChannel_1
        '
        Me.radChannel_1.Location = New System.Drawing.Point(204, 4)
        Me.radChannel_1.Name = "radChannel_1"
        Me.radChannel_1.Size = New System.Drawing.Size(90, 20)
        Me.radChannel_1.TabIndex = 2
        Me.radChannel_1.Tag = "1"
        Me.radChannel_1.Text = "radChannel_1"
        Me.radChannel_1.UseVisualStyleBackColor = True
        '
        'radChannel_2
        '
        Me.radChannel_2.Location = New System.Drawing.Point(300, 4)
        Me.radChannel_2.Name = "radChannel_2"
        Me.radChannel_2.Size = New System.Drawing.Size(90, 20)
        Me.radChannel_2.TabIndex = 3
        Me.radChannel_2.Tag = "2"
        Me.radChannel_2.Text = "radChannel_2"
        Me.radChannel_2.UseVisualStyleBackColor = True
        '
        'radChannel_3
        '
        Me.radChannel_3.Location = New System.Drawing.Point(396, 4)
        Me.radChannel_3.Name = "radChannel_3"
        Me.radChannel_3.Size = New System.Drawing.Size(90, 20)
        Me.radChannel_3.TabIndex = 4
        Me.radChannel_3.Tag = "3"
        Me.radChannel_3.Text = "radChannel_3"
        Me.radChannel_3.UseVisualStyleBackColor = True
        '
        'radChannel_4
        '
        Me.radChannel_4.Location = New System.Drawing.Point(492, 4)
        Me.radChannel_4.Name = "radChannel_4"
        Me.radChannel_4.Size = New System.Drawing.Size(90, 20)
        Me.radChannel_4.TabIndex = 5
        Me.radChannel_4.Tag = "4"
        Me.radChannel_4.Text = "radChannel_4"
        Me.radChannel_4.UseVisualStyleBackColor = True
        '
        'radChannel_5
        '
        Me.radChannel_5.Location = New System.Drawing.Point(588, 4)
        Me.radChannel_5.Name = "radChannel_5"
        Me.radChannel_5.Size = New System.Drawing.Size(90, 20)
        Me.radChannel_5.TabIndex = 6
        Me.radChannel_5.Tag = "5"
        Me.radChannel_5.Text = "radChannel_5"
        Me.radChannel_5.UseVisualStyleBackColor = True
        '
        'radChannel_6
        '
        Me.radChannel_6.Location = New System.Drawing.Point(684, 4)
        Me.radChannel_6.Name = "radChannel_6"
        Me.radChannel_6.Size = New System.Drawing.Size(90, 20)
        Me.radChannel_6.TabIndex = 7
        Me.radChannel_6.Tag = "6"
        Me.radChannel_6.Text = "radChannel_6"
        Me.radChannel_6.UseVisualStyleBackColor = True
        '
        'radChannel_7
        '
        Me.radChannel_7.Location = New System.Drawing.Point(780, 4)
        Me.radChannel_7.Name = "radChannel_7"
        Me.radChannel_7.Size = New System.Drawing.Size(90, 20)
        Me.radChannel_7.TabIndex = 8
        Me.radChannel_7.Tag = "7"
        Me.radChannel_7.Text = "radChannel_7"
        Me.radChannel_7.UseVisualStyleBackColor = True
        '
        'radChannel_8
        '
        Me.radChannel_8.Location = New System.Drawing.Point(876, 4)
        Me.radChannel_8.Name = "radChannel_8"
        Me.radChannel_8.Size = New System.Drawing.Size(90, 20)
        Me.radChannel_8.TabIndex = 9
        Me.radChannel_8.Tag = "8"
        Me.radChannel_8.Text = "radChannel_8"
        Me.radChannel_8.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Label1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(69, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Label2"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(135, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Label3"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(201, 32)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 20)
        Me.RadioButton1.TabIndex = 4
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(297, 32)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(90, 20)
        Me.RadioButton2.TabIndex = 5
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(393, 32)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(90, 20)
        Me.RadioButton3.TabIndex = 6
        Me.RadioButton3.Text = "RadioButton3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(489, 32)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(90, 20)
        Me.RadioButton4.TabIndex = 7
        Me.RadioButton4.Text = "RadioButton4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(585, 32)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(90, 20)
        Me.RadioButton5.TabIndex = 8
        Me.RadioButton5.Text = "RadioButton5"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(681, 32)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(90, 20)
        Me.RadioButton6.TabIndex = 9
        Me.RadioButton6.Text = "RadioButton6"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(777, 32)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(90, 20)
        Me.RadioButton7.TabIndex = 10
        Me.RadioButton7.Text = "RadioButton7"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(873, 32)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(90, 20)
        Me.RadioButton8.TabIndex = 11
        Me.RadioButton8.Text = "RadioButton8"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'SplitCont_Channel_1
        '
        Me.SplitCont_Channel_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCont_Channel_1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitCont_Channel_1.Location = New System.Drawing.Point(0, 0)
        Me.SplitCont_Channel_1.Name = "SplitCont_Channel_1"
        '
        'SplitCont_Channel_1.Panel1
        '
        Me.SplitCont_Channel_1.Panel1.AutoScroll = True
        Me.SplitCont_Channel_1.Panel1.Controls.Add(Me.grbChannel_3)
        Me.SplitCont_Channel_1.Panel1.Controls.Add(Me.chkChannel_3)
        Me.SplitCont_Channel_1.Panel1.Controls.Add(Me.grbChannel_2)
        Me.SplitCont_Channel_1.Panel1.Controls.Add(Me.grbChannel_1)
        Me.SplitCont_Channel_1.Panel1.Controls.Add(Me.grbChannel_0)
        Me.SplitCont_Channel_1.Panel1.Controls.Add(Me.btnChannel_0)
        '
        'SplitCont_Channel_1.Panel2
        '
        Me.SplitCont_Channel_1.Panel2.Controls.Add(Me.SplitCont_Channel_2)
        Me.SplitCont_Channel_1.Size = New System.Drawing.Size(1004, 660)
        Me.SplitCont_Channel_1.SplitterDistance = 380
        Me.SplitCont_Channel_1.TabIndex = 0
        '
        'btnChannel_0
        '
        Me.btnChannel_0.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnChannel_0.Location = New System.Drawing.Point(0, 630)
        Me.btnChannel_0.Name = "btnChannel_0"
        Me.btnChannel_0.Size = New System.Drawing.Size(380, 30)
        Me.btnChannel_0.TabIndex = 0
        Me.btnChannel_0.Tag = "0"
        Me.btnChannel_0.Text = "btnChannel_0"
        Me.btnChannel_0.UseVisualStyleBackColor = True
        '
        'grbChannel_0
        '
        Me.grbChannel_0.Controls.Add(Me.radChannel_18)
        Me.grbChannel_0.Controls.Add(Me.radChannel_17)
        Me.grbChannel_0.Controls.Add(Me.cboChannel_1)
        Me.grbChannel_0.Controls.Add(Me.lblChannel_1)
        Me.grbChannel_0.Controls.Add(Me.cboChannel_0)
        Me.grbChannel_0.Controls.Add(Me.lblChannel_0)
        Me.grbChannel_0.Location = New System.Drawing.Point(3, 3)
        Me.grbChannel_0.Name = "grbChannel_0"
        Me.grbChannel_0.Size = New System.Drawing.Size(350, 86)
        Me.grbChannel_0.TabIndex = 1
        Me.grbChannel_0.TabStop = False
        Me.grbChannel_0.Tag = "0"
        Me.grbChannel_0.Text = "grbChannel_0"
        '
        'lblChannel_0
        '
        Me.lblChannel_0.Location = New System.Drawing.Point(15, 16)
        Me.lblChannel_0.Name = "lblChannel_0"
        Me.lblChannel_0.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_0.TabIndex = 0
        Me.lblChannel_0.Tag = "0"
        Me.lblChannel_0.Text = "lblChannel_0"
        '
        'cboChannel_0
        '
        Me.cboChannel_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_0.FormattingEnabled = True
        Me.cboChannel_0.Location = New System.Drawing.Point(116, 13)
        Me.cboChannel_0.Name = "cboChannel_0"
        Me.cboChannel_0.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_0.TabIndex = 1
        Me.cboChannel_0.Tag = "0"
        '
        'lblChannel_1
        '
        Me.lblChannel_1.Location = New System.Drawing.Point(15, 40)
        Me.lblChannel_1.Name = "lblChannel_1"
        Me.lblChannel_1.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_1.TabIndex = 2
        Me.lblChannel_1.Tag = "1"
        Me.lblChannel_1.Text = "lblChannel_1"
        '
        'cboChannel_1
        '
        Me.cboChannel_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_1.FormattingEnabled = True
        Me.cboChannel_1.Location = New System.Drawing.Point(116, 37)
        Me.cboChannel_1.Name = "cboChannel_1"
        Me.cboChannel_1.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_1.TabIndex = 3
        Me.cboChannel_1.Tag = "1"
        '
        'radChannel_17
        '
        Me.radChannel_17.Location = New System.Drawing.Point(15, 61)
        Me.radChannel_17.Name = "radChannel_17"
        Me.radChannel_17.Size = New System.Drawing.Size(110, 20)
        Me.radChannel_17.TabIndex = 4
        Me.radChannel_17.Tag = "17"
        Me.radChannel_17.Text = "radChannel_17"
        Me.radChannel_17.UseVisualStyleBackColor = True
        '
        'radChannel_18
        '
        Me.radChannel_18.Location = New System.Drawing.Point(160, 61)
        Me.radChannel_18.Name = "radChannel_18"
        Me.radChannel_18.Size = New System.Drawing.Size(110, 20)
        Me.radChannel_18.TabIndex = 5
        Me.radChannel_18.Tag = "18"
        Me.radChannel_18.Text = "radChannel_18"
        Me.radChannel_18.UseVisualStyleBackColor = True
        '
        'grbChannel_1
        '
        Me.grbChannel_1.Controls.Add(Me.radChannel_11)
        Me.grbChannel_1.Controls.Add(Me.radChannel_10)
        Me.grbChannel_1.Controls.Add(Me.cboChannel_4)
        Me.grbChannel_1.Controls.Add(Me.lblChannel_4)
        Me.grbChannel_1.Controls.Add(Me.cboChannel_3)
        Me.grbChannel_1.Controls.Add(Me.lblChannel_3)
        Me.grbChannel_1.Controls.Add(Me.cboChannel_2)
        Me.grbChannel_1.Controls.Add(Me.lblChannel_2)
        Me.grbChannel_1.Controls.Add(Me.chkChannel_1)
        Me.grbChannel_1.Location = New System.Drawing.Point(3, 95)
        Me.grbChannel_1.Name = "grbChannel_1"
        Me.grbChannel_1.Size = New System.Drawing.Size(350, 140)
        Me.grbChannel_1.TabIndex = 2
        Me.grbChannel_1.TabStop = False
        Me.grbChannel_1.Tag = "1"
        Me.grbChannel_1.Text = "grbChannel_1"
        '
        'chkChannel_1
        '
        Me.chkChannel_1.Location = New System.Drawing.Point(15, 16)
        Me.chkChannel_1.Name = "chkChannel_1"
        Me.chkChannel_1.Size = New System.Drawing.Size(200, 20)
        Me.chkChannel_1.TabIndex = 0
        Me.chkChannel_1.Tag = "1"
        Me.chkChannel_1.Text = "chkChannel_1"
        Me.chkChannel_1.UseVisualStyleBackColor = True
        '
        'lblChannel_2
        '
        Me.lblChannel_2.Location = New System.Drawing.Point(15, 42)
        Me.lblChannel_2.Name = "lblChannel_2"
        Me.lblChannel_2.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_2.TabIndex = 1
        Me.lblChannel_2.Tag = "2"
        Me.lblChannel_2.Text = "lblChannel_2"
        '
        'cboChannel_2
        '
        Me.cboChannel_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboChannel_2.FormattingEnabled = True
        Me.cboChannel_2.Location = New System.Drawing.Point(116, 39)
        Me.cboChannel_2.Name = "cboChannel_2"
        Me.cboChannel_2.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_2.TabIndex = 2
        Me.cboChannel_2.Tag = "2"
        '
        'lblChannel_3
        '
        Me.lblChannel_3.Location = New System.Drawing.Point(15, 68)
        Me.lblChannel_3.Name = "lblChannel_3"
        Me.lblChannel_3.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_3.TabIndex = 3
        Me.lblChannel_3.Tag = "3"
        Me.lblChannel_3.Text = "lblChannel_3"
        '
        'cboChannel_3
        '
        Me.cboChannel_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboChannel_3.FormattingEnabled = True
        Me.cboChannel_3.Location = New System.Drawing.Point(116, 65)
        Me.cboChannel_3.Name = "cboChannel_3"
        Me.cboChannel_3.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_3.TabIndex = 4
        Me.cboChannel_3.Tag = "3"
        '
        'lblChannel_4
        '
        Me.lblChannel_4.Location = New System.Drawing.Point(15, 94)
        Me.lblChannel_4.Name = "lblChannel_4"
        Me.lblChannel_4.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_4.TabIndex = 5
        Me.lblChannel_4.Tag = "4"
        Me.lblChannel_4.Text = "lblChannel_4"
        '
        'cboChannel_4
        '
        Me.cboChannel_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboChannel_4.FormattingEnabled = True
        Me.cboChannel_4.Location = New System.Drawing.Point(116, 91)
        Me.cboChannel_4.Name = "cboChannel_4"
        Me.cboChannel_4.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_4.TabIndex = 6
        Me.cboChannel_4.Tag = "4"
        '
        'radChannel_10
        '
        Me.radChannel_10.Location = New System.Drawing.Point(15, 114)
        Me.radChannel_10.Name = "radChannel_10"
        Me.radChannel_10.Size = New System.Drawing.Size(110, 20)
        Me.radChannel_10.TabIndex = 7
        Me.radChannel_10.Tag = "10"
        Me.radChannel_10.Text = "radChannel_10"
        Me.radChannel_10.UseVisualStyleBackColor = True
        '
        'radChannel_11
        '
        Me.radChannel_11.Location = New System.Drawing.Point(160, 114)
        Me.radChannel_11.Name = "radChannel_11"
        Me.radChannel_11.Size = New System.Drawing.Size(110, 20)
        Me.radChannel_11.TabIndex = 8
        Me.radChannel_11.Tag = "11"
        Me.radChannel_11.Text = "radChannel_11"
        Me.radChannel_11.UseVisualStyleBackColor = True
        '
        'grbChannel_2
        '
        Me.grbChannel_2.Controls.Add(Me.Panel1)
        Me.grbChannel_2.Controls.Add(Me.radChannel_13)
        Me.grbChannel_2.Controls.Add(Me.radChannel_12)
        Me.grbChannel_2.Controls.Add(Me.cboChannel_6)
        Me.grbChannel_2.Controls.Add(Me.lblChannel_6)
        Me.grbChannel_2.Controls.Add(Me.cboChannel_5)
        Me.grbChannel_2.Controls.Add(Me.lblChannel_5)
        Me.grbChannel_2.Controls.Add(Me.chkChannel_2)
        Me.grbChannel_2.Location = New System.Drawing.Point(3, 241)
        Me.grbChannel_2.Name = "grbChannel_2"
        Me.grbChannel_2.Size = New System.Drawing.Size(350, 146)
        Me.grbChannel_2.TabIndex = 3
        Me.grbChannel_2.TabStop = False
        Me.grbChannel_2.Tag = "2"
        Me.grbChannel_2.Text = "grbChannel_2"
        '
        'chkChannel_2
        '
        Me.chkChannel_2.Location = New System.Drawing.Point(15, 16)
        Me.chkChannel_2.Name = "chkChannel_2"
        Me.chkChannel_2.Size = New System.Drawing.Size(200, 20)
        Me.chkChannel_2.TabIndex = 0
        Me.chkChannel_2.Tag = "2"
        Me.chkChannel_2.Text = "chkChannel_2"
        Me.chkChannel_2.UseVisualStyleBackColor = True
        '
        'lblChannel_5
        '
        Me.lblChannel_5.Location = New System.Drawing.Point(15, 42)
        Me.lblChannel_5.Name = "lblChannel_5"
        Me.lblChannel_5.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_5.TabIndex = 1
        Me.lblChannel_5.Tag = "5"
        Me.lblChannel_5.Text = "lblChannel_5"
        '
        'cboChannel_5
        '
        Me.cboChannel_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_5.FormattingEnabled = True
        Me.cboChannel_5.Location = New System.Drawing.Point(116, 39)
        Me.cboChannel_5.Name = "cboChannel_5"
        Me.cboChannel_5.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_5.TabIndex = 2
        Me.cboChannel_5.Tag = "5"
        '
        'lblChannel_6
        '
        Me.lblChannel_6.Location = New System.Drawing.Point(15, 68)
        Me.lblChannel_6.Name = "lblChannel_6"
        Me.lblChannel_6.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_6.TabIndex = 3
        Me.lblChannel_6.Tag = "6"
        Me.lblChannel_6.Text = "lblChannel_6"
        '
        'cboChannel_6
        '
        Me.cboChannel_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_6.FormattingEnabled = True
        Me.cboChannel_6.Location = New System.Drawing.Point(116, 65)
        Me.cboChannel_6.Name = "cboChannel_6"
        Me.cboChannel_6.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_6.TabIndex = 4
        Me.cboChannel_6.Tag = "6"
        '
        'radChannel_12
        '
        Me.radChannel_12.Location = New System.Drawing.Point(15, 92)
        Me.radChannel_12.Name = "radChannel_12"
        Me.radChannel_12.Size = New System.Drawing.Size(110, 20)
        Me.radChannel_12.TabIndex = 5
        Me.radChannel_12.Tag = "12"
        Me.radChannel_12.Text = "radChannel_12"
        Me.radChannel_12.UseVisualStyleBackColor = True
        '
        'radChannel_13
        '
        Me.radChannel_13.Location = New System.Drawing.Point(160, 92)
        Me.radChannel_13.Name = "radChannel_13"
        Me.radChannel_13.Size = New System.Drawing.Size(110, 20)
        Me.radChannel_13.TabIndex = 6
        Me.radChannel_13.Tag = "13"
        Me.radChannel_13.Text = "radChannel_13"
        Me.radChannel_13.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.radChannel_16)
        Me.Panel1.Controls.Add(Me.radChannel_15)
        Me.Panel1.Controls.Add(Me.radChannel_14)
        Me.Panel1.Location = New System.Drawing.Point(6, 114)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(338, 26)
        Me.Panel1.TabIndex = 7
        '
        'radChannel_14
        '
        Me.radChannel_14.Location = New System.Drawing.Point(3, 3)
        Me.radChannel_14.Name = "radChannel_14"
        Me.radChannel_14.Size = New System.Drawing.Size(108, 20)
        Me.radChannel_14.TabIndex = 0
        Me.radChannel_14.Tag = "14"
        Me.radChannel_14.Text = "radChannel_14"
        Me.radChannel_14.UseVisualStyleBackColor = True
        '
        'radChannel_15
        '
        Me.radChannel_15.Location = New System.Drawing.Point(113, 3)
        Me.radChannel_15.Name = "radChannel_15"
        Me.radChannel_15.Size = New System.Drawing.Size(108, 20)
        Me.radChannel_15.TabIndex = 1
        Me.radChannel_15.Tag = "15"
        Me.radChannel_15.Text = "radChannel_15"
        Me.radChannel_15.UseVisualStyleBackColor = True
        '
        'radChannel_16
        '
        Me.radChannel_16.Location = New System.Drawing.Point(223, 3)
        Me.radChannel_16.Name = "radChannel_16"
        Me.radChannel_16.Size = New System.Drawing.Size(108, 20)
        Me.radChannel_16.TabIndex = 2
        Me.radChannel_16.Tag = "16"
        Me.radChannel_16.Text = "radChannel_16"
        Me.radChannel_16.UseVisualStyleBackColor = True
        '
        'chkChannel_3
        '
        Me.chkChannel_3.Location = New System.Drawing.Point(9, 393)
        Me.chkChannel_3.Name = "chkChannel_3"
        Me.chkChannel_3.Size = New System.Drawing.Size(200, 20)
        Me.chkChannel_3.TabIndex = 4
        Me.chkChannel_3.Tag = "3"
        Me.chkChannel_3.Text = "chkChannel_3"
        Me.chkChannel_3.UseVisualStyleBackColor = True
        '
        'grbChannel_3
        '
        Me.grbChannel_3.Controls.Add(Me.chkChannel_31)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_31)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_31)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_30)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_30)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_30)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_29)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_29)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_29)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_28)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_28)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_28)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_27)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_27)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_27)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_26)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_26)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_26)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_25)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_25)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_25)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_24)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_24)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_24)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_23)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_23)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_23)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_22)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_22)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_22)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_21)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_21)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_21)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_20)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_20)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_20)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_19)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_19)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_19)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_18)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_18)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_18)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_17)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_17)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_17)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_16)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_16)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_16)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_15)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_15)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_15)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_14)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_14)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_14)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_13)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_13)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_13)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_12)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_12)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_12)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_11)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_11)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_11)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_10)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_10)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_10)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_9)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_9)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_9)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_8)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_8)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_8)
        Me.grbChannel_3.Controls.Add(Me.chkChannel_7)
        Me.grbChannel_3.Controls.Add(Me.cboChannel_7)
        Me.grbChannel_3.Controls.Add(Me.lblChannel_7)
        Me.grbChannel_3.Location = New System.Drawing.Point(3, 417)
        Me.grbChannel_3.Name = "grbChannel_3"
        Me.grbChannel_3.Size = New System.Drawing.Size(350, 716)
        Me.grbChannel_3.TabIndex = 5
        Me.grbChannel_3.TabStop = False
        Me.grbChannel_3.Tag = "3"
        Me.grbChannel_3.Text = "grbChannel_3"
        '
        'lblChannel_7
        '
        Me.lblChannel_7.Location = New System.Drawing.Point(15, 19)
        Me.lblChannel_7.Name = "lblChannel_7"
        Me.lblChannel_7.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_7.TabIndex = 0
        Me.lblChannel_7.Tag = "7"
        Me.lblChannel_7.Text = "lblChannel_7"
        Me.lblChannel_7.Visible = False
        '
        'cboChannel_7
        '
        Me.cboChannel_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_7.FormattingEnabled = True
        Me.cboChannel_7.Location = New System.Drawing.Point(116, 16)
        Me.cboChannel_7.Name = "cboChannel_7"
        Me.cboChannel_7.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_7.TabIndex = 1
        Me.cboChannel_7.Tag = "7"
        Me.cboChannel_7.Visible = False
        '
        'chkChannel_7
        '
        Me.chkChannel_7.Location = New System.Drawing.Point(221, 16)
        Me.chkChannel_7.Name = "chkChannel_7"
        Me.chkChannel_7.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_7.TabIndex = 2
        Me.chkChannel_7.Tag = "7"
        Me.chkChannel_7.Text = "chkChannel_7"
        Me.chkChannel_7.UseVisualStyleBackColor = True
        Me.chkChannel_7.Visible = False
        '
        'lblChannel_8
        '
        Me.lblChannel_8.Location = New System.Drawing.Point(15, 47)
        Me.lblChannel_8.Name = "lblChannel_8"
        Me.lblChannel_8.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_8.TabIndex = 3
        Me.lblChannel_8.Tag = "8"
        Me.lblChannel_8.Text = "lblChannel_8"
        Me.lblChannel_8.Visible = False
        '
        'cboChannel_8
        '
        Me.cboChannel_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_8.FormattingEnabled = True
        Me.cboChannel_8.Location = New System.Drawing.Point(116, 44)
        Me.cboChannel_8.Name = "cboChannel_8"
        Me.cboChannel_8.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_8.TabIndex = 4
        Me.cboChannel_8.Tag = "8"
        Me.cboChannel_8.Visible = False
        '
        'chkChannel_8
        '
        Me.chkChannel_8.Location = New System.Drawing.Point(221, 44)
        Me.chkChannel_8.Name = "chkChannel_8"
        Me.chkChannel_8.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_8.TabIndex = 5
        Me.chkChannel_8.Tag = "8"
        Me.chkChannel_8.Text = "chkChannel_8"
        Me.chkChannel_8.UseVisualStyleBackColor = True
        Me.chkChannel_8.Visible = False
        '
        'lblChannel_9
        '
        Me.lblChannel_9.Location = New System.Drawing.Point(15, 75)
        Me.lblChannel_9.Name = "lblChannel_9"
        Me.lblChannel_9.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_9.TabIndex = 6
        Me.lblChannel_9.Tag = "9"
        Me.lblChannel_9.Text = "lblChannel_9"
        Me.lblChannel_9.Visible = False
        '
        'cboChannel_9
        '
        Me.cboChannel_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_9.FormattingEnabled = True
        Me.cboChannel_9.Location = New System.Drawing.Point(116, 72)
        Me.cboChannel_9.Name = "cboChannel_9"
        Me.cboChannel_9.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_9.TabIndex = 7
        Me.cboChannel_9.Tag = "9"
        Me.cboChannel_9.Visible = False
        '
        'chkChannel_9
        '
        Me.chkChannel_9.Location = New System.Drawing.Point(221, 72)
        Me.chkChannel_9.Name = "chkChannel_9"
        Me.chkChannel_9.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_9.TabIndex = 8
        Me.chkChannel_9.Tag = "9"
        Me.chkChannel_9.Text = "chkChannel_9"
        Me.chkChannel_9.UseVisualStyleBackColor = True
        Me.chkChannel_9.Visible = False
        '
        'lblChannel_10
        '
        Me.lblChannel_10.Location = New System.Drawing.Point(15, 103)
        Me.lblChannel_10.Name = "lblChannel_10"
        Me.lblChannel_10.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_10.TabIndex = 9
        Me.lblChannel_10.Tag = "10"
        Me.lblChannel_10.Text = "lblChannel_10"
        Me.lblChannel_10.Visible = False
        '
        'cboChannel_10
        '
        Me.cboChannel_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_10.FormattingEnabled = True
        Me.cboChannel_10.Location = New System.Drawing.Point(116, 100)
        Me.cboChannel_10.Name = "cboChannel_10"
        Me.cboChannel_10.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_10.TabIndex = 10
        Me.cboChannel_10.Tag = "10"
        Me.cboChannel_10.Visible = False
        '
        'chkChannel_10
        '
        Me.chkChannel_10.Location = New System.Drawing.Point(221, 100)
        Me.chkChannel_10.Name = "chkChannel_10"
        Me.chkChannel_10.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_10.TabIndex = 11
        Me.chkChannel_10.Tag = "10"
        Me.chkChannel_10.Text = "chkChannel_10"
        Me.chkChannel_10.UseVisualStyleBackColor = True
        Me.chkChannel_10.Visible = False
        '
        'lblChannel_11
        '
        Me.lblChannel_11.Location = New System.Drawing.Point(15, 131)
        Me.lblChannel_11.Name = "lblChannel_11"
        Me.lblChannel_11.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_11.TabIndex = 12
        Me.lblChannel_11.Tag = "11"
        Me.lblChannel_11.Text = "lblChannel_11"
        Me.lblChannel_11.Visible = False
        '
        'cboChannel_11
        '
        Me.cboChannel_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_11.FormattingEnabled = True
        Me.cboChannel_11.Location = New System.Drawing.Point(116, 128)
        Me.cboChannel_11.Name = "cboChannel_11"
        Me.cboChannel_11.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_11.TabIndex = 13
        Me.cboChannel_11.Tag = "11"
        Me.cboChannel_11.Visible = False
        '
        'chkChannel_11
        '
        Me.chkChannel_11.Location = New System.Drawing.Point(221, 128)
        Me.chkChannel_11.Name = "chkChannel_11"
        Me.chkChannel_11.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_11.TabIndex = 14
        Me.chkChannel_11.Tag = "11"
        Me.chkChannel_11.Text = "chkChannel_11"
        Me.chkChannel_11.UseVisualStyleBackColor = True
        Me.chkChannel_11.Visible = False
        '
        'lblChannel_12
        '
        Me.lblChannel_12.Location = New System.Drawing.Point(15, 159)
        Me.lblChannel_12.Name = "lblChannel_12"
        Me.lblChannel_12.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_12.TabIndex = 15
        Me.lblChannel_12.Tag = "12"
        Me.lblChannel_12.Text = "lblChannel_12"
        Me.lblChannel_12.Visible = False
        '
        'cboChannel_12
        '
        Me.cboChannel_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_12.FormattingEnabled = True
        Me.cboChannel_12.Location = New System.Drawing.Point(116, 156)
        Me.cboChannel_12.Name = "cboChannel_12"
        Me.cboChannel_12.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_12.TabIndex = 16
        Me.cboChannel_12.Tag = "12"
        Me.cboChannel_12.Visible = False
        '
        'chkChannel_12
        '
        Me.chkChannel_12.Location = New System.Drawing.Point(221, 156)
        Me.chkChannel_12.Name = "chkChannel_12"
        Me.chkChannel_12.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_12.TabIndex = 17
        Me.chkChannel_12.Tag = "12"
        Me.chkChannel_12.Text = "chkChannel_12"
        Me.chkChannel_12.UseVisualStyleBackColor = True
        Me.chkChannel_12.Visible = False
        '
        'lblChannel_13
        '
        Me.lblChannel_13.Location = New System.Drawing.Point(15, 187)
        Me.lblChannel_13.Name = "lblChannel_13"
        Me.lblChannel_13.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_13.TabIndex = 18
        Me.lblChannel_13.Tag = "13"
        Me.lblChannel_13.Text = "lblChannel_13"
        Me.lblChannel_13.Visible = False
        '
        'cboChannel_13
        '
        Me.cboChannel_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_13.FormattingEnabled = True
        Me.cboChannel_13.Location = New System.Drawing.Point(116, 184)
        Me.cboChannel_13.Name = "cboChannel_13"
        Me.cboChannel_13.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_13.TabIndex = 19
        Me.cboChannel_13.Tag = "13"
        Me.cboChannel_13.Visible = False
        '
        'chkChannel_13
        '
        Me.chkChannel_13.Location = New System.Drawing.Point(221, 184)
        Me.chkChannel_13.Name = "chkChannel_13"
        Me.chkChannel_13.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_13.TabIndex = 20
        Me.chkChannel_13.Tag = "13"
        Me.chkChannel_13.Text = "chkChannel_13"
        Me.chkChannel_13.UseVisualStyleBackColor = True
        Me.chkChannel_13.Visible = False
        '
        'lblChannel_14
        '
        Me.lblChannel_14.Location = New System.Drawing.Point(15, 215)
        Me.lblChannel_14.Name = "lblChannel_14"
        Me.lblChannel_14.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_14.TabIndex = 21
        Me.lblChannel_14.Tag = "14"
        Me.lblChannel_14.Text = "lblChannel_14"
        Me.lblChannel_14.Visible = False
        '
        'cboChannel_14
        '
        Me.cboChannel_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_14.FormattingEnabled = True
        Me.cboChannel_14.Location = New System.Drawing.Point(116, 212)
        Me.cboChannel_14.Name = "cboChannel_14"
        Me.cboChannel_14.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_14.TabIndex = 22
        Me.cboChannel_14.Tag = "14"
        Me.cboChannel_14.Visible = False
        '
        'chkChannel_14
        '
        Me.chkChannel_14.Location = New System.Drawing.Point(221, 212)
        Me.chkChannel_14.Name = "chkChannel_14"
        Me.chkChannel_14.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_14.TabIndex = 23
        Me.chkChannel_14.Tag = "14"
        Me.chkChannel_14.Text = "chkChannel_14"
        Me.chkChannel_14.UseVisualStyleBackColor = True
        Me.chkChannel_14.Visible = False
        '
        'lblChannel_15
        '
        Me.lblChannel_15.Location = New System.Drawing.Point(15, 243)
        Me.lblChannel_15.Name = "lblChannel_15"
        Me.lblChannel_15.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_15.TabIndex = 24
        Me.lblChannel_15.Tag = "15"
        Me.lblChannel_15.Text = "lblChannel_15"
        Me.lblChannel_15.Visible = False
        '
        'cboChannel_15
        '
        Me.cboChannel_15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_15.FormattingEnabled = True
        Me.cboChannel_15.Location = New System.Drawing.Point(116, 240)
        Me.cboChannel_15.Name = "cboChannel_15"
        Me.cboChannel_15.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_15.TabIndex = 25
        Me.cboChannel_15.Tag = "15"
        Me.cboChannel_15.Visible = False
        '
        'chkChannel_15
        '
        Me.chkChannel_15.Location = New System.Drawing.Point(221, 240)
        Me.chkChannel_15.Name = "chkChannel_15"
        Me.chkChannel_15.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_15.TabIndex = 26
        Me.chkChannel_15.Tag = "15"
        Me.chkChannel_15.Text = "chkChannel_15"
        Me.chkChannel_15.UseVisualStyleBackColor = True
        Me.chkChannel_15.Visible = False
        '
        'lblChannel_16
        '
        Me.lblChannel_16.Location = New System.Drawing.Point(15, 271)
        Me.lblChannel_16.Name = "lblChannel_16"
        Me.lblChannel_16.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_16.TabIndex = 27
        Me.lblChannel_16.Tag = "16"
        Me.lblChannel_16.Text = "lblChannel_16"
        Me.lblChannel_16.Visible = False
        '
        'cboChannel_16
        '
        Me.cboChannel_16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboChannel_16.FormattingEnabled = True
        Me.cboChannel_16.Location = New System.Drawing.Point(116, 268)
        Me.cboChannel_16.Name = "cboChannel_16"
        Me.cboChannel_16.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_16.TabIndex = 28
        Me.cboChannel_16.Tag = "16"
        Me.cboChannel_16.Visible = False
        '
        'chkChannel_16
        '
        Me.chkChannel_16.Location = New System.Drawing.Point(221, 268)
        Me.chkChannel_16.Name = "chkChannel_16"
        Me.chkChannel_16.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_16.TabIndex = 29
        Me.chkChannel_16.Tag = "16"
        Me.chkChannel_16.Text = "chkChannel_16"
        Me.chkChannel_16.UseVisualStyleBackColor = True
        Me.chkChannel_16.Visible = False
        '
        'lblChannel_17
        '
        Me.lblChannel_17.Location = New System.Drawing.Point(15, 299)
        Me.lblChannel_17.Name = "lblChannel_17"
        Me.lblChannel_17.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_17.TabIndex = 30
        Me.lblChannel_17.Tag = "17"
        Me.lblChannel_17.Text = "lblChannel_17"
        Me.lblChannel_17.Visible = False
        '
        'cboChannel_17
        '
        Me.cboChannel_17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_17.FormattingEnabled = True
        Me.cboChannel_17.Location = New System.Drawing.Point(116, 296)
        Me.cboChannel_17.Name = "cboChannel_17"
        Me.cboChannel_17.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_17.TabIndex = 31
        Me.cboChannel_17.Tag = "17"
        Me.cboChannel_17.Visible = False
        '
        'chkChannel_17
        '
        Me.chkChannel_17.Location = New System.Drawing.Point(221, 296)
        Me.chkChannel_17.Name = "chkChannel_17"
        Me.chkChannel_17.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_17.TabIndex = 32
        Me.chkChannel_17.Tag = "17"
        Me.chkChannel_17.Text = "chkChannel_17"
        Me.chkChannel_17.UseVisualStyleBackColor = True
        Me.chkChannel_17.Visible = False
        '
        'lblChannel_18
        '
        Me.lblChannel_18.Location = New System.Drawing.Point(15, 327)
        Me.lblChannel_18.Name = "lblChannel_18"
        Me.lblChannel_18.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_18.TabIndex = 33
        Me.lblChannel_18.Tag = "18"
        Me.lblChannel_18.Text = "lblChannel_18"
        Me.lblChannel_18.Visible = False
        '
        'cboChannel_18
        '
        Me.cboChannel_18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_18.FormattingEnabled = True
        Me.cboChannel_18.Location = New System.Drawing.Point(116, 324)
        Me.cboChannel_18.Name = "cboChannel_18"
        Me.cboChannel_18.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_18.TabIndex = 34
        Me.cboChannel_18.Tag = "18"
        Me.cboChannel_18.Visible = False
        '
        'chkChannel_18
        '
        Me.chkChannel_18.Location = New System.Drawing.Point(221, 324)
        Me.chkChannel_18.Name = "chkChannel_18"
        Me.chkChannel_18.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_18.TabIndex = 35
        Me.chkChannel_18.Tag = "18"
        Me.chkChannel_18.Text = "chkChannel_18"
        Me.chkChannel_18.UseVisualStyleBackColor = True
        Me.chkChannel_18.Visible = False
        '
        'lblChannel_19
        '
        Me.lblChannel_19.Location = New System.Drawing.Point(15, 355)
        Me.lblChannel_19.Name = "lblChannel_19"
        Me.lblChannel_19.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_19.TabIndex = 36
        Me.lblChannel_19.Tag = "19"
        Me.lblChannel_19.Text = "lblChannel_19"
        Me.lblChannel_19.Visible = False
        '
        'cboChannel_19
        '
        Me.cboChannel_19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_19.FormattingEnabled = True
        Me.cboChannel_19.Location = New System.Drawing.Point(116, 352)
        Me.cboChannel_19.Name = "cboChannel_19"
        Me.cboChannel_19.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_19.TabIndex = 37
        Me.cboChannel_19.Tag = "19"
        Me.cboChannel_19.Visible = False
        '
        'chkChannel_19
        '
        Me.chkChannel_19.Location = New System.Drawing.Point(221, 352)
        Me.chkChannel_19.Name = "chkChannel_19"
        Me.chkChannel_19.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_19.TabIndex = 38
        Me.chkChannel_19.Tag = "19"
        Me.chkChannel_19.Text = "chkChannel_19"
        Me.chkChannel_19.UseVisualStyleBackColor = True
        Me.chkChannel_19.Visible = False
        '
        'lblChannel_20
        '
        Me.lblChannel_20.Location = New System.Drawing.Point(15, 383)
        Me.lblChannel_20.Name = "lblChannel_20"
        Me.lblChannel_20.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_20.TabIndex = 39
        Me.lblChannel_20.Tag = "20"
        Me.lblChannel_20.Text = "lblChannel_20"
        Me.lblChannel_20.Visible = False
        '
        'cboChannel_20
        '
        Me.cboChannel_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_20.FormattingEnabled = True
        Me.cboChannel_20.Location = New System.Drawing.Point(116, 380)
        Me.cboChannel_20.Name = "cboChannel_20"
        Me.cboChannel_20.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_20.TabIndex = 40
        Me.cboChannel_20.Tag = "20"
        Me.cboChannel_20.Visible = False
        '
        'chkChannel_20
        '
        Me.chkChannel_20.Location = New System.Drawing.Point(221, 380)
        Me.chkChannel_20.Name = "chkChannel_20"
        Me.chkChannel_20.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_20.TabIndex = 41
        Me.chkChannel_20.Tag = "20"
        Me.chkChannel_20.Text = "chkChannel_20"
        Me.chkChannel_20.UseVisualStyleBackColor = True
        Me.chkChannel_20.Visible = False
        '
        'lblChannel_21
        '
        Me.lblChannel_21.Location = New System.Drawing.Point(15, 411)
        Me.lblChannel_21.Name = "lblChannel_21"
        Me.lblChannel_21.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_21.TabIndex = 42
        Me.lblChannel_21.Tag = "21"
        Me.lblChannel_21.Text = "lblChannel_21"
        Me.lblChannel_21.Visible = False
        '
        'cboChannel_21
        '
        Me.cboChannel_21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_21.FormattingEnabled = True
        Me.cboChannel_21.Location = New System.Drawing.Point(116, 408)
        Me.cboChannel_21.Name = "cboChannel_21"
        Me.cboChannel_21.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_21.TabIndex = 43
        Me.cboChannel_21.Tag = "21"
        Me.cboChannel_21.Visible = False
        '
        'chkChannel_21
        '
        Me.chkChannel_21.Location = New System.Drawing.Point(221, 408)
        Me.chkChannel_21.Name = "chkChannel_21"
        Me.chkChannel_21.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_21.TabIndex = 44
        Me.chkChannel_21.Tag = "21"
        Me.chkChannel_21.Text = "chkChannel_21"
        Me.chkChannel_21.UseVisualStyleBackColor = True
        Me.chkChannel_21.Visible = False
        '
        'lblChannel_22
        '
        Me.lblChannel_22.Location = New System.Drawing.Point(15, 439)
        Me.lblChannel_22.Name = "lblChannel_22"
        Me.lblChannel_22.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_22.TabIndex = 45
        Me.lblChannel_22.Tag = "22"
        Me.lblChannel_22.Text = "lblChannel_22"
        Me.lblChannel_22.Visible = False
        '
        'cboChannel_22
        '
        Me.cboChannel_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_22.FormattingEnabled = True
        Me.cboChannel_22.Location = New System.Drawing.Point(116, 436)
        Me.cboChannel_22.Name = "cboChannel_22"
        Me.cboChannel_22.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_22.TabIndex = 46
        Me.cboChannel_22.Tag = "22"
        Me.cboChannel_22.Visible = False
        '
        'chkChannel_22
        '
        Me.chkChannel_22.Location = New System.Drawing.Point(221, 436)
        Me.chkChannel_22.Name = "chkChannel_22"
        Me.chkChannel_22.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_22.TabIndex = 47
        Me.chkChannel_22.Tag = "22"
        Me.chkChannel_22.Text = "chkChannel_22"
        Me.chkChannel_22.UseVisualStyleBackColor = True
        Me.chkChannel_22.Visible = False
        '
        'lblChannel_23
        '
        Me.lblChannel_23.Location = New System.Drawing.Point(15, 467)
        Me.lblChannel_23.Name = "lblChannel_23"
        Me.lblChannel_23.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_23.TabIndex = 48
        Me.lblChannel_23.Tag = "23"
        Me.lblChannel_23.Text = "lblChannel_23"
        Me.lblChannel_23.Visible = False
        '
        'cboChannel_23
        '
        Me.cboChannel_23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_23.FormattingEnabled = True
        Me.cboChannel_23.Location = New System.Drawing.Point(116, 464)
        Me.cboChannel_23.Name = "cboChannel_23"
        Me.cboChannel_23.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_23.TabIndex = 49
        Me.cboChannel_23.Tag = "23"
        Me.cboChannel_23.Visible = False
        '
        'chkChannel_23
        '
        Me.chkChannel_23.Location = New System.Drawing.Point(221, 464)
        Me.chkChannel_23.Name = "chkChannel_23"
        Me.chkChannel_23.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_23.TabIndex = 50
        Me.chkChannel_23.Tag = "23"
        Me.chkChannel_23.Text = "chkChannel_23"
        Me.chkChannel_23.UseVisualStyleBackColor = True
        Me.chkChannel_23.Visible = False
        '
        'lblChannel_24
        '
        Me.lblChannel_24.Location = New System.Drawing.Point(15, 495)
        Me.lblChannel_24.Name = "lblChannel_24"
        Me.lblChannel_24.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_24.TabIndex = 51
        Me.lblChannel_24.Tag = "24"
        Me.lblChannel_24.Text = "lblChannel_24"
        Me.lblChannel_24.Visible = False
        '
        'cboChannel_24
        '
        Me.cboChannel_24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_24.FormattingEnabled = True
        Me.cboChannel_24.Location = New System.Drawing.Point(116, 492)
        Me.cboChannel_24.Name = "cboChannel_24"
        Me.cboChannel_24.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_24.TabIndex = 52
        Me.cboChannel_24.Tag = "24"
        Me.cboChannel_24.Visible = False
        '
        'chkChannel_24
        '
        Me.chkChannel_24.Location = New System.Drawing.Point(221, 492)
        Me.chkChannel_24.Name = "chkChannel_24"
        Me.chkChannel_24.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_24.TabIndex = 53
        Me.chkChannel_24.Tag = "24"
        Me.chkChannel_24.Text = "chkChannel_24"
        Me.chkChannel_24.UseVisualStyleBackColor = True
        Me.chkChannel_24.Visible = False
        '
        'lblChannel_25
        '
        Me.lblChannel_25.Location = New System.Drawing.Point(15, 523)
        Me.lblChannel_25.Name = "lblChannel_25"
        Me.lblChannel_25.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_25.TabIndex = 54
        Me.lblChannel_25.Tag = "25"
        Me.lblChannel_25.Text = "lblChannel_25"
        Me.lblChannel_25.Visible = False
        '
        'cboChannel_25
        '
        Me.cboChannel_25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_25.FormattingEnabled = True
        Me.cboChannel_25.Location = New System.Drawing.Point(116, 520)
        Me.cboChannel_25.Name = "cboChannel_25"
        Me.cboChannel_25.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_25.TabIndex = 55
        Me.cboChannel_25.Tag = "25"
        Me.cboChannel_25.Visible = False
        '
        'chkChannel_25
        '
        Me.chkChannel_25.Location = New System.Drawing.Point(221, 520)
        Me.chkChannel_25.Name = "chkChannel_25"
        Me.chkChannel_25.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_25.TabIndex = 56
        Me.chkChannel_25.Tag = "25"
        Me.chkChannel_25.Text = "chkChannel_25"
        Me.chkChannel_25.UseVisualStyleBackColor = True
        Me.chkChannel_25.Visible = False
        '
        'lblChannel_26
        '
        Me.lblChannel_26.Location = New System.Drawing.Point(15, 551)
        Me.lblChannel_26.Name = "lblChannel_26"
        Me.lblChannel_26.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_26.TabIndex = 57
        Me.lblChannel_26.Tag = "26"
        Me.lblChannel_26.Text = "lblChannel_26"
        Me.lblChannel_26.Visible = False
        '
        'cboChannel_26
        '
        Me.cboChannel_26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_26.FormattingEnabled = True
        Me.cboChannel_26.Location = New System.Drawing.Point(116, 548)
        Me.cboChannel_26.Name = "cboChannel_26"
        Me.cboChannel_26.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_26.TabIndex = 58
        Me.cboChannel_26.Tag = "26"
        Me.cboChannel_26.Visible = False
        '
        'chkChannel_26
        '
        Me.chkChannel_26.Location = New System.Drawing.Point(221, 548)
        Me.chkChannel_26.Name = "chkChannel_26"
        Me.chkChannel_26.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_26.TabIndex = 59
        Me.chkChannel_26.Tag = "26"
        Me.chkChannel_26.Text = "chkChannel_26"
        Me.chkChannel_26.UseVisualStyleBackColor = True
        Me.chkChannel_26.Visible = False
        '
        'lblChannel_27
        '
        Me.lblChannel_27.Location = New System.Drawing.Point(15, 579)
        Me.lblChannel_27.Name = "lblChannel_27"
        Me.lblChannel_27.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_27.TabIndex = 60
        Me.lblChannel_27.Tag = "27"
        Me.lblChannel_27.Text = "lblChannel_27"
        Me.lblChannel_27.Visible = False
        '
        'cboChannel_27
        '
        Me.cboChannel_27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_27.FormattingEnabled = True
        Me.cboChannel_27.Location = New System.Drawing.Point(116, 576)
        Me.cboChannel_27.Name = "cboChannel_27"
        Me.cboChannel_27.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_27.TabIndex = 61
        Me.cboChannel_27.Tag = "27"
        Me.cboChannel_27.Visible = False
        '
        'chkChannel_27
        '
        Me.chkChannel_27.Location = New System.Drawing.Point(221, 576)
        Me.chkChannel_27.Name = "chkChannel_27"
        Me.chkChannel_27.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_27.TabIndex = 62
        Me.chkChannel_27.Tag = "27"
        Me.chkChannel_27.Text = "chkChannel_27"
        Me.chkChannel_27.UseVisualStyleBackColor = True
        Me.chkChannel_27.Visible = False
        '
        'lblChannel_28
        '
        Me.lblChannel_28.Location = New System.Drawing.Point(15, 607)
        Me.lblChannel_28.Name = "lblChannel_28"
        Me.lblChannel_28.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_28.TabIndex = 63
        Me.lblChannel_28.Tag = "28"
        Me.lblChannel_28.Text = "lblChannel_28"
        Me.lblChannel_28.Visible = False
        '
        'cboChannel_28
        '
        Me.cboChannel_28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_28.FormattingEnabled = True
        Me.cboChannel_28.Location = New System.Drawing.Point(116, 604)
        Me.cboChannel_28.Name = "cboChannel_28"
        Me.cboChannel_28.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_28.TabIndex = 64
        Me.cboChannel_28.Tag = "28"
        Me.cboChannel_28.Visible = False
        '
        'chkChannel_28
        '
        Me.chkChannel_28.Location = New System.Drawing.Point(221, 604)
        Me.chkChannel_28.Name = "chkChannel_28"
        Me.chkChannel_28.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_28.TabIndex = 65
        Me.chkChannel_28.Tag = "28"
        Me.chkChannel_28.Text = "chkChannel_28"
        Me.chkChannel_28.UseVisualStyleBackColor = True
        Me.chkChannel_28.Visible = False
        '
        'lblChannel_29
        '
        Me.lblChannel_29.Location = New System.Drawing.Point(15, 635)
        Me.lblChannel_29.Name = "lblChannel_29"
        Me.lblChannel_29.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_29.TabIndex = 66
        Me.lblChannel_29.Tag = "29"
        Me.lblChannel_29.Text = "lblChannel_29"
        Me.lblChannel_29.Visible = False
        '
        'cboChannel_29
        '
        Me.cboChannel_29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_29.FormattingEnabled = True
        Me.cboChannel_29.Location = New System.Drawing.Point(116, 632)
        Me.cboChannel_29.Name = "cboChannel_29"
        Me.cboChannel_29.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_29.TabIndex = 67
        Me.cboChannel_29.Tag = "29"
        Me.cboChannel_29.Visible = False
        '
        'chkChannel_29
        '
        Me.chkChannel_29.Location = New System.Drawing.Point(221, 632)
        Me.chkChannel_29.Name = "chkChannel_29"
        Me.chkChannel_29.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_29.TabIndex = 68
        Me.chkChannel_29.Tag = "29"
        Me.chkChannel_29.Text = "chkChannel_29"
        Me.chkChannel_29.UseVisualStyleBackColor = True
        Me.chkChannel_29.Visible = False
        '
        'lblChannel_30
        '
        Me.lblChannel_30.Location = New System.Drawing.Point(15, 663)
        Me.lblChannel_30.Name = "lblChannel_30"
        Me.lblChannel_30.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_30.TabIndex = 69
        Me.lblChannel_30.Tag = "30"
        Me.lblChannel_30.Text = "lblChannel_30"
        Me.lblChannel_30.Visible = False
        '
        'cboChannel_30
        '
        Me.cboChannel_30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboChannel_30.FormattingEnabled = True
        Me.cboChannel_30.Location = New System.Drawing.Point(116, 660)
        Me.cboChannel_30.Name = "cboChannel_30"
        Me.cboChannel_30.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_30.TabIndex = 70
        Me.cboChannel_30.Tag = "30"
        Me.cboChannel_30.Visible = False
        '
        'chkChannel_30
        '
        Me.chkChannel_30.Location = New System.Drawing.Point(221, 660)
        Me.chkChannel_30.Name = "chkChannel_30"
        Me.chkChannel_30.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_30.TabIndex = 71
        Me.chkChannel_30.Tag = "30"
        Me.chkChannel_30.Text = "chkChannel_30"
        Me.chkChannel_30.UseVisualStyleBackColor = True
        Me.chkChannel_30.Visible = False
        '
        'lblChannel_31
        '
        Me.lblChannel_31.Location = New System.Drawing.Point(15, 691)
        Me.lblChannel_31.Name = "lblChannel_31"
        Me.lblChannel_31.Size = New System.Drawing.Size(95, 20)
        Me.lblChannel_31.TabIndex = 72
        Me.lblChannel_31.Tag = "31"
        Me.lblChannel_31.Text = "lblChannel_31"
        Me.lblChannel_31.Visible = False
        '
        'cboChannel_31
        '
        Me.cboChannel_31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_31.FormattingEnabled = True
        Me.cboChannel_31.Location = New System.Drawing.Point(116, 688)
        Me.cboChannel_31.Name = "cboChannel_31"
        Me.cboChannel_31.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_31.TabIndex = 73
        Me.cboChannel_31.Tag = "31"
        Me.cboChannel_31.Visible = False
        '
        'chkChannel_31
        '
        Me.chkChannel_31.Location = New System.Drawing.Point(221, 688)
        Me.chkChannel_31.Name = "chkChannel_31"
        Me.chkChannel_31.Size = New System.Drawing.Size(125, 20)
        Me.chkChannel_31.TabIndex = 74
        Me.chkChannel_31.Tag = "31"
        Me.chkChannel_31.Text = "chkChannel_31"
        Me.chkChannel_31.UseVisualStyleBackColor = True
        Me.chkChannel_31.Visible = False
        '
        'SplitCont_Channel_2
        '
        Me.SplitCont_Channel_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCont_Channel_2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitCont_Channel_2.IsSplitterFixed = True
        Me.SplitCont_Channel_2.Location = New System.Drawing.Point(0, 0)
        Me.SplitCont_Channel_2.Name = "SplitCont_Channel_2"
        '
        'SplitCont_Channel_2.Panel1
        '
        Me.SplitCont_Channel_2.Panel1.Controls.Add(Me.vsChannel_0)
        '
        'SplitCont_Channel_2.Panel2
        '
        Me.SplitCont_Channel_2.Panel2.Controls.Add(Me.cboChannel_600)
        Me.SplitCont_Channel_2.Panel2.Controls.Add(Me.cboChannel_500)
        Me.SplitCont_Channel_2.Panel2.Controls.Add(Me.txtChannel_500)
        Me.SplitCont_Channel_2.Panel2.Controls.Add(Me.dgvChInfo)
        Me.SplitCont_Channel_2.Panel1MinSize = 17
        Me.SplitCont_Channel_2.Size = New System.Drawing.Size(620, 660)
        Me.SplitCont_Channel_2.SplitterDistance = 17
        Me.SplitCont_Channel_2.TabIndex = 0
        '
        'vsChannel_0
        '
        Me.vsChannel_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vsChannel_0.Location = New System.Drawing.Point(0, 0)
        Me.vsChannel_0.Name = "vsChannel_0"
        Me.vsChannel_0.Size = New System.Drawing.Size(17, 660)
        Me.vsChannel_0.TabIndex = 0
        Me.vsChannel_0.Tag = "0"
        '
        'txtChannel_500
        '
        Me.txtChannel_500.Location = New System.Drawing.Point(120, 40)
        Me.txtChannel_500.Name = "txtChannel_500"
        Me.txtChannel_500.Size = New System.Drawing.Size(100, 21)
        Me.txtChannel_500.TabIndex = 0
        Me.txtChannel_500.Tag = "500"
        Me.txtChannel_500.Visible = False
        '
        'cboChannel_500
        '
        Me.cboChannel_500.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel_500.FormattingEnabled = True
        Me.cboChannel_500.Location = New System.Drawing.Point(120, 70)
        Me.cboChannel_500.Name = "cboChannel_500"
        Me.cboChannel_500.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_500.TabIndex = 1
        Me.cboChannel_500.Tag = "500"
        Me.cboChannel_500.Visible = False
        '
        'cboChannel_600
        '
        Me.cboChannel_600.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboChannel_600.FormattingEnabled = True
        Me.cboChannel_600.Location = New System.Drawing.Point(120, 100)
        Me.cboChannel_600.Name = "cboChannel_600"
        Me.cboChannel_600.Size = New System.Drawing.Size(100, 20)
        Me.cboChannel_600.TabIndex = 2
        Me.cboChannel_600.Tag = "600"
        Me.cboChannel_600.Visible = False
        '
        'dgvChInfo
        '
        Me.dgvChInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvChInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvChInfo.Location = New System.Drawing.Point(0, 0)
        Me.dgvChInfo.Name = "dgvChInfo"
        Me.dgvChInfo.RowTemplate.Height = 23
        Me.dgvChInfo.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.dgvChInfo.Size = New System.Drawing.Size(599, 660)
        Me.dgvChInfo.TabIndex = 3
        '
        'tmrChannel_0
        '
        Me.tmrChannel_0.Tag = "0"
        '
        'frmChannel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1004, 720)
        Me.Controls.Add(Me.SplitCont_Channel_0)
        Me.Name = "frmChannel"
        Me.Text = "frmChannel"
        Me.SplitCont_Channel_2.Panel1.ResumeLayout(False)
        Me.SplitCont_Channel_2.Panel2.ResumeLayout(False)
        Me.SplitCont_Channel_2.Panel2.PerformLayout()
        CType(Me.SplitCont_Channel_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCont_Channel_2.ResumeLayout(False)
        Me.grbChannel_3.ResumeLayout(False)
        Me.grbChannel_3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grbChannel_2.ResumeLayout(False)
        Me.grbChannel_2.PerformLayout()
        Me.grbChannel_1.ResumeLayout(False)
        Me.grbChannel_1.PerformLayout()
        Me.grbChannel_0.ResumeLayout(False)
        Me.grbChannel_0.PerformLayout()
        Me.SplitCont_Channel_1.Panel1.ResumeLayout(False)
        Me.SplitCont_Channel_1.Panel1.PerformLayout()
        Me.SplitCont_Channel_1.Panel2.ResumeLayout(False)
        CType(Me.SplitCont_Channel_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCont_Channel_1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SplitCont_Channel_0.Panel1.ResumeLayout(False)
        Me.SplitCont_Channel_0.Panel1.PerformLayout()
        Me.SplitCont_Channel_0.Panel2.ResumeLayout(False)
        CType(Me.SplitCont_Channel_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCont_Channel_0.ResumeLayout(False)
        CType(Me.dgvChInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtChannel_500 As System.Windows.Forms.TextBox
    Friend WithEvents cboChannel_500 As System.Windows.Forms.ComboBox
    Friend WithEvents dgvChInfo As System.Windows.Forms.DataGridView
    Friend WithEvents radChannel_2 As System.Windows.Forms.RadioButton
    Friend WithEvents radChannel_3 As System.Windows.Forms.RadioButton
    Friend WithEvents radChannel_7 As System.Windows.Forms.RadioButton
    Friend WithEvents radChannel_4 As System.Windows.Forms.RadioButton
    Friend WithEvents radChannel_0 As System.Windows.Forms.RadioButton
    Friend WithEvents radChannel_5 As System.Windows.Forms.RadioButton
    Friend WithEvents radChannel_6 As System.Windows.Forms.RadioButton
    Friend WithEvents radChannel_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitCont_Channel_0 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitCont_Channel_1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitCont_Channel_2 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnChannel_0 As System.Windows.Forms.Button
    Friend WithEvents chkChannel_0 As System.Windows.Forms.CheckBox
    Friend WithEvents grbChannel_3 As System.Windows.Forms.GroupBox
    Friend WithEvents cboChannel_7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_7 As System.Windows.Forms.Label
    Friend WithEvents grbChannel_2 As System.Windows.Forms.GroupBox
    Friend WithEvents vsChannel_0 As System.Windows.Forms.VScrollBar
    Friend WithEvents radChannel_14 As System.Windows.Forms.RadioButton
    Friend WithEvents radChannel_16 As System.Windows.Forms.RadioButton
    Friend WithEvents radChannel_15 As System.Windows.Forms.RadioButton
    Friend WithEvents radChannel_13 As System.Windows.Forms.RadioButton
    Friend WithEvents radChannel_12 As System.Windows.Forms.RadioButton
    Friend WithEvents cboChannel_6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_6 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_5 As System.Windows.Forms.Label
    Friend WithEvents grbChannel_1 As System.Windows.Forms.GroupBox
    Friend WithEvents radChannel_11 As System.Windows.Forms.RadioButton
    Friend WithEvents radChannel_10 As System.Windows.Forms.RadioButton
    Friend WithEvents cboChannel_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_4 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_3 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_2 As System.Windows.Forms.Label
    Friend WithEvents grbChannel_0 As System.Windows.Forms.GroupBox
    Friend WithEvents cboChannel_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_0 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents radChannel_18 As System.Windows.Forms.RadioButton
    Friend WithEvents radChannel_17 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_14 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_14 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_13 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_13 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_12 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_12 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_11 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_11 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_10 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_10 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_9 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_9 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_21 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_21 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_15 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_15 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_16 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_16 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents chkChannel_16 As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel_15 As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel_14 As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel_13 As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel_12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel_11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel_10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel_9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel_21 As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel_7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel_17 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_17 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_17 As System.Windows.Forms.Label
    Friend WithEvents chkChannel_20 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_20 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_20 As System.Windows.Forms.Label
    Friend WithEvents chkChannel_19 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_19 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_19 As System.Windows.Forms.Label
    Friend WithEvents chkChannel_18 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_18 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_18 As System.Windows.Forms.Label
    Friend WithEvents chkChannel_8 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_8 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_8 As System.Windows.Forms.Label
    Friend WithEvents chkChannel_22 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_22 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_22 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_600 As System.Windows.Forms.ComboBox
    Friend WithEvents chkChannel_23 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_23 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_23 As System.Windows.Forms.Label
    Friend WithEvents chkChannel_24 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_24 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_24 As System.Windows.Forms.Label
    Friend WithEvents chkChannel_25 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_25 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_25 As System.Windows.Forms.Label
    Friend WithEvents chkChannel_29 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_29 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_29 As System.Windows.Forms.Label
    Friend WithEvents chkChannel_28 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_28 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_28 As System.Windows.Forms.Label
    Friend WithEvents chkChannel_27 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_27 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_27 As System.Windows.Forms.Label
    Friend WithEvents chkChannel_26 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_26 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_26 As System.Windows.Forms.Label
    Friend WithEvents chkChannel_30 As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel_30 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannel_30 As System.Windows.Forms.Label
    Friend WithEvents radChannel_8 As System.Windows.Forms.RadioButton
    Friend WithEvents tmrChannel_0 As System.Windows.Forms.Timer
    Friend WithEvents lblChannel_31 As System.Windows.Forms.Label
    Friend WithEvents cboChannel_31 As System.Windows.Forms.ComboBox
    Friend WithEvents chkChannel_31 As System.Windows.Forms.CheckBox
End Class
