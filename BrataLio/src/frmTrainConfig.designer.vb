Partial Class frmTrainConfig
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTrainConfig_17 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_17 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_19 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_19 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_18 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_18 As System.Windows.Forms.Label
    Friend WithEvents lblTrainConfig_21 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_21 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_23 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_23 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_22 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_22 As System.Windows.Forms.Label
    Friend WithEvents grbTrainConfig_6 As System.Windows.Forms.GroupBox
    Friend WithEvents grbTrainConfig_10 As System.Windows.Forms.GroupBox
    Friend WithEvents grbTrainConfig_12 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainConfig_27 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_27 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_29 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_29 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_28 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_28 As System.Windows.Forms.Label
    Friend WithEvents chkTrainConfig_4 As System.Windows.Forms.CheckBox
    Friend WithEvents grbTrainConfig_13 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainConfig_31 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_31 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_33 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_33 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_32 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_32 As System.Windows.Forms.Label
    Friend WithEvents chkTrainConfig_5 As System.Windows.Forms.CheckBox
    Friend WithEvents lblTrainConfig_30 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_30 As System.Windows.Forms.ComboBox
    Friend WithEvents grbTrainConfig_11 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainConfig_24 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_26 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_26 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_25 As System.Windows.Forms.ComboBox
    Friend WithEvents chkTrainConfig_3 As System.Windows.Forms.CheckBox
    Friend WithEvents lblTrainConfig_25 As System.Windows.Forms.Label
    Friend WithEvents grbTrainConfig_18 As System.Windows.Forms.GroupBox
    Friend WithEvents cboTrainConfig_44 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_44 As System.Windows.Forms.Label
    Friend WithEvents grbTrainConfig_20 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainConfig_48 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_48 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_50 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_50 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_49 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_49 As System.Windows.Forms.Label
    Friend WithEvents chkTrainConfig_12 As System.Windows.Forms.CheckBox
    Friend WithEvents grbTrainConfig_21 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainConfig_52 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_52 As System.Windows.Forms.ComboBox


    ''' <summary>
    ''' Builds the controls the code-behind and modTrainConfig use: the two tab controls with their
    ''' pages, each group box with the captions, lists, check boxes and text boxes declared after it,
    ''' laid out plainly. Each control's Tag is the number in its name, which the handlers select on.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grbTrainConfig_1 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_6 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_6 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_5 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_5 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_20 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_20 = New System.Windows.Forms.ComboBox()
        Me.tcTrainConfig_0 = New System.Windows.Forms.TabControl()
        Me.tc0_tp_0 = New System.Windows.Forms.TabPage()
        Me.tc0_tp_1 = New System.Windows.Forms.TabPage()
        Me.tcTrainConfig_1 = New System.Windows.Forms.TabControl()
        Me.tc1_tp_0 = New System.Windows.Forms.TabPage()
        Me.grbTrainConfig_8 = New System.Windows.Forms.GroupBox()
        Me.chkTrainConfig_1 = New System.Windows.Forms.CheckBox()
        Me.grbTrainConfig_9 = New System.Windows.Forms.GroupBox()
        Me.chkTrainConfig_2 = New System.Windows.Forms.CheckBox()
        Me.grbTrainConfig_7 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_14 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_14 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_16 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_16 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_15 = New System.Windows.Forms.ComboBox()
        Me.chkTrainConfig_0 = New System.Windows.Forms.CheckBox()
        Me.lblTrainConfig_15 = New System.Windows.Forms.Label()
        Me.tc1_tp_1 = New System.Windows.Forms.TabPage()
        Me.tc1_tp_2 = New System.Windows.Forms.TabPage()
        Me.tc1_tp_3 = New System.Windows.Forms.TabPage()
        Me.lblTrainConfig_7 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_7 = New System.Windows.Forms.ComboBox()
        Me.grbTrainConfig_0 = New System.Windows.Forms.GroupBox()
        Me.grbTrainConfig_2 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_8 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_8 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_4 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_4 = New System.Windows.Forms.Label()
        Me.grbTrainConfig_3 = New System.Windows.Forms.GroupBox()
        Me.grbTrainConfig_5 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_13 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_13 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_9 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_9 = New System.Windows.Forms.Label()
        Me.grbTrainConfig_4 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_12 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_12 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_11 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_11 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_10 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_10 = New System.Windows.Forms.ComboBox()
        Me.txtTrainConfig_1 = New System.Windows.Forms.TextBox()
        Me.lblTrainConfig_1 = New System.Windows.Forms.Label()
        Me.txtTrainConfig_0 = New System.Windows.Forms.TextBox()
        Me.lblTrainConfig_0 = New System.Windows.Forms.Label()
        Me.txtTrainConfig_3 = New System.Windows.Forms.TextBox()
        Me.lblTrainConfig_3 = New System.Windows.Forms.Label()
        Me.txtTrainConfig_2 = New System.Windows.Forms.TextBox()
        Me.lblTrainConfig_2 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_73 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_75 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_75 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_74 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_74 = New System.Windows.Forms.Label()
        Me.chkTrainConfig_21 = New System.Windows.Forms.CheckBox()
        Me.lblTrainConfig_72 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_72 = New System.Windows.Forms.ComboBox()
        Me.grbTrainConfig_27 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_66 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_66 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_68 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_68 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_67 = New System.Windows.Forms.ComboBox()
        Me.chkTrainConfig_17 = New System.Windows.Forms.CheckBox()
        Me.lblTrainConfig_67 = New System.Windows.Forms.Label()
        Me.grbTrainConfig_22 = New System.Windows.Forms.GroupBox()
        Me.grbTrainConfig_24 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_58 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_58 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_60 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_60 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_59 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_59 = New System.Windows.Forms.Label()
        Me.chkTrainConfig_15 = New System.Windows.Forms.CheckBox()
        Me.grbTrainConfig_25 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_62 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_62 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_64 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_64 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_63 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_63 = New System.Windows.Forms.Label()
        Me.chkTrainConfig_16 = New System.Windows.Forms.CheckBox()
        Me.lblTrainConfig_61 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_61 = New System.Windows.Forms.ComboBox()
        Me.grbTrainConfig_23 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_55 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_55 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_57 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_57 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_56 = New System.Windows.Forms.ComboBox()
        Me.chkTrainConfig_14 = New System.Windows.Forms.CheckBox()
        Me.lblTrainConfig_56 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_17 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_17 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_19 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_19 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_18 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_18 = New System.Windows.Forms.Label()
        Me.lblTrainConfig_21 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_21 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_23 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_23 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_22 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_22 = New System.Windows.Forms.Label()
        Me.grbTrainConfig_6 = New System.Windows.Forms.GroupBox()
        Me.grbTrainConfig_10 = New System.Windows.Forms.GroupBox()
        Me.grbTrainConfig_12 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_27 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_27 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_29 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_29 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_28 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_28 = New System.Windows.Forms.Label()
        Me.chkTrainConfig_4 = New System.Windows.Forms.CheckBox()
        Me.grbTrainConfig_13 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_31 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_31 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_33 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_33 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_32 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_32 = New System.Windows.Forms.Label()
        Me.chkTrainConfig_5 = New System.Windows.Forms.CheckBox()
        Me.lblTrainConfig_30 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_30 = New System.Windows.Forms.ComboBox()
        Me.grbTrainConfig_11 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_24 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_24 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_26 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_26 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_25 = New System.Windows.Forms.ComboBox()
        Me.chkTrainConfig_3 = New System.Windows.Forms.CheckBox()
        Me.lblTrainConfig_25 = New System.Windows.Forms.Label()
        Me.grbTrainConfig_18 = New System.Windows.Forms.GroupBox()
        Me.cboTrainConfig_44 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_44 = New System.Windows.Forms.Label()
        Me.grbTrainConfig_20 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_48 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_48 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_50 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_50 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_49 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_49 = New System.Windows.Forms.Label()
        Me.chkTrainConfig_12 = New System.Windows.Forms.CheckBox()
        Me.grbTrainConfig_21 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_52 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_52 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_54 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_54 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_53 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_53 = New System.Windows.Forms.Label()
        Me.chkTrainConfig_13 = New System.Windows.Forms.CheckBox()
        Me.lblTrainConfig_51 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_51 = New System.Windows.Forms.ComboBox()
        Me.grbTrainConfig_19 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_45 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_45 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_47 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_47 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_46 = New System.Windows.Forms.ComboBox()
        Me.chkTrainConfig_11 = New System.Windows.Forms.CheckBox()
        Me.lblTrainConfig_46 = New System.Windows.Forms.Label()
        Me.grbTrainConfig_14 = New System.Windows.Forms.GroupBox()
        Me.grbTrainConfig_16 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_37 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_37 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_39 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_39 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_38 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_38 = New System.Windows.Forms.Label()
        Me.chkTrainConfig_7 = New System.Windows.Forms.CheckBox()
        Me.grbTrainConfig_17 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_41 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_41 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_43 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_43 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_42 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_42 = New System.Windows.Forms.Label()
        Me.chkTrainConfig_10 = New System.Windows.Forms.CheckBox()
        Me.lblTrainConfig_40 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_40 = New System.Windows.Forms.ComboBox()
        Me.grbTrainConfig_15 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_34 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_34 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_36 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_36 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_35 = New System.Windows.Forms.ComboBox()
        Me.chkTrainConfig_6 = New System.Windows.Forms.CheckBox()
        Me.lblTrainConfig_35 = New System.Windows.Forms.Label()
        Me.grbTrainConfig_26 = New System.Windows.Forms.GroupBox()
        Me.cboTrainConfig_65 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_65 = New System.Windows.Forms.Label()
        Me.grbTrainConfig_28 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_69 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_69 = New System.Windows.Forms.ComboBox()
        Me.cboTrainConfig_71 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_71 = New System.Windows.Forms.Label()
        Me.cboTrainConfig_70 = New System.Windows.Forms.ComboBox()
        Me.lblTrainConfig_70 = New System.Windows.Forms.Label()
        Me.chkTrainConfig_20 = New System.Windows.Forms.CheckBox()
        Me.grbTrainConfig_29 = New System.Windows.Forms.GroupBox()
        Me.lblTrainConfig_73 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.tcTrainConfig_0.Name = "tcTrainConfig_0"
        Me.tcTrainConfig_0.Tag = "0"
        Me.tcTrainConfig_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcTrainConfig_0.Controls.Add(Me.tc0_tp_0)
        Me.tcTrainConfig_0.Controls.Add(Me.tc0_tp_1)
        Me.tcTrainConfig_1.Name = "tcTrainConfig_1"
        Me.tcTrainConfig_1.Tag = "1"
        Me.tcTrainConfig_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcTrainConfig_1.Controls.Add(Me.tc1_tp_0)
        Me.tcTrainConfig_1.Controls.Add(Me.tc1_tp_1)
        Me.tcTrainConfig_1.Controls.Add(Me.tc1_tp_2)
        Me.tcTrainConfig_1.Controls.Add(Me.tc1_tp_3)
        Me.tc0_tp_1.Controls.Add(Me.tcTrainConfig_1)
        Me.tc0_tp_0.Name = "tc0_tp_0"
        Me.tc0_tp_0.AutoScroll = True
        Me.tc0_tp_0.UseVisualStyleBackColor = True
        Me.grbTrainConfig_1.Name = "grbTrainConfig_1"
        Me.grbTrainConfig_1.Tag = "1"
        Me.lblTrainConfig_6.Name = "lblTrainConfig_6"
        Me.lblTrainConfig_6.Tag = "6"
        Me.lblTrainConfig_6.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_6.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_1.Controls.Add(Me.lblTrainConfig_6)
        Me.cboTrainConfig_6.Name = "cboTrainConfig_6"
        Me.cboTrainConfig_6.Tag = "6"
        Me.cboTrainConfig_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_6.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_6.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_1.Controls.Add(Me.cboTrainConfig_6)
        Me.lblTrainConfig_5.Name = "lblTrainConfig_5"
        Me.lblTrainConfig_5.Tag = "5"
        Me.lblTrainConfig_5.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_5.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_1.Controls.Add(Me.lblTrainConfig_5)
        Me.cboTrainConfig_5.Name = "cboTrainConfig_5"
        Me.cboTrainConfig_5.Tag = "5"
        Me.cboTrainConfig_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_5.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_5.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_1.Controls.Add(Me.cboTrainConfig_5)
        Me.lblTrainConfig_20.Name = "lblTrainConfig_20"
        Me.lblTrainConfig_20.Tag = "20"
        Me.lblTrainConfig_20.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_20.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_1.Controls.Add(Me.lblTrainConfig_20)
        Me.cboTrainConfig_20.Name = "cboTrainConfig_20"
        Me.cboTrainConfig_20.Tag = "20"
        Me.cboTrainConfig_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_20.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_20.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_1.Controls.Add(Me.cboTrainConfig_20)
        Me.grbTrainConfig_1.Location = New System.Drawing.Point(10, 10)
        Me.grbTrainConfig_1.Size = New System.Drawing.Size(300, 114)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_1)
        Me.grbTrainConfig_8.Name = "grbTrainConfig_8"
        Me.grbTrainConfig_8.Tag = "8"
        Me.chkTrainConfig_1.Name = "chkTrainConfig_1"
        Me.chkTrainConfig_1.Tag = "1"
        Me.chkTrainConfig_1.Location = New System.Drawing.Point(10, 22)
        Me.chkTrainConfig_1.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_8.Controls.Add(Me.chkTrainConfig_1)
        Me.grbTrainConfig_8.Location = New System.Drawing.Point(320, 10)
        Me.grbTrainConfig_8.Size = New System.Drawing.Size(300, 58)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_8)
        Me.grbTrainConfig_9.Name = "grbTrainConfig_9"
        Me.grbTrainConfig_9.Tag = "9"
        Me.chkTrainConfig_2.Name = "chkTrainConfig_2"
        Me.chkTrainConfig_2.Tag = "2"
        Me.chkTrainConfig_2.Location = New System.Drawing.Point(10, 22)
        Me.chkTrainConfig_2.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_9.Controls.Add(Me.chkTrainConfig_2)
        Me.grbTrainConfig_9.Location = New System.Drawing.Point(630, 10)
        Me.grbTrainConfig_9.Size = New System.Drawing.Size(300, 58)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_9)
        Me.grbTrainConfig_7.Name = "grbTrainConfig_7"
        Me.grbTrainConfig_7.Tag = "7"
        Me.lblTrainConfig_14.Name = "lblTrainConfig_14"
        Me.lblTrainConfig_14.Tag = "14"
        Me.lblTrainConfig_14.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_14.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_7.Controls.Add(Me.lblTrainConfig_14)
        Me.cboTrainConfig_14.Name = "cboTrainConfig_14"
        Me.cboTrainConfig_14.Tag = "14"
        Me.cboTrainConfig_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_14.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_14.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_7.Controls.Add(Me.cboTrainConfig_14)
        Me.lblTrainConfig_16.Name = "lblTrainConfig_16"
        Me.lblTrainConfig_16.Tag = "16"
        Me.lblTrainConfig_16.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_16.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_7.Controls.Add(Me.lblTrainConfig_16)
        Me.cboTrainConfig_16.Name = "cboTrainConfig_16"
        Me.cboTrainConfig_16.Tag = "16"
        Me.cboTrainConfig_16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_16.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_16.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_7.Controls.Add(Me.cboTrainConfig_16)
        Me.lblTrainConfig_15.Name = "lblTrainConfig_15"
        Me.lblTrainConfig_15.Tag = "15"
        Me.lblTrainConfig_15.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_15.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_7.Controls.Add(Me.lblTrainConfig_15)
        Me.cboTrainConfig_15.Name = "cboTrainConfig_15"
        Me.cboTrainConfig_15.Tag = "15"
        Me.cboTrainConfig_15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_15.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_15.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_7.Controls.Add(Me.cboTrainConfig_15)
        Me.chkTrainConfig_0.Name = "chkTrainConfig_0"
        Me.chkTrainConfig_0.Tag = "0"
        Me.chkTrainConfig_0.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_0.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_7.Controls.Add(Me.chkTrainConfig_0)
        Me.lblTrainConfig_7.Name = "lblTrainConfig_7"
        Me.lblTrainConfig_7.Tag = "7"
        Me.lblTrainConfig_7.Location = New System.Drawing.Point(10, 137)
        Me.lblTrainConfig_7.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_7.Controls.Add(Me.lblTrainConfig_7)
        Me.cboTrainConfig_7.Name = "cboTrainConfig_7"
        Me.cboTrainConfig_7.Tag = "7"
        Me.cboTrainConfig_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_7.Location = New System.Drawing.Point(165, 134)
        Me.cboTrainConfig_7.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_7.Controls.Add(Me.cboTrainConfig_7)
        Me.grbTrainConfig_7.Location = New System.Drawing.Point(10, 134)
        Me.grbTrainConfig_7.Size = New System.Drawing.Size(300, 170)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_7)
        Me.grbTrainConfig_0.Name = "grbTrainConfig_0"
        Me.grbTrainConfig_0.Tag = "0"
        Me.grbTrainConfig_0.Location = New System.Drawing.Point(320, 134)
        Me.grbTrainConfig_0.Size = New System.Drawing.Size(300, 40)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_0)
        Me.grbTrainConfig_2.Name = "grbTrainConfig_2"
        Me.grbTrainConfig_2.Tag = "2"
        Me.lblTrainConfig_8.Name = "lblTrainConfig_8"
        Me.lblTrainConfig_8.Tag = "8"
        Me.lblTrainConfig_8.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_8.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_2.Controls.Add(Me.lblTrainConfig_8)
        Me.cboTrainConfig_8.Name = "cboTrainConfig_8"
        Me.cboTrainConfig_8.Tag = "8"
        Me.cboTrainConfig_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_8.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_8.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_2.Controls.Add(Me.cboTrainConfig_8)
        Me.lblTrainConfig_4.Name = "lblTrainConfig_4"
        Me.lblTrainConfig_4.Tag = "4"
        Me.lblTrainConfig_4.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_4.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_2.Controls.Add(Me.lblTrainConfig_4)
        Me.cboTrainConfig_4.Name = "cboTrainConfig_4"
        Me.cboTrainConfig_4.Tag = "4"
        Me.cboTrainConfig_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_4.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_4.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_2.Controls.Add(Me.cboTrainConfig_4)
        Me.grbTrainConfig_2.Location = New System.Drawing.Point(630, 134)
        Me.grbTrainConfig_2.Size = New System.Drawing.Size(300, 86)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_2)
        Me.grbTrainConfig_3.Name = "grbTrainConfig_3"
        Me.grbTrainConfig_3.Tag = "3"
        Me.grbTrainConfig_3.Location = New System.Drawing.Point(10, 314)
        Me.grbTrainConfig_3.Size = New System.Drawing.Size(300, 40)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_3)
        Me.grbTrainConfig_5.Name = "grbTrainConfig_5"
        Me.grbTrainConfig_5.Tag = "5"
        Me.lblTrainConfig_13.Name = "lblTrainConfig_13"
        Me.lblTrainConfig_13.Tag = "13"
        Me.lblTrainConfig_13.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_13.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_5.Controls.Add(Me.lblTrainConfig_13)
        Me.cboTrainConfig_13.Name = "cboTrainConfig_13"
        Me.cboTrainConfig_13.Tag = "13"
        Me.cboTrainConfig_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_13.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_13.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_5.Controls.Add(Me.cboTrainConfig_13)
        Me.lblTrainConfig_9.Name = "lblTrainConfig_9"
        Me.lblTrainConfig_9.Tag = "9"
        Me.lblTrainConfig_9.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_9.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_5.Controls.Add(Me.lblTrainConfig_9)
        Me.cboTrainConfig_9.Name = "cboTrainConfig_9"
        Me.cboTrainConfig_9.Tag = "9"
        Me.cboTrainConfig_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_9.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_9.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_5.Controls.Add(Me.cboTrainConfig_9)
        Me.grbTrainConfig_5.Location = New System.Drawing.Point(320, 314)
        Me.grbTrainConfig_5.Size = New System.Drawing.Size(300, 86)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_5)
        Me.grbTrainConfig_4.Name = "grbTrainConfig_4"
        Me.grbTrainConfig_4.Tag = "4"
        Me.lblTrainConfig_12.Name = "lblTrainConfig_12"
        Me.lblTrainConfig_12.Tag = "12"
        Me.lblTrainConfig_12.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_12.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_4.Controls.Add(Me.lblTrainConfig_12)
        Me.cboTrainConfig_12.Name = "cboTrainConfig_12"
        Me.cboTrainConfig_12.Tag = "12"
        Me.cboTrainConfig_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_12.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_12.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_4.Controls.Add(Me.cboTrainConfig_12)
        Me.lblTrainConfig_11.Name = "lblTrainConfig_11"
        Me.lblTrainConfig_11.Tag = "11"
        Me.lblTrainConfig_11.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_11.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_4.Controls.Add(Me.lblTrainConfig_11)
        Me.cboTrainConfig_11.Name = "cboTrainConfig_11"
        Me.cboTrainConfig_11.Tag = "11"
        Me.cboTrainConfig_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_11.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_11.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_4.Controls.Add(Me.cboTrainConfig_11)
        Me.lblTrainConfig_10.Name = "lblTrainConfig_10"
        Me.lblTrainConfig_10.Tag = "10"
        Me.lblTrainConfig_10.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_10.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_4.Controls.Add(Me.lblTrainConfig_10)
        Me.cboTrainConfig_10.Name = "cboTrainConfig_10"
        Me.cboTrainConfig_10.Tag = "10"
        Me.cboTrainConfig_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_10.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_10.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_4.Controls.Add(Me.cboTrainConfig_10)
        Me.lblTrainConfig_1.Name = "lblTrainConfig_1"
        Me.lblTrainConfig_1.Tag = "1"
        Me.lblTrainConfig_1.Location = New System.Drawing.Point(10, 109)
        Me.lblTrainConfig_1.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_4.Controls.Add(Me.lblTrainConfig_1)
        Me.txtTrainConfig_1.Name = "txtTrainConfig_1"
        Me.txtTrainConfig_1.Tag = "1"
        Me.txtTrainConfig_1.Location = New System.Drawing.Point(165, 106)
        Me.txtTrainConfig_1.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_4.Controls.Add(Me.txtTrainConfig_1)
        Me.lblTrainConfig_0.Name = "lblTrainConfig_0"
        Me.lblTrainConfig_0.Tag = "0"
        Me.lblTrainConfig_0.Location = New System.Drawing.Point(10, 137)
        Me.lblTrainConfig_0.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_4.Controls.Add(Me.lblTrainConfig_0)
        Me.txtTrainConfig_0.Name = "txtTrainConfig_0"
        Me.txtTrainConfig_0.Tag = "0"
        Me.txtTrainConfig_0.Location = New System.Drawing.Point(165, 134)
        Me.txtTrainConfig_0.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_4.Controls.Add(Me.txtTrainConfig_0)
        Me.lblTrainConfig_3.Name = "lblTrainConfig_3"
        Me.lblTrainConfig_3.Tag = "3"
        Me.lblTrainConfig_3.Location = New System.Drawing.Point(10, 165)
        Me.lblTrainConfig_3.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_4.Controls.Add(Me.lblTrainConfig_3)
        Me.txtTrainConfig_3.Name = "txtTrainConfig_3"
        Me.txtTrainConfig_3.Tag = "3"
        Me.txtTrainConfig_3.Location = New System.Drawing.Point(165, 162)
        Me.txtTrainConfig_3.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_4.Controls.Add(Me.txtTrainConfig_3)
        Me.lblTrainConfig_2.Name = "lblTrainConfig_2"
        Me.lblTrainConfig_2.Tag = "2"
        Me.lblTrainConfig_2.Location = New System.Drawing.Point(10, 193)
        Me.lblTrainConfig_2.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_4.Controls.Add(Me.lblTrainConfig_2)
        Me.txtTrainConfig_2.Name = "txtTrainConfig_2"
        Me.txtTrainConfig_2.Tag = "2"
        Me.txtTrainConfig_2.Location = New System.Drawing.Point(165, 190)
        Me.txtTrainConfig_2.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_4.Controls.Add(Me.txtTrainConfig_2)
        Me.cboTrainConfig_73.Name = "cboTrainConfig_73"
        Me.cboTrainConfig_73.Tag = "73"
        Me.cboTrainConfig_73.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_73.Location = New System.Drawing.Point(165, 218)
        Me.cboTrainConfig_73.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_4.Controls.Add(Me.cboTrainConfig_73)
        Me.lblTrainConfig_75.Name = "lblTrainConfig_75"
        Me.lblTrainConfig_75.Tag = "75"
        Me.lblTrainConfig_75.Location = New System.Drawing.Point(10, 249)
        Me.lblTrainConfig_75.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_4.Controls.Add(Me.lblTrainConfig_75)
        Me.cboTrainConfig_75.Name = "cboTrainConfig_75"
        Me.cboTrainConfig_75.Tag = "75"
        Me.cboTrainConfig_75.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_75.Location = New System.Drawing.Point(165, 246)
        Me.cboTrainConfig_75.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_4.Controls.Add(Me.cboTrainConfig_75)
        Me.lblTrainConfig_74.Name = "lblTrainConfig_74"
        Me.lblTrainConfig_74.Tag = "74"
        Me.lblTrainConfig_74.Location = New System.Drawing.Point(10, 277)
        Me.lblTrainConfig_74.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_4.Controls.Add(Me.lblTrainConfig_74)
        Me.cboTrainConfig_74.Name = "cboTrainConfig_74"
        Me.cboTrainConfig_74.Tag = "74"
        Me.cboTrainConfig_74.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_74.Location = New System.Drawing.Point(165, 274)
        Me.cboTrainConfig_74.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_4.Controls.Add(Me.cboTrainConfig_74)
        Me.chkTrainConfig_21.Name = "chkTrainConfig_21"
        Me.chkTrainConfig_21.Tag = "21"
        Me.chkTrainConfig_21.Location = New System.Drawing.Point(10, 302)
        Me.chkTrainConfig_21.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_4.Controls.Add(Me.chkTrainConfig_21)
        Me.lblTrainConfig_72.Name = "lblTrainConfig_72"
        Me.lblTrainConfig_72.Tag = "72"
        Me.lblTrainConfig_72.Location = New System.Drawing.Point(10, 333)
        Me.lblTrainConfig_72.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_4.Controls.Add(Me.lblTrainConfig_72)
        Me.cboTrainConfig_72.Name = "cboTrainConfig_72"
        Me.cboTrainConfig_72.Tag = "72"
        Me.cboTrainConfig_72.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_72.Location = New System.Drawing.Point(165, 330)
        Me.cboTrainConfig_72.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_4.Controls.Add(Me.cboTrainConfig_72)
        Me.grbTrainConfig_4.Location = New System.Drawing.Point(630, 314)
        Me.grbTrainConfig_4.Size = New System.Drawing.Size(300, 366)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_4)
        Me.grbTrainConfig_22.Name = "grbTrainConfig_22"
        Me.grbTrainConfig_22.Tag = "22"
        Me.grbTrainConfig_22.Location = New System.Drawing.Point(10, 690)
        Me.grbTrainConfig_22.Size = New System.Drawing.Size(300, 40)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_22)
        Me.grbTrainConfig_6.Name = "grbTrainConfig_6"
        Me.grbTrainConfig_6.Tag = "6"
        Me.grbTrainConfig_6.Location = New System.Drawing.Point(320, 690)
        Me.grbTrainConfig_6.Size = New System.Drawing.Size(300, 40)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_6)
        Me.grbTrainConfig_10.Name = "grbTrainConfig_10"
        Me.grbTrainConfig_10.Tag = "10"
        Me.grbTrainConfig_10.Location = New System.Drawing.Point(630, 690)
        Me.grbTrainConfig_10.Size = New System.Drawing.Size(300, 40)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_10)
        Me.grbTrainConfig_14.Name = "grbTrainConfig_14"
        Me.grbTrainConfig_14.Tag = "14"
        Me.grbTrainConfig_14.Location = New System.Drawing.Point(10, 740)
        Me.grbTrainConfig_14.Size = New System.Drawing.Size(300, 40)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_14)
        Me.grbTrainConfig_29.Name = "grbTrainConfig_29"
        Me.grbTrainConfig_29.Tag = "29"
        Me.lblTrainConfig_73.Name = "lblTrainConfig_73"
        Me.lblTrainConfig_73.Tag = "73"
        Me.lblTrainConfig_73.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_73.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_29.Controls.Add(Me.lblTrainConfig_73)
        Me.grbTrainConfig_29.Location = New System.Drawing.Point(320, 740)
        Me.grbTrainConfig_29.Size = New System.Drawing.Size(300, 58)
        Me.tc0_tp_0.Controls.Add(Me.grbTrainConfig_29)
        Me.tc0_tp_1.Name = "tc0_tp_1"
        Me.tc0_tp_1.AutoScroll = True
        Me.tc0_tp_1.UseVisualStyleBackColor = True
        Me.tc1_tp_0.Name = "tc1_tp_0"
        Me.tc1_tp_0.AutoScroll = True
        Me.tc1_tp_0.UseVisualStyleBackColor = True
        Me.GroupBox1.Name = "GroupBox1"
        Me.lblTrainConfig_17.Name = "lblTrainConfig_17"
        Me.lblTrainConfig_17.Tag = "17"
        Me.lblTrainConfig_17.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_17.Size = New System.Drawing.Size(150, 20)
        Me.GroupBox1.Controls.Add(Me.lblTrainConfig_17)
        Me.cboTrainConfig_17.Name = "cboTrainConfig_17"
        Me.cboTrainConfig_17.Tag = "17"
        Me.cboTrainConfig_17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_17.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_17.Size = New System.Drawing.Size(130, 21)
        Me.GroupBox1.Controls.Add(Me.cboTrainConfig_17)
        Me.lblTrainConfig_19.Name = "lblTrainConfig_19"
        Me.lblTrainConfig_19.Tag = "19"
        Me.lblTrainConfig_19.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_19.Size = New System.Drawing.Size(150, 20)
        Me.GroupBox1.Controls.Add(Me.lblTrainConfig_19)
        Me.cboTrainConfig_19.Name = "cboTrainConfig_19"
        Me.cboTrainConfig_19.Tag = "19"
        Me.cboTrainConfig_19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_19.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_19.Size = New System.Drawing.Size(130, 21)
        Me.GroupBox1.Controls.Add(Me.cboTrainConfig_19)
        Me.lblTrainConfig_18.Name = "lblTrainConfig_18"
        Me.lblTrainConfig_18.Tag = "18"
        Me.lblTrainConfig_18.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_18.Size = New System.Drawing.Size(150, 20)
        Me.GroupBox1.Controls.Add(Me.lblTrainConfig_18)
        Me.cboTrainConfig_18.Name = "cboTrainConfig_18"
        Me.cboTrainConfig_18.Tag = "18"
        Me.cboTrainConfig_18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_18.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_18.Size = New System.Drawing.Size(130, 21)
        Me.GroupBox1.Controls.Add(Me.cboTrainConfig_18)
        Me.lblTrainConfig_21.Name = "lblTrainConfig_21"
        Me.lblTrainConfig_21.Tag = "21"
        Me.lblTrainConfig_21.Location = New System.Drawing.Point(10, 109)
        Me.lblTrainConfig_21.Size = New System.Drawing.Size(150, 20)
        Me.GroupBox1.Controls.Add(Me.lblTrainConfig_21)
        Me.cboTrainConfig_21.Name = "cboTrainConfig_21"
        Me.cboTrainConfig_21.Tag = "21"
        Me.cboTrainConfig_21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_21.Location = New System.Drawing.Point(165, 106)
        Me.cboTrainConfig_21.Size = New System.Drawing.Size(130, 21)
        Me.GroupBox1.Controls.Add(Me.cboTrainConfig_21)
        Me.lblTrainConfig_23.Name = "lblTrainConfig_23"
        Me.lblTrainConfig_23.Tag = "23"
        Me.lblTrainConfig_23.Location = New System.Drawing.Point(10, 137)
        Me.lblTrainConfig_23.Size = New System.Drawing.Size(150, 20)
        Me.GroupBox1.Controls.Add(Me.lblTrainConfig_23)
        Me.cboTrainConfig_23.Name = "cboTrainConfig_23"
        Me.cboTrainConfig_23.Tag = "23"
        Me.cboTrainConfig_23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_23.Location = New System.Drawing.Point(165, 134)
        Me.cboTrainConfig_23.Size = New System.Drawing.Size(130, 21)
        Me.GroupBox1.Controls.Add(Me.cboTrainConfig_23)
        Me.lblTrainConfig_22.Name = "lblTrainConfig_22"
        Me.lblTrainConfig_22.Tag = "22"
        Me.lblTrainConfig_22.Location = New System.Drawing.Point(10, 165)
        Me.lblTrainConfig_22.Size = New System.Drawing.Size(150, 20)
        Me.GroupBox1.Controls.Add(Me.lblTrainConfig_22)
        Me.cboTrainConfig_22.Name = "cboTrainConfig_22"
        Me.cboTrainConfig_22.Tag = "22"
        Me.cboTrainConfig_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_22.Location = New System.Drawing.Point(165, 162)
        Me.cboTrainConfig_22.Size = New System.Drawing.Size(130, 21)
        Me.GroupBox1.Controls.Add(Me.cboTrainConfig_22)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox1.Size = New System.Drawing.Size(300, 198)
        Me.tc1_tp_0.Controls.Add(Me.GroupBox1)
        Me.grbTrainConfig_11.Name = "grbTrainConfig_11"
        Me.grbTrainConfig_11.Tag = "11"
        Me.lblTrainConfig_24.Name = "lblTrainConfig_24"
        Me.lblTrainConfig_24.Tag = "24"
        Me.lblTrainConfig_24.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_24.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_11.Controls.Add(Me.lblTrainConfig_24)
        Me.cboTrainConfig_24.Name = "cboTrainConfig_24"
        Me.cboTrainConfig_24.Tag = "24"
        Me.cboTrainConfig_24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_24.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_24.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_11.Controls.Add(Me.cboTrainConfig_24)
        Me.lblTrainConfig_26.Name = "lblTrainConfig_26"
        Me.lblTrainConfig_26.Tag = "26"
        Me.lblTrainConfig_26.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_26.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_11.Controls.Add(Me.lblTrainConfig_26)
        Me.cboTrainConfig_26.Name = "cboTrainConfig_26"
        Me.cboTrainConfig_26.Tag = "26"
        Me.cboTrainConfig_26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_26.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_26.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_11.Controls.Add(Me.cboTrainConfig_26)
        Me.lblTrainConfig_25.Name = "lblTrainConfig_25"
        Me.lblTrainConfig_25.Tag = "25"
        Me.lblTrainConfig_25.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_25.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_11.Controls.Add(Me.lblTrainConfig_25)
        Me.cboTrainConfig_25.Name = "cboTrainConfig_25"
        Me.cboTrainConfig_25.Tag = "25"
        Me.cboTrainConfig_25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_25.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_25.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_11.Controls.Add(Me.cboTrainConfig_25)
        Me.chkTrainConfig_3.Name = "chkTrainConfig_3"
        Me.chkTrainConfig_3.Tag = "3"
        Me.chkTrainConfig_3.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_3.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_11.Controls.Add(Me.chkTrainConfig_3)
        Me.grbTrainConfig_11.Location = New System.Drawing.Point(320, 10)
        Me.grbTrainConfig_11.Size = New System.Drawing.Size(300, 142)
        Me.tc1_tp_0.Controls.Add(Me.grbTrainConfig_11)
        Me.grbTrainConfig_12.Name = "grbTrainConfig_12"
        Me.grbTrainConfig_12.Tag = "12"
        Me.lblTrainConfig_27.Name = "lblTrainConfig_27"
        Me.lblTrainConfig_27.Tag = "27"
        Me.lblTrainConfig_27.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_27.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_12.Controls.Add(Me.lblTrainConfig_27)
        Me.cboTrainConfig_27.Name = "cboTrainConfig_27"
        Me.cboTrainConfig_27.Tag = "27"
        Me.cboTrainConfig_27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_27.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_27.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_12.Controls.Add(Me.cboTrainConfig_27)
        Me.lblTrainConfig_29.Name = "lblTrainConfig_29"
        Me.lblTrainConfig_29.Tag = "29"
        Me.lblTrainConfig_29.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_29.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_12.Controls.Add(Me.lblTrainConfig_29)
        Me.cboTrainConfig_29.Name = "cboTrainConfig_29"
        Me.cboTrainConfig_29.Tag = "29"
        Me.cboTrainConfig_29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_29.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_29.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_12.Controls.Add(Me.cboTrainConfig_29)
        Me.lblTrainConfig_28.Name = "lblTrainConfig_28"
        Me.lblTrainConfig_28.Tag = "28"
        Me.lblTrainConfig_28.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_28.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_12.Controls.Add(Me.lblTrainConfig_28)
        Me.cboTrainConfig_28.Name = "cboTrainConfig_28"
        Me.cboTrainConfig_28.Tag = "28"
        Me.cboTrainConfig_28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_28.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_28.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_12.Controls.Add(Me.cboTrainConfig_28)
        Me.chkTrainConfig_4.Name = "chkTrainConfig_4"
        Me.chkTrainConfig_4.Tag = "4"
        Me.chkTrainConfig_4.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_4.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_12.Controls.Add(Me.chkTrainConfig_4)
        Me.grbTrainConfig_12.Location = New System.Drawing.Point(630, 10)
        Me.grbTrainConfig_12.Size = New System.Drawing.Size(300, 142)
        Me.tc1_tp_0.Controls.Add(Me.grbTrainConfig_12)
        Me.grbTrainConfig_13.Name = "grbTrainConfig_13"
        Me.grbTrainConfig_13.Tag = "13"
        Me.lblTrainConfig_31.Name = "lblTrainConfig_31"
        Me.lblTrainConfig_31.Tag = "31"
        Me.lblTrainConfig_31.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_31.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_13.Controls.Add(Me.lblTrainConfig_31)
        Me.cboTrainConfig_31.Name = "cboTrainConfig_31"
        Me.cboTrainConfig_31.Tag = "31"
        Me.cboTrainConfig_31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_31.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_31.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_13.Controls.Add(Me.cboTrainConfig_31)
        Me.lblTrainConfig_33.Name = "lblTrainConfig_33"
        Me.lblTrainConfig_33.Tag = "33"
        Me.lblTrainConfig_33.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_33.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_13.Controls.Add(Me.lblTrainConfig_33)
        Me.cboTrainConfig_33.Name = "cboTrainConfig_33"
        Me.cboTrainConfig_33.Tag = "33"
        Me.cboTrainConfig_33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_33.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_33.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_13.Controls.Add(Me.cboTrainConfig_33)
        Me.lblTrainConfig_32.Name = "lblTrainConfig_32"
        Me.lblTrainConfig_32.Tag = "32"
        Me.lblTrainConfig_32.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_32.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_13.Controls.Add(Me.lblTrainConfig_32)
        Me.cboTrainConfig_32.Name = "cboTrainConfig_32"
        Me.cboTrainConfig_32.Tag = "32"
        Me.cboTrainConfig_32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_32.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_32.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_13.Controls.Add(Me.cboTrainConfig_32)
        Me.chkTrainConfig_5.Name = "chkTrainConfig_5"
        Me.chkTrainConfig_5.Tag = "5"
        Me.chkTrainConfig_5.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_5.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_13.Controls.Add(Me.chkTrainConfig_5)
        Me.lblTrainConfig_30.Name = "lblTrainConfig_30"
        Me.lblTrainConfig_30.Tag = "30"
        Me.lblTrainConfig_30.Location = New System.Drawing.Point(10, 137)
        Me.lblTrainConfig_30.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_13.Controls.Add(Me.lblTrainConfig_30)
        Me.cboTrainConfig_30.Name = "cboTrainConfig_30"
        Me.cboTrainConfig_30.Tag = "30"
        Me.cboTrainConfig_30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_30.Location = New System.Drawing.Point(165, 134)
        Me.cboTrainConfig_30.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_13.Controls.Add(Me.cboTrainConfig_30)
        Me.grbTrainConfig_13.Location = New System.Drawing.Point(10, 218)
        Me.grbTrainConfig_13.Size = New System.Drawing.Size(300, 170)
        Me.tc1_tp_0.Controls.Add(Me.grbTrainConfig_13)
        Me.grbTrainConfig_15.Name = "grbTrainConfig_15"
        Me.grbTrainConfig_15.Tag = "15"
        Me.lblTrainConfig_34.Name = "lblTrainConfig_34"
        Me.lblTrainConfig_34.Tag = "34"
        Me.lblTrainConfig_34.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_34.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_15.Controls.Add(Me.lblTrainConfig_34)
        Me.cboTrainConfig_34.Name = "cboTrainConfig_34"
        Me.cboTrainConfig_34.Tag = "34"
        Me.cboTrainConfig_34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_34.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_34.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_15.Controls.Add(Me.cboTrainConfig_34)
        Me.lblTrainConfig_36.Name = "lblTrainConfig_36"
        Me.lblTrainConfig_36.Tag = "36"
        Me.lblTrainConfig_36.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_36.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_15.Controls.Add(Me.lblTrainConfig_36)
        Me.cboTrainConfig_36.Name = "cboTrainConfig_36"
        Me.cboTrainConfig_36.Tag = "36"
        Me.cboTrainConfig_36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_36.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_36.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_15.Controls.Add(Me.cboTrainConfig_36)
        Me.lblTrainConfig_35.Name = "lblTrainConfig_35"
        Me.lblTrainConfig_35.Tag = "35"
        Me.lblTrainConfig_35.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_35.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_15.Controls.Add(Me.lblTrainConfig_35)
        Me.cboTrainConfig_35.Name = "cboTrainConfig_35"
        Me.cboTrainConfig_35.Tag = "35"
        Me.cboTrainConfig_35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_35.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_35.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_15.Controls.Add(Me.cboTrainConfig_35)
        Me.chkTrainConfig_6.Name = "chkTrainConfig_6"
        Me.chkTrainConfig_6.Tag = "6"
        Me.chkTrainConfig_6.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_6.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_15.Controls.Add(Me.chkTrainConfig_6)
        Me.grbTrainConfig_15.Location = New System.Drawing.Point(320, 218)
        Me.grbTrainConfig_15.Size = New System.Drawing.Size(300, 142)
        Me.tc1_tp_0.Controls.Add(Me.grbTrainConfig_15)
        Me.tc1_tp_1.Name = "tc1_tp_1"
        Me.tc1_tp_1.AutoScroll = True
        Me.tc1_tp_1.UseVisualStyleBackColor = True
        Me.grbTrainConfig_16.Name = "grbTrainConfig_16"
        Me.grbTrainConfig_16.Tag = "16"
        Me.lblTrainConfig_37.Name = "lblTrainConfig_37"
        Me.lblTrainConfig_37.Tag = "37"
        Me.lblTrainConfig_37.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_37.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_16.Controls.Add(Me.lblTrainConfig_37)
        Me.cboTrainConfig_37.Name = "cboTrainConfig_37"
        Me.cboTrainConfig_37.Tag = "37"
        Me.cboTrainConfig_37.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_37.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_37.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_16.Controls.Add(Me.cboTrainConfig_37)
        Me.lblTrainConfig_39.Name = "lblTrainConfig_39"
        Me.lblTrainConfig_39.Tag = "39"
        Me.lblTrainConfig_39.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_39.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_16.Controls.Add(Me.lblTrainConfig_39)
        Me.cboTrainConfig_39.Name = "cboTrainConfig_39"
        Me.cboTrainConfig_39.Tag = "39"
        Me.cboTrainConfig_39.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_39.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_39.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_16.Controls.Add(Me.cboTrainConfig_39)
        Me.lblTrainConfig_38.Name = "lblTrainConfig_38"
        Me.lblTrainConfig_38.Tag = "38"
        Me.lblTrainConfig_38.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_38.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_16.Controls.Add(Me.lblTrainConfig_38)
        Me.cboTrainConfig_38.Name = "cboTrainConfig_38"
        Me.cboTrainConfig_38.Tag = "38"
        Me.cboTrainConfig_38.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_38.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_38.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_16.Controls.Add(Me.cboTrainConfig_38)
        Me.chkTrainConfig_7.Name = "chkTrainConfig_7"
        Me.chkTrainConfig_7.Tag = "7"
        Me.chkTrainConfig_7.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_7.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_16.Controls.Add(Me.chkTrainConfig_7)
        Me.grbTrainConfig_16.Location = New System.Drawing.Point(10, 10)
        Me.grbTrainConfig_16.Size = New System.Drawing.Size(300, 142)
        Me.tc1_tp_1.Controls.Add(Me.grbTrainConfig_16)
        Me.grbTrainConfig_17.Name = "grbTrainConfig_17"
        Me.grbTrainConfig_17.Tag = "17"
        Me.lblTrainConfig_41.Name = "lblTrainConfig_41"
        Me.lblTrainConfig_41.Tag = "41"
        Me.lblTrainConfig_41.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_41.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_17.Controls.Add(Me.lblTrainConfig_41)
        Me.cboTrainConfig_41.Name = "cboTrainConfig_41"
        Me.cboTrainConfig_41.Tag = "41"
        Me.cboTrainConfig_41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_41.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_41.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_17.Controls.Add(Me.cboTrainConfig_41)
        Me.lblTrainConfig_43.Name = "lblTrainConfig_43"
        Me.lblTrainConfig_43.Tag = "43"
        Me.lblTrainConfig_43.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_43.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_17.Controls.Add(Me.lblTrainConfig_43)
        Me.cboTrainConfig_43.Name = "cboTrainConfig_43"
        Me.cboTrainConfig_43.Tag = "43"
        Me.cboTrainConfig_43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_43.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_43.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_17.Controls.Add(Me.cboTrainConfig_43)
        Me.lblTrainConfig_42.Name = "lblTrainConfig_42"
        Me.lblTrainConfig_42.Tag = "42"
        Me.lblTrainConfig_42.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_42.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_17.Controls.Add(Me.lblTrainConfig_42)
        Me.cboTrainConfig_42.Name = "cboTrainConfig_42"
        Me.cboTrainConfig_42.Tag = "42"
        Me.cboTrainConfig_42.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_42.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_42.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_17.Controls.Add(Me.cboTrainConfig_42)
        Me.chkTrainConfig_10.Name = "chkTrainConfig_10"
        Me.chkTrainConfig_10.Tag = "10"
        Me.chkTrainConfig_10.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_10.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_17.Controls.Add(Me.chkTrainConfig_10)
        Me.lblTrainConfig_40.Name = "lblTrainConfig_40"
        Me.lblTrainConfig_40.Tag = "40"
        Me.lblTrainConfig_40.Location = New System.Drawing.Point(10, 137)
        Me.lblTrainConfig_40.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_17.Controls.Add(Me.lblTrainConfig_40)
        Me.cboTrainConfig_40.Name = "cboTrainConfig_40"
        Me.cboTrainConfig_40.Tag = "40"
        Me.cboTrainConfig_40.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_40.Location = New System.Drawing.Point(165, 134)
        Me.cboTrainConfig_40.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_17.Controls.Add(Me.cboTrainConfig_40)
        Me.grbTrainConfig_17.Location = New System.Drawing.Point(320, 10)
        Me.grbTrainConfig_17.Size = New System.Drawing.Size(300, 170)
        Me.tc1_tp_1.Controls.Add(Me.grbTrainConfig_17)
        Me.grbTrainConfig_18.Name = "grbTrainConfig_18"
        Me.grbTrainConfig_18.Tag = "18"
        Me.lblTrainConfig_44.Name = "lblTrainConfig_44"
        Me.lblTrainConfig_44.Tag = "44"
        Me.lblTrainConfig_44.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_44.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_18.Controls.Add(Me.lblTrainConfig_44)
        Me.cboTrainConfig_44.Name = "cboTrainConfig_44"
        Me.cboTrainConfig_44.Tag = "44"
        Me.cboTrainConfig_44.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_44.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_44.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_18.Controls.Add(Me.cboTrainConfig_44)
        Me.grbTrainConfig_18.Location = New System.Drawing.Point(630, 10)
        Me.grbTrainConfig_18.Size = New System.Drawing.Size(300, 58)
        Me.tc1_tp_1.Controls.Add(Me.grbTrainConfig_18)
        Me.grbTrainConfig_19.Name = "grbTrainConfig_19"
        Me.grbTrainConfig_19.Tag = "19"
        Me.lblTrainConfig_45.Name = "lblTrainConfig_45"
        Me.lblTrainConfig_45.Tag = "45"
        Me.lblTrainConfig_45.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_45.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_19.Controls.Add(Me.lblTrainConfig_45)
        Me.cboTrainConfig_45.Name = "cboTrainConfig_45"
        Me.cboTrainConfig_45.Tag = "45"
        Me.cboTrainConfig_45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_45.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_45.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_19.Controls.Add(Me.cboTrainConfig_45)
        Me.lblTrainConfig_47.Name = "lblTrainConfig_47"
        Me.lblTrainConfig_47.Tag = "47"
        Me.lblTrainConfig_47.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_47.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_19.Controls.Add(Me.lblTrainConfig_47)
        Me.cboTrainConfig_47.Name = "cboTrainConfig_47"
        Me.cboTrainConfig_47.Tag = "47"
        Me.cboTrainConfig_47.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_47.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_47.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_19.Controls.Add(Me.cboTrainConfig_47)
        Me.lblTrainConfig_46.Name = "lblTrainConfig_46"
        Me.lblTrainConfig_46.Tag = "46"
        Me.lblTrainConfig_46.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_46.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_19.Controls.Add(Me.lblTrainConfig_46)
        Me.cboTrainConfig_46.Name = "cboTrainConfig_46"
        Me.cboTrainConfig_46.Tag = "46"
        Me.cboTrainConfig_46.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_46.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_46.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_19.Controls.Add(Me.cboTrainConfig_46)
        Me.chkTrainConfig_11.Name = "chkTrainConfig_11"
        Me.chkTrainConfig_11.Tag = "11"
        Me.chkTrainConfig_11.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_11.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_19.Controls.Add(Me.chkTrainConfig_11)
        Me.grbTrainConfig_19.Location = New System.Drawing.Point(10, 190)
        Me.grbTrainConfig_19.Size = New System.Drawing.Size(300, 142)
        Me.tc1_tp_1.Controls.Add(Me.grbTrainConfig_19)
        Me.grbTrainConfig_20.Name = "grbTrainConfig_20"
        Me.grbTrainConfig_20.Tag = "20"
        Me.lblTrainConfig_48.Name = "lblTrainConfig_48"
        Me.lblTrainConfig_48.Tag = "48"
        Me.lblTrainConfig_48.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_48.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_20.Controls.Add(Me.lblTrainConfig_48)
        Me.cboTrainConfig_48.Name = "cboTrainConfig_48"
        Me.cboTrainConfig_48.Tag = "48"
        Me.cboTrainConfig_48.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_48.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_48.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_20.Controls.Add(Me.cboTrainConfig_48)
        Me.lblTrainConfig_50.Name = "lblTrainConfig_50"
        Me.lblTrainConfig_50.Tag = "50"
        Me.lblTrainConfig_50.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_50.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_20.Controls.Add(Me.lblTrainConfig_50)
        Me.cboTrainConfig_50.Name = "cboTrainConfig_50"
        Me.cboTrainConfig_50.Tag = "50"
        Me.cboTrainConfig_50.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_50.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_50.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_20.Controls.Add(Me.cboTrainConfig_50)
        Me.lblTrainConfig_49.Name = "lblTrainConfig_49"
        Me.lblTrainConfig_49.Tag = "49"
        Me.lblTrainConfig_49.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_49.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_20.Controls.Add(Me.lblTrainConfig_49)
        Me.cboTrainConfig_49.Name = "cboTrainConfig_49"
        Me.cboTrainConfig_49.Tag = "49"
        Me.cboTrainConfig_49.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_49.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_49.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_20.Controls.Add(Me.cboTrainConfig_49)
        Me.chkTrainConfig_12.Name = "chkTrainConfig_12"
        Me.chkTrainConfig_12.Tag = "12"
        Me.chkTrainConfig_12.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_12.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_20.Controls.Add(Me.chkTrainConfig_12)
        Me.grbTrainConfig_20.Location = New System.Drawing.Point(320, 190)
        Me.grbTrainConfig_20.Size = New System.Drawing.Size(300, 142)
        Me.tc1_tp_1.Controls.Add(Me.grbTrainConfig_20)
        Me.tc1_tp_2.Name = "tc1_tp_2"
        Me.tc1_tp_2.AutoScroll = True
        Me.tc1_tp_2.UseVisualStyleBackColor = True
        Me.grbTrainConfig_21.Name = "grbTrainConfig_21"
        Me.grbTrainConfig_21.Tag = "21"
        Me.lblTrainConfig_52.Name = "lblTrainConfig_52"
        Me.lblTrainConfig_52.Tag = "52"
        Me.lblTrainConfig_52.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_52.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_21.Controls.Add(Me.lblTrainConfig_52)
        Me.cboTrainConfig_52.Name = "cboTrainConfig_52"
        Me.cboTrainConfig_52.Tag = "52"
        Me.cboTrainConfig_52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_52.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_52.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_21.Controls.Add(Me.cboTrainConfig_52)
        Me.lblTrainConfig_54.Name = "lblTrainConfig_54"
        Me.lblTrainConfig_54.Tag = "54"
        Me.lblTrainConfig_54.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_54.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_21.Controls.Add(Me.lblTrainConfig_54)
        Me.cboTrainConfig_54.Name = "cboTrainConfig_54"
        Me.cboTrainConfig_54.Tag = "54"
        Me.cboTrainConfig_54.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_54.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_54.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_21.Controls.Add(Me.cboTrainConfig_54)
        Me.lblTrainConfig_53.Name = "lblTrainConfig_53"
        Me.lblTrainConfig_53.Tag = "53"
        Me.lblTrainConfig_53.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_53.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_21.Controls.Add(Me.lblTrainConfig_53)
        Me.cboTrainConfig_53.Name = "cboTrainConfig_53"
        Me.cboTrainConfig_53.Tag = "53"
        Me.cboTrainConfig_53.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_53.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_53.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_21.Controls.Add(Me.cboTrainConfig_53)
        Me.chkTrainConfig_13.Name = "chkTrainConfig_13"
        Me.chkTrainConfig_13.Tag = "13"
        Me.chkTrainConfig_13.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_13.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_21.Controls.Add(Me.chkTrainConfig_13)
        Me.lblTrainConfig_51.Name = "lblTrainConfig_51"
        Me.lblTrainConfig_51.Tag = "51"
        Me.lblTrainConfig_51.Location = New System.Drawing.Point(10, 137)
        Me.lblTrainConfig_51.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_21.Controls.Add(Me.lblTrainConfig_51)
        Me.cboTrainConfig_51.Name = "cboTrainConfig_51"
        Me.cboTrainConfig_51.Tag = "51"
        Me.cboTrainConfig_51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_51.Location = New System.Drawing.Point(165, 134)
        Me.cboTrainConfig_51.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_21.Controls.Add(Me.cboTrainConfig_51)
        Me.grbTrainConfig_21.Location = New System.Drawing.Point(10, 10)
        Me.grbTrainConfig_21.Size = New System.Drawing.Size(300, 170)
        Me.tc1_tp_2.Controls.Add(Me.grbTrainConfig_21)
        Me.grbTrainConfig_23.Name = "grbTrainConfig_23"
        Me.grbTrainConfig_23.Tag = "23"
        Me.lblTrainConfig_55.Name = "lblTrainConfig_55"
        Me.lblTrainConfig_55.Tag = "55"
        Me.lblTrainConfig_55.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_55.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_23.Controls.Add(Me.lblTrainConfig_55)
        Me.cboTrainConfig_55.Name = "cboTrainConfig_55"
        Me.cboTrainConfig_55.Tag = "55"
        Me.cboTrainConfig_55.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_55.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_55.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_23.Controls.Add(Me.cboTrainConfig_55)
        Me.lblTrainConfig_57.Name = "lblTrainConfig_57"
        Me.lblTrainConfig_57.Tag = "57"
        Me.lblTrainConfig_57.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_57.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_23.Controls.Add(Me.lblTrainConfig_57)
        Me.cboTrainConfig_57.Name = "cboTrainConfig_57"
        Me.cboTrainConfig_57.Tag = "57"
        Me.cboTrainConfig_57.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_57.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_57.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_23.Controls.Add(Me.cboTrainConfig_57)
        Me.lblTrainConfig_56.Name = "lblTrainConfig_56"
        Me.lblTrainConfig_56.Tag = "56"
        Me.lblTrainConfig_56.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_56.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_23.Controls.Add(Me.lblTrainConfig_56)
        Me.cboTrainConfig_56.Name = "cboTrainConfig_56"
        Me.cboTrainConfig_56.Tag = "56"
        Me.cboTrainConfig_56.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_56.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_56.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_23.Controls.Add(Me.cboTrainConfig_56)
        Me.chkTrainConfig_14.Name = "chkTrainConfig_14"
        Me.chkTrainConfig_14.Tag = "14"
        Me.chkTrainConfig_14.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_14.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_23.Controls.Add(Me.chkTrainConfig_14)
        Me.grbTrainConfig_23.Location = New System.Drawing.Point(320, 10)
        Me.grbTrainConfig_23.Size = New System.Drawing.Size(300, 142)
        Me.tc1_tp_2.Controls.Add(Me.grbTrainConfig_23)
        Me.grbTrainConfig_24.Name = "grbTrainConfig_24"
        Me.grbTrainConfig_24.Tag = "24"
        Me.lblTrainConfig_58.Name = "lblTrainConfig_58"
        Me.lblTrainConfig_58.Tag = "58"
        Me.lblTrainConfig_58.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_58.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_24.Controls.Add(Me.lblTrainConfig_58)
        Me.cboTrainConfig_58.Name = "cboTrainConfig_58"
        Me.cboTrainConfig_58.Tag = "58"
        Me.cboTrainConfig_58.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_58.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_58.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_24.Controls.Add(Me.cboTrainConfig_58)
        Me.lblTrainConfig_60.Name = "lblTrainConfig_60"
        Me.lblTrainConfig_60.Tag = "60"
        Me.lblTrainConfig_60.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_60.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_24.Controls.Add(Me.lblTrainConfig_60)
        Me.cboTrainConfig_60.Name = "cboTrainConfig_60"
        Me.cboTrainConfig_60.Tag = "60"
        Me.cboTrainConfig_60.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_60.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_60.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_24.Controls.Add(Me.cboTrainConfig_60)
        Me.lblTrainConfig_59.Name = "lblTrainConfig_59"
        Me.lblTrainConfig_59.Tag = "59"
        Me.lblTrainConfig_59.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_59.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_24.Controls.Add(Me.lblTrainConfig_59)
        Me.cboTrainConfig_59.Name = "cboTrainConfig_59"
        Me.cboTrainConfig_59.Tag = "59"
        Me.cboTrainConfig_59.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_59.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_59.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_24.Controls.Add(Me.cboTrainConfig_59)
        Me.chkTrainConfig_15.Name = "chkTrainConfig_15"
        Me.chkTrainConfig_15.Tag = "15"
        Me.chkTrainConfig_15.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_15.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_24.Controls.Add(Me.chkTrainConfig_15)
        Me.grbTrainConfig_24.Location = New System.Drawing.Point(630, 10)
        Me.grbTrainConfig_24.Size = New System.Drawing.Size(300, 142)
        Me.tc1_tp_2.Controls.Add(Me.grbTrainConfig_24)
        Me.grbTrainConfig_25.Name = "grbTrainConfig_25"
        Me.grbTrainConfig_25.Tag = "25"
        Me.lblTrainConfig_62.Name = "lblTrainConfig_62"
        Me.lblTrainConfig_62.Tag = "62"
        Me.lblTrainConfig_62.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_62.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_25.Controls.Add(Me.lblTrainConfig_62)
        Me.cboTrainConfig_62.Name = "cboTrainConfig_62"
        Me.cboTrainConfig_62.Tag = "62"
        Me.cboTrainConfig_62.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_62.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_62.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_25.Controls.Add(Me.cboTrainConfig_62)
        Me.lblTrainConfig_64.Name = "lblTrainConfig_64"
        Me.lblTrainConfig_64.Tag = "64"
        Me.lblTrainConfig_64.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_64.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_25.Controls.Add(Me.lblTrainConfig_64)
        Me.cboTrainConfig_64.Name = "cboTrainConfig_64"
        Me.cboTrainConfig_64.Tag = "64"
        Me.cboTrainConfig_64.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_64.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_64.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_25.Controls.Add(Me.cboTrainConfig_64)
        Me.lblTrainConfig_63.Name = "lblTrainConfig_63"
        Me.lblTrainConfig_63.Tag = "63"
        Me.lblTrainConfig_63.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_63.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_25.Controls.Add(Me.lblTrainConfig_63)
        Me.cboTrainConfig_63.Name = "cboTrainConfig_63"
        Me.cboTrainConfig_63.Tag = "63"
        Me.cboTrainConfig_63.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_63.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_63.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_25.Controls.Add(Me.cboTrainConfig_63)
        Me.chkTrainConfig_16.Name = "chkTrainConfig_16"
        Me.chkTrainConfig_16.Tag = "16"
        Me.chkTrainConfig_16.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_16.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_25.Controls.Add(Me.chkTrainConfig_16)
        Me.lblTrainConfig_61.Name = "lblTrainConfig_61"
        Me.lblTrainConfig_61.Tag = "61"
        Me.lblTrainConfig_61.Location = New System.Drawing.Point(10, 137)
        Me.lblTrainConfig_61.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_25.Controls.Add(Me.lblTrainConfig_61)
        Me.cboTrainConfig_61.Name = "cboTrainConfig_61"
        Me.cboTrainConfig_61.Tag = "61"
        Me.cboTrainConfig_61.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_61.Location = New System.Drawing.Point(165, 134)
        Me.cboTrainConfig_61.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_25.Controls.Add(Me.cboTrainConfig_61)
        Me.grbTrainConfig_25.Location = New System.Drawing.Point(10, 190)
        Me.grbTrainConfig_25.Size = New System.Drawing.Size(300, 170)
        Me.tc1_tp_2.Controls.Add(Me.grbTrainConfig_25)
        Me.grbTrainConfig_26.Name = "grbTrainConfig_26"
        Me.grbTrainConfig_26.Tag = "26"
        Me.lblTrainConfig_65.Name = "lblTrainConfig_65"
        Me.lblTrainConfig_65.Tag = "65"
        Me.lblTrainConfig_65.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_65.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_26.Controls.Add(Me.lblTrainConfig_65)
        Me.cboTrainConfig_65.Name = "cboTrainConfig_65"
        Me.cboTrainConfig_65.Tag = "65"
        Me.cboTrainConfig_65.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_65.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_65.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_26.Controls.Add(Me.cboTrainConfig_65)
        Me.grbTrainConfig_26.Location = New System.Drawing.Point(320, 190)
        Me.grbTrainConfig_26.Size = New System.Drawing.Size(300, 58)
        Me.tc1_tp_2.Controls.Add(Me.grbTrainConfig_26)
        Me.tc1_tp_3.Name = "tc1_tp_3"
        Me.tc1_tp_3.AutoScroll = True
        Me.tc1_tp_3.UseVisualStyleBackColor = True
        Me.grbTrainConfig_27.Name = "grbTrainConfig_27"
        Me.grbTrainConfig_27.Tag = "27"
        Me.lblTrainConfig_66.Name = "lblTrainConfig_66"
        Me.lblTrainConfig_66.Tag = "66"
        Me.lblTrainConfig_66.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_66.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_27.Controls.Add(Me.lblTrainConfig_66)
        Me.cboTrainConfig_66.Name = "cboTrainConfig_66"
        Me.cboTrainConfig_66.Tag = "66"
        Me.cboTrainConfig_66.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_66.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_66.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_27.Controls.Add(Me.cboTrainConfig_66)
        Me.lblTrainConfig_68.Name = "lblTrainConfig_68"
        Me.lblTrainConfig_68.Tag = "68"
        Me.lblTrainConfig_68.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_68.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_27.Controls.Add(Me.lblTrainConfig_68)
        Me.cboTrainConfig_68.Name = "cboTrainConfig_68"
        Me.cboTrainConfig_68.Tag = "68"
        Me.cboTrainConfig_68.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_68.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_68.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_27.Controls.Add(Me.cboTrainConfig_68)
        Me.lblTrainConfig_67.Name = "lblTrainConfig_67"
        Me.lblTrainConfig_67.Tag = "67"
        Me.lblTrainConfig_67.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_67.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_27.Controls.Add(Me.lblTrainConfig_67)
        Me.cboTrainConfig_67.Name = "cboTrainConfig_67"
        Me.cboTrainConfig_67.Tag = "67"
        Me.cboTrainConfig_67.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_67.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_67.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_27.Controls.Add(Me.cboTrainConfig_67)
        Me.chkTrainConfig_17.Name = "chkTrainConfig_17"
        Me.chkTrainConfig_17.Tag = "17"
        Me.chkTrainConfig_17.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_17.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_27.Controls.Add(Me.chkTrainConfig_17)
        Me.grbTrainConfig_27.Location = New System.Drawing.Point(10, 10)
        Me.grbTrainConfig_27.Size = New System.Drawing.Size(300, 142)
        Me.tc1_tp_3.Controls.Add(Me.grbTrainConfig_27)
        Me.grbTrainConfig_28.Name = "grbTrainConfig_28"
        Me.grbTrainConfig_28.Tag = "28"
        Me.lblTrainConfig_69.Name = "lblTrainConfig_69"
        Me.lblTrainConfig_69.Tag = "69"
        Me.lblTrainConfig_69.Location = New System.Drawing.Point(10, 25)
        Me.lblTrainConfig_69.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_28.Controls.Add(Me.lblTrainConfig_69)
        Me.cboTrainConfig_69.Name = "cboTrainConfig_69"
        Me.cboTrainConfig_69.Tag = "69"
        Me.cboTrainConfig_69.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_69.Location = New System.Drawing.Point(165, 22)
        Me.cboTrainConfig_69.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_28.Controls.Add(Me.cboTrainConfig_69)
        Me.lblTrainConfig_71.Name = "lblTrainConfig_71"
        Me.lblTrainConfig_71.Tag = "71"
        Me.lblTrainConfig_71.Location = New System.Drawing.Point(10, 53)
        Me.lblTrainConfig_71.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_28.Controls.Add(Me.lblTrainConfig_71)
        Me.cboTrainConfig_71.Name = "cboTrainConfig_71"
        Me.cboTrainConfig_71.Tag = "71"
        Me.cboTrainConfig_71.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_71.Location = New System.Drawing.Point(165, 50)
        Me.cboTrainConfig_71.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_28.Controls.Add(Me.cboTrainConfig_71)
        Me.lblTrainConfig_70.Name = "lblTrainConfig_70"
        Me.lblTrainConfig_70.Tag = "70"
        Me.lblTrainConfig_70.Location = New System.Drawing.Point(10, 81)
        Me.lblTrainConfig_70.Size = New System.Drawing.Size(150, 20)
        Me.grbTrainConfig_28.Controls.Add(Me.lblTrainConfig_70)
        Me.cboTrainConfig_70.Name = "cboTrainConfig_70"
        Me.cboTrainConfig_70.Tag = "70"
        Me.cboTrainConfig_70.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainConfig_70.Location = New System.Drawing.Point(165, 78)
        Me.cboTrainConfig_70.Size = New System.Drawing.Size(130, 21)
        Me.grbTrainConfig_28.Controls.Add(Me.cboTrainConfig_70)
        Me.chkTrainConfig_20.Name = "chkTrainConfig_20"
        Me.chkTrainConfig_20.Tag = "20"
        Me.chkTrainConfig_20.Location = New System.Drawing.Point(10, 106)
        Me.chkTrainConfig_20.Size = New System.Drawing.Size(280, 22)
        Me.grbTrainConfig_28.Controls.Add(Me.chkTrainConfig_20)
        Me.grbTrainConfig_28.Location = New System.Drawing.Point(320, 10)
        Me.grbTrainConfig_28.Size = New System.Drawing.Size(300, 142)
        Me.tc1_tp_3.Controls.Add(Me.grbTrainConfig_28)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 680)
        Me.Controls.Add(Me.tcTrainConfig_0)
        Me.Name = "frmTrainConfig"
        Me.ResumeLayout(False)
    End Sub


End Class
