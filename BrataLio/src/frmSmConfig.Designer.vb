<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSmConfig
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
        Me.lblSmConfig_0 = New System.Windows.Forms.Label()
        Me.cboSmConfig_0 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_1 = New System.Windows.Forms.Label()
        Me.cboSmConfig_1 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_2 = New System.Windows.Forms.Label()
        Me.cboSmConfig_2 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_3 = New System.Windows.Forms.Label()
        Me.cboSmConfig_3 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_4 = New System.Windows.Forms.Label()
        Me.cboSmConfig_4 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_5 = New System.Windows.Forms.Label()
        Me.cboSmConfig_5 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_6 = New System.Windows.Forms.Label()
        Me.cboSmConfig_6 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_7 = New System.Windows.Forms.Label()
        Me.cboSmConfig_7 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_8 = New System.Windows.Forms.Label()
        Me.cboSmConfig_8 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_9 = New System.Windows.Forms.Label()
        Me.cboSmConfig_9 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_10 = New System.Windows.Forms.Label()
        Me.cboSmConfig_10 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_11 = New System.Windows.Forms.Label()
        Me.cboSmConfig_11 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_12 = New System.Windows.Forms.Label()
        Me.cboSmConfig_12 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_13 = New System.Windows.Forms.Label()
        Me.cboSmConfig_13 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_14 = New System.Windows.Forms.Label()
        Me.cboSmConfig_14 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_15 = New System.Windows.Forms.Label()
        Me.cboSmConfig_15 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_16 = New System.Windows.Forms.Label()
        Me.cboSmConfig_16 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_17 = New System.Windows.Forms.Label()
        Me.cboSmConfig_17 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_18 = New System.Windows.Forms.Label()
        Me.cboSmConfig_18 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_19 = New System.Windows.Forms.Label()
        Me.cboSmConfig_19 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_20 = New System.Windows.Forms.Label()
        Me.cboSmConfig_20 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_21 = New System.Windows.Forms.Label()
        Me.cboSmConfig_21 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_22 = New System.Windows.Forms.Label()
        Me.cboSmConfig_22 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_23 = New System.Windows.Forms.Label()
        Me.cboSmConfig_23 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_24 = New System.Windows.Forms.Label()
        Me.cboSmConfig_24 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_25 = New System.Windows.Forms.Label()
        Me.cboSmConfig_25 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_26 = New System.Windows.Forms.Label()
        Me.cboSmConfig_26 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_27 = New System.Windows.Forms.Label()
        Me.cboSmConfig_27 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_28 = New System.Windows.Forms.Label()
        Me.cboSmConfig_28 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_29 = New System.Windows.Forms.Label()
        Me.cboSmConfig_29 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_30 = New System.Windows.Forms.Label()
        Me.cboSmConfig_30 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_31 = New System.Windows.Forms.Label()
        Me.cboSmConfig_31 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_32 = New System.Windows.Forms.Label()
        Me.cboSmConfig_32 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_33 = New System.Windows.Forms.Label()
        Me.cboSmConfig_33 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_34 = New System.Windows.Forms.Label()
        Me.cboSmConfig_34 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_35 = New System.Windows.Forms.Label()
        Me.cboSmConfig_35 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_36 = New System.Windows.Forms.Label()
        Me.cboSmConfig_36 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_37 = New System.Windows.Forms.Label()
        Me.cboSmConfig_37 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_38 = New System.Windows.Forms.Label()
        Me.cboSmConfig_38 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_39 = New System.Windows.Forms.Label()
        Me.cboSmConfig_39 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_40 = New System.Windows.Forms.Label()
        Me.cboSmConfig_40 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_41 = New System.Windows.Forms.Label()
        Me.cboSmConfig_41 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_42 = New System.Windows.Forms.Label()
        Me.cboSmConfig_42 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_43 = New System.Windows.Forms.Label()
        Me.cboSmConfig_43 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_44 = New System.Windows.Forms.Label()
        Me.cboSmConfig_44 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_45 = New System.Windows.Forms.Label()
        Me.cboSmConfig_45 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_46 = New System.Windows.Forms.Label()
        Me.cboSmConfig_46 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_47 = New System.Windows.Forms.Label()
        Me.cboSmConfig_47 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_48 = New System.Windows.Forms.Label()
        Me.cboSmConfig_48 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_49 = New System.Windows.Forms.Label()
        Me.cboSmConfig_49 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_50 = New System.Windows.Forms.Label()
        Me.cboSmConfig_50 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_51 = New System.Windows.Forms.Label()
        Me.cboSmConfig_51 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_52 = New System.Windows.Forms.Label()
        Me.cboSmConfig_52 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_53 = New System.Windows.Forms.Label()
        Me.cboSmConfig_53 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_54 = New System.Windows.Forms.Label()
        Me.cboSmConfig_54 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_55 = New System.Windows.Forms.Label()
        Me.cboSmConfig_55 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_56 = New System.Windows.Forms.Label()
        Me.cboSmConfig_56 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_57 = New System.Windows.Forms.Label()
        Me.cboSmConfig_57 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_58 = New System.Windows.Forms.Label()
        Me.cboSmConfig_58 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_59 = New System.Windows.Forms.Label()
        Me.cboSmConfig_59 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_60 = New System.Windows.Forms.Label()
        Me.cboSmConfig_60 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_61 = New System.Windows.Forms.Label()
        Me.cboSmConfig_61 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_62 = New System.Windows.Forms.Label()
        Me.cboSmConfig_62 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_63 = New System.Windows.Forms.Label()
        Me.cboSmConfig_63 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_64 = New System.Windows.Forms.Label()
        Me.cboSmConfig_64 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_65 = New System.Windows.Forms.Label()
        Me.cboSmConfig_65 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_66 = New System.Windows.Forms.Label()
        Me.cboSmConfig_66 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_67 = New System.Windows.Forms.Label()
        Me.cboSmConfig_67 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_68 = New System.Windows.Forms.Label()
        Me.cboSmConfig_68 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_69 = New System.Windows.Forms.Label()
        Me.cboSmConfig_69 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_Rent_0 = New System.Windows.Forms.Label()
        Me.cboSmConfig_Rent_0 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_Rent_1 = New System.Windows.Forms.Label()
        Me.chkSmConfig_0 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_1 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_2 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_3 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_4 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_5 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_6 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_7 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_8 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_9 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_10 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_11 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_12 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_13 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_14 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_15 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_16 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_17 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_18 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_19 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_20 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_21 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_22 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_23 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_24 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_25 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_26 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_27 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_28 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_29 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_30 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_31 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_32 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_33 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_34 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_35 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_36 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_37 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_38 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_39 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_40 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_41 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_42 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_43 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_44 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_45 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_46 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_47 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_48 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_49 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_50 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_51 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_52 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_53 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_54 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_55 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_56 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_57 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_58 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_59 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_60 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_61 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_62 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_63 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_64 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_65 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_66 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_67 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_68 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_69 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_70 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_71 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_72 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_73 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_74 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_75 = New System.Windows.Forms.CheckBox()
        Me.chkSmConfig_76 = New System.Windows.Forms.CheckBox()
        Me.ttSmConfig_0 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblSmConfig_0
        '
        Me.lblSmConfig_0.Location = New System.Drawing.Point(12, 15)
        Me.lblSmConfig_0.Name = "lblSmConfig_0"
        Me.lblSmConfig_0.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_0.TabIndex = 0
        Me.lblSmConfig_0.Tag = "0"
        Me.lblSmConfig_0.Text = "lblSmConfig_0"
        '
        'cboSmConfig_0
        '
        Me.cboSmConfig_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_0.FormattingEnabled = True
        Me.cboSmConfig_0.Location = New System.Drawing.Point(168, 12)
        Me.cboSmConfig_0.Name = "cboSmConfig_0"
        Me.cboSmConfig_0.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_0.TabIndex = 1
        Me.cboSmConfig_0.Tag = "0"
        '
        'lblSmConfig_1
        '
        Me.lblSmConfig_1.Location = New System.Drawing.Point(342, 15)
        Me.lblSmConfig_1.Name = "lblSmConfig_1"
        Me.lblSmConfig_1.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_1.TabIndex = 2
        Me.lblSmConfig_1.Tag = "1"
        Me.lblSmConfig_1.Text = "lblSmConfig_1"
        '
        'cboSmConfig_1
        '
        Me.cboSmConfig_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_1.FormattingEnabled = True
        Me.cboSmConfig_1.Location = New System.Drawing.Point(498, 12)
        Me.cboSmConfig_1.Name = "cboSmConfig_1"
        Me.cboSmConfig_1.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_1.TabIndex = 3
        Me.cboSmConfig_1.Tag = "1"
        '
        'lblSmConfig_2
        '
        Me.lblSmConfig_2.Location = New System.Drawing.Point(672, 15)
        Me.lblSmConfig_2.Name = "lblSmConfig_2"
        Me.lblSmConfig_2.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_2.TabIndex = 4
        Me.lblSmConfig_2.Tag = "2"
        Me.lblSmConfig_2.Text = "lblSmConfig_2"
        '
        'cboSmConfig_2
        '
        Me.cboSmConfig_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_2.FormattingEnabled = True
        Me.cboSmConfig_2.Location = New System.Drawing.Point(828, 12)
        Me.cboSmConfig_2.Name = "cboSmConfig_2"
        Me.cboSmConfig_2.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_2.TabIndex = 5
        Me.cboSmConfig_2.Tag = "2"
        '
        'lblSmConfig_3
        '
        Me.lblSmConfig_3.Location = New System.Drawing.Point(12, 45)
        Me.lblSmConfig_3.Name = "lblSmConfig_3"
        Me.lblSmConfig_3.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_3.TabIndex = 6
        Me.lblSmConfig_3.Tag = "3"
        Me.lblSmConfig_3.Text = "lblSmConfig_3"
        '
        'cboSmConfig_3
        '
        Me.cboSmConfig_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_3.FormattingEnabled = True
        Me.cboSmConfig_3.Location = New System.Drawing.Point(168, 42)
        Me.cboSmConfig_3.Name = "cboSmConfig_3"
        Me.cboSmConfig_3.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_3.TabIndex = 7
        Me.cboSmConfig_3.Tag = "3"
        '
        'lblSmConfig_4
        '
        Me.lblSmConfig_4.Location = New System.Drawing.Point(342, 45)
        Me.lblSmConfig_4.Name = "lblSmConfig_4"
        Me.lblSmConfig_4.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_4.TabIndex = 8
        Me.lblSmConfig_4.Tag = "4"
        Me.lblSmConfig_4.Text = "lblSmConfig_4"
        '
        'cboSmConfig_4
        '
        Me.cboSmConfig_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_4.FormattingEnabled = True
        Me.cboSmConfig_4.Location = New System.Drawing.Point(498, 42)
        Me.cboSmConfig_4.Name = "cboSmConfig_4"
        Me.cboSmConfig_4.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_4.TabIndex = 9
        Me.cboSmConfig_4.Tag = "4"
        '
        'lblSmConfig_5
        '
        Me.lblSmConfig_5.Location = New System.Drawing.Point(672, 45)
        Me.lblSmConfig_5.Name = "lblSmConfig_5"
        Me.lblSmConfig_5.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_5.TabIndex = 10
        Me.lblSmConfig_5.Tag = "5"
        Me.lblSmConfig_5.Text = "lblSmConfig_5"
        '
        'cboSmConfig_5
        '
        Me.cboSmConfig_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSmConfig_5.FormattingEnabled = True
        Me.cboSmConfig_5.Location = New System.Drawing.Point(828, 42)
        Me.cboSmConfig_5.Name = "cboSmConfig_5"
        Me.cboSmConfig_5.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_5.TabIndex = 11
        Me.cboSmConfig_5.Tag = "5"
        '
        'lblSmConfig_6
        '
        Me.lblSmConfig_6.Location = New System.Drawing.Point(12, 75)
        Me.lblSmConfig_6.Name = "lblSmConfig_6"
        Me.lblSmConfig_6.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_6.TabIndex = 12
        Me.lblSmConfig_6.Tag = "6"
        Me.lblSmConfig_6.Text = "lblSmConfig_6"
        '
        'cboSmConfig_6
        '
        Me.cboSmConfig_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_6.FormattingEnabled = True
        Me.cboSmConfig_6.Location = New System.Drawing.Point(168, 72)
        Me.cboSmConfig_6.Name = "cboSmConfig_6"
        Me.cboSmConfig_6.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_6.TabIndex = 13
        Me.cboSmConfig_6.Tag = "6"
        '
        'lblSmConfig_7
        '
        Me.lblSmConfig_7.Location = New System.Drawing.Point(342, 75)
        Me.lblSmConfig_7.Name = "lblSmConfig_7"
        Me.lblSmConfig_7.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_7.TabIndex = 14
        Me.lblSmConfig_7.Tag = "7"
        Me.lblSmConfig_7.Text = "lblSmConfig_7"
        '
        'cboSmConfig_7
        '
        Me.cboSmConfig_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_7.FormattingEnabled = True
        Me.cboSmConfig_7.Location = New System.Drawing.Point(498, 72)
        Me.cboSmConfig_7.Name = "cboSmConfig_7"
        Me.cboSmConfig_7.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_7.TabIndex = 15
        Me.cboSmConfig_7.Tag = "7"
        '
        'lblSmConfig_8
        '
        Me.lblSmConfig_8.Location = New System.Drawing.Point(672, 75)
        Me.lblSmConfig_8.Name = "lblSmConfig_8"
        Me.lblSmConfig_8.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_8.TabIndex = 16
        Me.lblSmConfig_8.Tag = "8"
        Me.lblSmConfig_8.Text = "lblSmConfig_8"
        '
        'cboSmConfig_8
        '
        Me.cboSmConfig_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_8.FormattingEnabled = True
        Me.cboSmConfig_8.Location = New System.Drawing.Point(828, 72)
        Me.cboSmConfig_8.Name = "cboSmConfig_8"
        Me.cboSmConfig_8.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_8.TabIndex = 17
        Me.cboSmConfig_8.Tag = "8"
        '
        'lblSmConfig_9
        '
        Me.lblSmConfig_9.Location = New System.Drawing.Point(12, 105)
        Me.lblSmConfig_9.Name = "lblSmConfig_9"
        Me.lblSmConfig_9.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_9.TabIndex = 18
        Me.lblSmConfig_9.Tag = "9"
        Me.lblSmConfig_9.Text = "lblSmConfig_9"
        '
        'cboSmConfig_9
        '
        Me.cboSmConfig_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_9.FormattingEnabled = True
        Me.cboSmConfig_9.Location = New System.Drawing.Point(168, 102)
        Me.cboSmConfig_9.Name = "cboSmConfig_9"
        Me.cboSmConfig_9.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_9.TabIndex = 19
        Me.cboSmConfig_9.Tag = "9"
        '
        'lblSmConfig_10
        '
        Me.lblSmConfig_10.Location = New System.Drawing.Point(342, 105)
        Me.lblSmConfig_10.Name = "lblSmConfig_10"
        Me.lblSmConfig_10.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_10.TabIndex = 20
        Me.lblSmConfig_10.Tag = "10"
        Me.lblSmConfig_10.Text = "lblSmConfig_10"
        '
        'cboSmConfig_10
        '
        Me.cboSmConfig_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_10.FormattingEnabled = True
        Me.cboSmConfig_10.Location = New System.Drawing.Point(498, 102)
        Me.cboSmConfig_10.Name = "cboSmConfig_10"
        Me.cboSmConfig_10.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_10.TabIndex = 21
        Me.cboSmConfig_10.Tag = "10"
        '
        'lblSmConfig_11
        '
        Me.lblSmConfig_11.Location = New System.Drawing.Point(672, 105)
        Me.lblSmConfig_11.Name = "lblSmConfig_11"
        Me.lblSmConfig_11.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_11.TabIndex = 22
        Me.lblSmConfig_11.Tag = "11"
        Me.lblSmConfig_11.Text = "lblSmConfig_11"
        '
        'cboSmConfig_11
        '
        Me.cboSmConfig_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_11.FormattingEnabled = True
        Me.cboSmConfig_11.Location = New System.Drawing.Point(828, 102)
        Me.cboSmConfig_11.Name = "cboSmConfig_11"
        Me.cboSmConfig_11.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_11.TabIndex = 23
        Me.cboSmConfig_11.Tag = "11"
        '
        'lblSmConfig_12
        '
        Me.lblSmConfig_12.Location = New System.Drawing.Point(12, 135)
        Me.lblSmConfig_12.Name = "lblSmConfig_12"
        Me.lblSmConfig_12.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_12.TabIndex = 24
        Me.lblSmConfig_12.Tag = "12"
        Me.lblSmConfig_12.Text = "lblSmConfig_12"
        '
        'cboSmConfig_12
        '
        Me.cboSmConfig_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_12.FormattingEnabled = True
        Me.cboSmConfig_12.Location = New System.Drawing.Point(168, 132)
        Me.cboSmConfig_12.Name = "cboSmConfig_12"
        Me.cboSmConfig_12.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_12.TabIndex = 25
        Me.cboSmConfig_12.Tag = "12"
        '
        'lblSmConfig_13
        '
        Me.lblSmConfig_13.Location = New System.Drawing.Point(342, 135)
        Me.lblSmConfig_13.Name = "lblSmConfig_13"
        Me.lblSmConfig_13.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_13.TabIndex = 26
        Me.lblSmConfig_13.Tag = "13"
        Me.lblSmConfig_13.Text = "lblSmConfig_13"
        '
        'cboSmConfig_13
        '
        Me.cboSmConfig_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_13.FormattingEnabled = True
        Me.cboSmConfig_13.Location = New System.Drawing.Point(498, 132)
        Me.cboSmConfig_13.Name = "cboSmConfig_13"
        Me.cboSmConfig_13.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_13.TabIndex = 27
        Me.cboSmConfig_13.Tag = "13"
        '
        'lblSmConfig_14
        '
        Me.lblSmConfig_14.Location = New System.Drawing.Point(672, 135)
        Me.lblSmConfig_14.Name = "lblSmConfig_14"
        Me.lblSmConfig_14.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_14.TabIndex = 28
        Me.lblSmConfig_14.Tag = "14"
        Me.lblSmConfig_14.Text = "lblSmConfig_14"
        '
        'cboSmConfig_14
        '
        Me.cboSmConfig_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_14.FormattingEnabled = True
        Me.cboSmConfig_14.Location = New System.Drawing.Point(828, 132)
        Me.cboSmConfig_14.Name = "cboSmConfig_14"
        Me.cboSmConfig_14.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_14.TabIndex = 29
        Me.cboSmConfig_14.Tag = "14"
        '
        'lblSmConfig_15
        '
        Me.lblSmConfig_15.Location = New System.Drawing.Point(12, 165)
        Me.lblSmConfig_15.Name = "lblSmConfig_15"
        Me.lblSmConfig_15.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_15.TabIndex = 30
        Me.lblSmConfig_15.Tag = "15"
        Me.lblSmConfig_15.Text = "lblSmConfig_15"
        '
        'cboSmConfig_15
        '
        Me.cboSmConfig_15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_15.FormattingEnabled = True
        Me.cboSmConfig_15.Location = New System.Drawing.Point(168, 162)
        Me.cboSmConfig_15.Name = "cboSmConfig_15"
        Me.cboSmConfig_15.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_15.TabIndex = 31
        Me.cboSmConfig_15.Tag = "15"
        '
        'lblSmConfig_16
        '
        Me.lblSmConfig_16.Location = New System.Drawing.Point(342, 165)
        Me.lblSmConfig_16.Name = "lblSmConfig_16"
        Me.lblSmConfig_16.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_16.TabIndex = 32
        Me.lblSmConfig_16.Tag = "16"
        Me.lblSmConfig_16.Text = "lblSmConfig_16"
        '
        'cboSmConfig_16
        '
        Me.cboSmConfig_16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_16.FormattingEnabled = True
        Me.cboSmConfig_16.Location = New System.Drawing.Point(498, 162)
        Me.cboSmConfig_16.Name = "cboSmConfig_16"
        Me.cboSmConfig_16.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_16.TabIndex = 33
        Me.cboSmConfig_16.Tag = "16"
        '
        'lblSmConfig_17
        '
        Me.lblSmConfig_17.Location = New System.Drawing.Point(672, 165)
        Me.lblSmConfig_17.Name = "lblSmConfig_17"
        Me.lblSmConfig_17.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_17.TabIndex = 34
        Me.lblSmConfig_17.Tag = "17"
        Me.lblSmConfig_17.Text = "lblSmConfig_17"
        '
        'cboSmConfig_17
        '
        Me.cboSmConfig_17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_17.FormattingEnabled = True
        Me.cboSmConfig_17.Location = New System.Drawing.Point(828, 162)
        Me.cboSmConfig_17.Name = "cboSmConfig_17"
        Me.cboSmConfig_17.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_17.TabIndex = 35
        Me.cboSmConfig_17.Tag = "17"
        '
        'lblSmConfig_18
        '
        Me.lblSmConfig_18.Location = New System.Drawing.Point(12, 195)
        Me.lblSmConfig_18.Name = "lblSmConfig_18"
        Me.lblSmConfig_18.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_18.TabIndex = 36
        Me.lblSmConfig_18.Tag = "18"
        Me.lblSmConfig_18.Text = "lblSmConfig_18"
        '
        'cboSmConfig_18
        '
        Me.cboSmConfig_18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_18.FormattingEnabled = True
        Me.cboSmConfig_18.Location = New System.Drawing.Point(168, 192)
        Me.cboSmConfig_18.Name = "cboSmConfig_18"
        Me.cboSmConfig_18.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_18.TabIndex = 37
        Me.cboSmConfig_18.Tag = "18"
        '
        'lblSmConfig_19
        '
        Me.lblSmConfig_19.Location = New System.Drawing.Point(342, 195)
        Me.lblSmConfig_19.Name = "lblSmConfig_19"
        Me.lblSmConfig_19.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_19.TabIndex = 38
        Me.lblSmConfig_19.Tag = "19"
        Me.lblSmConfig_19.Text = "lblSmConfig_19"
        '
        'cboSmConfig_19
        '
        Me.cboSmConfig_19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_19.FormattingEnabled = True
        Me.cboSmConfig_19.Location = New System.Drawing.Point(498, 192)
        Me.cboSmConfig_19.Name = "cboSmConfig_19"
        Me.cboSmConfig_19.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_19.TabIndex = 39
        Me.cboSmConfig_19.Tag = "19"
        '
        'lblSmConfig_20
        '
        Me.lblSmConfig_20.Location = New System.Drawing.Point(672, 195)
        Me.lblSmConfig_20.Name = "lblSmConfig_20"
        Me.lblSmConfig_20.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_20.TabIndex = 40
        Me.lblSmConfig_20.Tag = "20"
        Me.lblSmConfig_20.Text = "lblSmConfig_20"
        '
        'cboSmConfig_20
        '
        Me.cboSmConfig_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_20.FormattingEnabled = True
        Me.cboSmConfig_20.Location = New System.Drawing.Point(828, 192)
        Me.cboSmConfig_20.Name = "cboSmConfig_20"
        Me.cboSmConfig_20.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_20.TabIndex = 41
        Me.cboSmConfig_20.Tag = "20"
        '
        'lblSmConfig_21
        '
        Me.lblSmConfig_21.Location = New System.Drawing.Point(12, 225)
        Me.lblSmConfig_21.Name = "lblSmConfig_21"
        Me.lblSmConfig_21.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_21.TabIndex = 42
        Me.lblSmConfig_21.Tag = "21"
        Me.lblSmConfig_21.Text = "lblSmConfig_21"
        '
        'cboSmConfig_21
        '
        Me.cboSmConfig_21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_21.FormattingEnabled = True
        Me.cboSmConfig_21.Location = New System.Drawing.Point(168, 222)
        Me.cboSmConfig_21.Name = "cboSmConfig_21"
        Me.cboSmConfig_21.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_21.TabIndex = 43
        Me.cboSmConfig_21.Tag = "21"
        '
        'lblSmConfig_22
        '
        Me.lblSmConfig_22.Location = New System.Drawing.Point(342, 225)
        Me.lblSmConfig_22.Name = "lblSmConfig_22"
        Me.lblSmConfig_22.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_22.TabIndex = 44
        Me.lblSmConfig_22.Tag = "22"
        Me.lblSmConfig_22.Text = "lblSmConfig_22"
        '
        'cboSmConfig_22
        '
        Me.cboSmConfig_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_22.FormattingEnabled = True
        Me.cboSmConfig_22.Location = New System.Drawing.Point(498, 222)
        Me.cboSmConfig_22.Name = "cboSmConfig_22"
        Me.cboSmConfig_22.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_22.TabIndex = 45
        Me.cboSmConfig_22.Tag = "22"
        '
        'lblSmConfig_23
        '
        Me.lblSmConfig_23.Location = New System.Drawing.Point(672, 225)
        Me.lblSmConfig_23.Name = "lblSmConfig_23"
        Me.lblSmConfig_23.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_23.TabIndex = 46
        Me.lblSmConfig_23.Tag = "23"
        Me.lblSmConfig_23.Text = "lblSmConfig_23"
        '
        'cboSmConfig_23
        '
        Me.cboSmConfig_23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_23.FormattingEnabled = True
        Me.cboSmConfig_23.Location = New System.Drawing.Point(828, 222)
        Me.cboSmConfig_23.Name = "cboSmConfig_23"
        Me.cboSmConfig_23.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_23.TabIndex = 47
        Me.cboSmConfig_23.Tag = "23"
        '
        'lblSmConfig_24
        '
        Me.lblSmConfig_24.Location = New System.Drawing.Point(12, 255)
        Me.lblSmConfig_24.Name = "lblSmConfig_24"
        Me.lblSmConfig_24.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_24.TabIndex = 48
        Me.lblSmConfig_24.Tag = "24"
        Me.lblSmConfig_24.Text = "lblSmConfig_24"
        '
        'cboSmConfig_24
        '
        Me.cboSmConfig_24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_24.FormattingEnabled = True
        Me.cboSmConfig_24.Location = New System.Drawing.Point(168, 252)
        Me.cboSmConfig_24.Name = "cboSmConfig_24"
        Me.cboSmConfig_24.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_24.TabIndex = 49
        Me.cboSmConfig_24.Tag = "24"
        '
        'lblSmConfig_25
        '
        Me.lblSmConfig_25.Location = New System.Drawing.Point(342, 255)
        Me.lblSmConfig_25.Name = "lblSmConfig_25"
        Me.lblSmConfig_25.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_25.TabIndex = 50
        Me.lblSmConfig_25.Tag = "25"
        Me.lblSmConfig_25.Text = "lblSmConfig_25"
        '
        'cboSmConfig_25
        '
        Me.cboSmConfig_25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_25.FormattingEnabled = True
        Me.cboSmConfig_25.Location = New System.Drawing.Point(498, 252)
        Me.cboSmConfig_25.Name = "cboSmConfig_25"
        Me.cboSmConfig_25.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_25.TabIndex = 51
        Me.cboSmConfig_25.Tag = "25"
        '
        'lblSmConfig_26
        '
        Me.lblSmConfig_26.Location = New System.Drawing.Point(672, 255)
        Me.lblSmConfig_26.Name = "lblSmConfig_26"
        Me.lblSmConfig_26.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_26.TabIndex = 52
        Me.lblSmConfig_26.Tag = "26"
        Me.lblSmConfig_26.Text = "lblSmConfig_26"
        '
        'cboSmConfig_26
        '
        Me.cboSmConfig_26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_26.FormattingEnabled = True
        Me.cboSmConfig_26.Location = New System.Drawing.Point(828, 252)
        Me.cboSmConfig_26.Name = "cboSmConfig_26"
        Me.cboSmConfig_26.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_26.TabIndex = 53
        Me.cboSmConfig_26.Tag = "26"
        '
        'lblSmConfig_27
        '
        Me.lblSmConfig_27.Location = New System.Drawing.Point(12, 285)
        Me.lblSmConfig_27.Name = "lblSmConfig_27"
        Me.lblSmConfig_27.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_27.TabIndex = 54
        Me.lblSmConfig_27.Tag = "27"
        Me.lblSmConfig_27.Text = "lblSmConfig_27"
        '
        'cboSmConfig_27
        '
        Me.cboSmConfig_27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_27.FormattingEnabled = True
        Me.cboSmConfig_27.Location = New System.Drawing.Point(168, 282)
        Me.cboSmConfig_27.Name = "cboSmConfig_27"
        Me.cboSmConfig_27.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_27.TabIndex = 55
        Me.cboSmConfig_27.Tag = "27"
        '
        'lblSmConfig_28
        '
        Me.lblSmConfig_28.Location = New System.Drawing.Point(342, 285)
        Me.lblSmConfig_28.Name = "lblSmConfig_28"
        Me.lblSmConfig_28.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_28.TabIndex = 56
        Me.lblSmConfig_28.Tag = "28"
        Me.lblSmConfig_28.Text = "lblSmConfig_28"
        '
        'cboSmConfig_28
        '
        Me.cboSmConfig_28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_28.FormattingEnabled = True
        Me.cboSmConfig_28.Location = New System.Drawing.Point(498, 282)
        Me.cboSmConfig_28.Name = "cboSmConfig_28"
        Me.cboSmConfig_28.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_28.TabIndex = 57
        Me.cboSmConfig_28.Tag = "28"
        '
        'lblSmConfig_29
        '
        Me.lblSmConfig_29.Location = New System.Drawing.Point(672, 285)
        Me.lblSmConfig_29.Name = "lblSmConfig_29"
        Me.lblSmConfig_29.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_29.TabIndex = 58
        Me.lblSmConfig_29.Tag = "29"
        Me.lblSmConfig_29.Text = "lblSmConfig_29"
        '
        'cboSmConfig_29
        '
        Me.cboSmConfig_29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_29.FormattingEnabled = True
        Me.cboSmConfig_29.Location = New System.Drawing.Point(828, 282)
        Me.cboSmConfig_29.Name = "cboSmConfig_29"
        Me.cboSmConfig_29.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_29.TabIndex = 59
        Me.cboSmConfig_29.Tag = "29"
        '
        'lblSmConfig_30
        '
        Me.lblSmConfig_30.Location = New System.Drawing.Point(12, 315)
        Me.lblSmConfig_30.Name = "lblSmConfig_30"
        Me.lblSmConfig_30.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_30.TabIndex = 60
        Me.lblSmConfig_30.Tag = "30"
        Me.lblSmConfig_30.Text = "lblSmConfig_30"
        '
        'cboSmConfig_30
        '
        Me.cboSmConfig_30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_30.FormattingEnabled = True
        Me.cboSmConfig_30.Location = New System.Drawing.Point(168, 312)
        Me.cboSmConfig_30.Name = "cboSmConfig_30"
        Me.cboSmConfig_30.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_30.TabIndex = 61
        Me.cboSmConfig_30.Tag = "30"
        '
        'lblSmConfig_31
        '
        Me.lblSmConfig_31.Location = New System.Drawing.Point(342, 315)
        Me.lblSmConfig_31.Name = "lblSmConfig_31"
        Me.lblSmConfig_31.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_31.TabIndex = 62
        Me.lblSmConfig_31.Tag = "31"
        Me.lblSmConfig_31.Text = "lblSmConfig_31"
        '
        'cboSmConfig_31
        '
        Me.cboSmConfig_31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_31.FormattingEnabled = True
        Me.cboSmConfig_31.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboSmConfig_31.Location = New System.Drawing.Point(498, 312)
        Me.cboSmConfig_31.Name = "cboSmConfig_31"
        Me.cboSmConfig_31.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_31.TabIndex = 63
        Me.cboSmConfig_31.Tag = "31"
        '
        'lblSmConfig_32
        '
        Me.lblSmConfig_32.Location = New System.Drawing.Point(672, 315)
        Me.lblSmConfig_32.Name = "lblSmConfig_32"
        Me.lblSmConfig_32.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_32.TabIndex = 64
        Me.lblSmConfig_32.Tag = "32"
        Me.lblSmConfig_32.Text = "lblSmConfig_32"
        '
        'cboSmConfig_32
        '
        Me.cboSmConfig_32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_32.FormattingEnabled = True
        Me.cboSmConfig_32.Location = New System.Drawing.Point(828, 312)
        Me.cboSmConfig_32.Name = "cboSmConfig_32"
        Me.cboSmConfig_32.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_32.TabIndex = 65
        Me.cboSmConfig_32.Tag = "32"
        '
        'lblSmConfig_33
        '
        Me.lblSmConfig_33.Location = New System.Drawing.Point(12, 345)
        Me.lblSmConfig_33.Name = "lblSmConfig_33"
        Me.lblSmConfig_33.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_33.TabIndex = 66
        Me.lblSmConfig_33.Tag = "33"
        Me.lblSmConfig_33.Text = "lblSmConfig_33"
        '
        'cboSmConfig_33
        '
        Me.cboSmConfig_33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_33.FormattingEnabled = True
        Me.cboSmConfig_33.Location = New System.Drawing.Point(168, 342)
        Me.cboSmConfig_33.Name = "cboSmConfig_33"
        Me.cboSmConfig_33.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_33.TabIndex = 67
        Me.cboSmConfig_33.Tag = "33"
        '
        'lblSmConfig_34
        '
        Me.lblSmConfig_34.Location = New System.Drawing.Point(342, 345)
        Me.lblSmConfig_34.Name = "lblSmConfig_34"
        Me.lblSmConfig_34.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_34.TabIndex = 68
        Me.lblSmConfig_34.Tag = "34"
        Me.lblSmConfig_34.Text = "lblSmConfig_34"
        '
        'cboSmConfig_34
        '
        Me.cboSmConfig_34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_34.FormattingEnabled = True
        Me.cboSmConfig_34.Location = New System.Drawing.Point(498, 342)
        Me.cboSmConfig_34.Name = "cboSmConfig_34"
        Me.cboSmConfig_34.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_34.TabIndex = 69
        Me.cboSmConfig_34.Tag = "34"
        '
        'lblSmConfig_35
        '
        Me.lblSmConfig_35.Location = New System.Drawing.Point(672, 345)
        Me.lblSmConfig_35.Name = "lblSmConfig_35"
        Me.lblSmConfig_35.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_35.TabIndex = 70
        Me.lblSmConfig_35.Tag = "35"
        Me.lblSmConfig_35.Text = "lblSmConfig_35"
        '
        'cboSmConfig_35
        '
        Me.cboSmConfig_35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_35.FormattingEnabled = True
        Me.cboSmConfig_35.Location = New System.Drawing.Point(828, 342)
        Me.cboSmConfig_35.Name = "cboSmConfig_35"
        Me.cboSmConfig_35.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_35.TabIndex = 71
        Me.cboSmConfig_35.Tag = "35"
        '
        'lblSmConfig_36
        '
        Me.lblSmConfig_36.Location = New System.Drawing.Point(12, 375)
        Me.lblSmConfig_36.Name = "lblSmConfig_36"
        Me.lblSmConfig_36.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_36.TabIndex = 72
        Me.lblSmConfig_36.Tag = "36"
        Me.lblSmConfig_36.Text = "lblSmConfig_36"
        '
        'cboSmConfig_36
        '
        Me.cboSmConfig_36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_36.FormattingEnabled = True
        Me.cboSmConfig_36.Location = New System.Drawing.Point(168, 372)
        Me.cboSmConfig_36.Name = "cboSmConfig_36"
        Me.cboSmConfig_36.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_36.TabIndex = 73
        Me.cboSmConfig_36.Tag = "36"
        '
        'lblSmConfig_37
        '
        Me.lblSmConfig_37.Location = New System.Drawing.Point(342, 375)
        Me.lblSmConfig_37.Name = "lblSmConfig_37"
        Me.lblSmConfig_37.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_37.TabIndex = 74
        Me.lblSmConfig_37.Tag = "37"
        Me.lblSmConfig_37.Text = "lblSmConfig_37"
        '
        'cboSmConfig_37
        '
        Me.cboSmConfig_37.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSmConfig_37.FormattingEnabled = True
        Me.cboSmConfig_37.Location = New System.Drawing.Point(498, 372)
        Me.cboSmConfig_37.Name = "cboSmConfig_37"
        Me.cboSmConfig_37.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_37.TabIndex = 75
        Me.cboSmConfig_37.Tag = "37"
        '
        'lblSmConfig_38
        '
        Me.lblSmConfig_38.Location = New System.Drawing.Point(672, 375)
        Me.lblSmConfig_38.Name = "lblSmConfig_38"
        Me.lblSmConfig_38.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_38.TabIndex = 76
        Me.lblSmConfig_38.Tag = "38"
        Me.lblSmConfig_38.Text = "lblSmConfig_38"
        '
        'cboSmConfig_38
        '
        Me.cboSmConfig_38.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_38.FormattingEnabled = True
        Me.cboSmConfig_38.Location = New System.Drawing.Point(828, 372)
        Me.cboSmConfig_38.Name = "cboSmConfig_38"
        Me.cboSmConfig_38.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_38.TabIndex = 77
        Me.cboSmConfig_38.Tag = "38"
        '
        'lblSmConfig_39
        '
        Me.lblSmConfig_39.Location = New System.Drawing.Point(12, 405)
        Me.lblSmConfig_39.Name = "lblSmConfig_39"
        Me.lblSmConfig_39.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_39.TabIndex = 78
        Me.lblSmConfig_39.Tag = "39"
        Me.lblSmConfig_39.Text = "lblSmConfig_39"
        '
        'cboSmConfig_39
        '
        Me.cboSmConfig_39.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_39.FormattingEnabled = True
        Me.cboSmConfig_39.Location = New System.Drawing.Point(168, 402)
        Me.cboSmConfig_39.Name = "cboSmConfig_39"
        Me.cboSmConfig_39.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_39.TabIndex = 79
        Me.cboSmConfig_39.Tag = "39"
        '
        'lblSmConfig_40
        '
        Me.lblSmConfig_40.Location = New System.Drawing.Point(342, 405)
        Me.lblSmConfig_40.Name = "lblSmConfig_40"
        Me.lblSmConfig_40.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_40.TabIndex = 80
        Me.lblSmConfig_40.Tag = "40"
        Me.lblSmConfig_40.Text = "lblSmConfig_40"
        '
        'cboSmConfig_40
        '
        Me.cboSmConfig_40.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_40.FormattingEnabled = True
        Me.cboSmConfig_40.Location = New System.Drawing.Point(498, 402)
        Me.cboSmConfig_40.Name = "cboSmConfig_40"
        Me.cboSmConfig_40.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_40.TabIndex = 81
        Me.cboSmConfig_40.Tag = "40"
        '
        'lblSmConfig_41
        '
        Me.lblSmConfig_41.Location = New System.Drawing.Point(672, 405)
        Me.lblSmConfig_41.Name = "lblSmConfig_41"
        Me.lblSmConfig_41.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_41.TabIndex = 82
        Me.lblSmConfig_41.Tag = "41"
        Me.lblSmConfig_41.Text = "lblSmConfig_41"
        '
        'cboSmConfig_41
        '
        Me.cboSmConfig_41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_41.FormattingEnabled = True
        Me.cboSmConfig_41.Location = New System.Drawing.Point(828, 402)
        Me.cboSmConfig_41.Name = "cboSmConfig_41"
        Me.cboSmConfig_41.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_41.TabIndex = 83
        Me.cboSmConfig_41.Tag = "41"
        '
        'lblSmConfig_42
        '
        Me.lblSmConfig_42.Location = New System.Drawing.Point(12, 435)
        Me.lblSmConfig_42.Name = "lblSmConfig_42"
        Me.lblSmConfig_42.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_42.TabIndex = 84
        Me.lblSmConfig_42.Tag = "42"
        Me.lblSmConfig_42.Text = "lblSmConfig_42"
        '
        'cboSmConfig_42
        '
        Me.cboSmConfig_42.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_42.FormattingEnabled = True
        Me.cboSmConfig_42.Location = New System.Drawing.Point(168, 432)
        Me.cboSmConfig_42.Name = "cboSmConfig_42"
        Me.cboSmConfig_42.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_42.TabIndex = 85
        Me.cboSmConfig_42.Tag = "42"
        '
        'lblSmConfig_43
        '
        Me.lblSmConfig_43.Location = New System.Drawing.Point(342, 435)
        Me.lblSmConfig_43.Name = "lblSmConfig_43"
        Me.lblSmConfig_43.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_43.TabIndex = 86
        Me.lblSmConfig_43.Tag = "43"
        Me.lblSmConfig_43.Text = "lblSmConfig_43"
        '
        'cboSmConfig_43
        '
        Me.cboSmConfig_43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_43.FormattingEnabled = True
        Me.cboSmConfig_43.Location = New System.Drawing.Point(498, 432)
        Me.cboSmConfig_43.Name = "cboSmConfig_43"
        Me.cboSmConfig_43.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_43.TabIndex = 87
        Me.cboSmConfig_43.Tag = "43"
        '
        'lblSmConfig_44
        '
        Me.lblSmConfig_44.Location = New System.Drawing.Point(672, 435)
        Me.lblSmConfig_44.Name = "lblSmConfig_44"
        Me.lblSmConfig_44.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_44.TabIndex = 88
        Me.lblSmConfig_44.Tag = "44"
        Me.lblSmConfig_44.Text = "lblSmConfig_44"
        '
        'cboSmConfig_44
        '
        Me.cboSmConfig_44.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_44.FormattingEnabled = True
        Me.cboSmConfig_44.Location = New System.Drawing.Point(828, 432)
        Me.cboSmConfig_44.Name = "cboSmConfig_44"
        Me.cboSmConfig_44.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_44.TabIndex = 89
        Me.cboSmConfig_44.Tag = "44"
        '
        'lblSmConfig_45
        '
        Me.lblSmConfig_45.Location = New System.Drawing.Point(12, 465)
        Me.lblSmConfig_45.Name = "lblSmConfig_45"
        Me.lblSmConfig_45.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_45.TabIndex = 90
        Me.lblSmConfig_45.Tag = "45"
        Me.lblSmConfig_45.Text = "lblSmConfig_45"
        '
        'cboSmConfig_45
        '
        Me.cboSmConfig_45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_45.FormattingEnabled = True
        Me.cboSmConfig_45.Location = New System.Drawing.Point(168, 462)
        Me.cboSmConfig_45.Name = "cboSmConfig_45"
        Me.cboSmConfig_45.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_45.TabIndex = 91
        Me.cboSmConfig_45.Tag = "45"
        '
        'lblSmConfig_46
        '
        Me.lblSmConfig_46.Location = New System.Drawing.Point(342, 465)
        Me.lblSmConfig_46.Name = "lblSmConfig_46"
        Me.lblSmConfig_46.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_46.TabIndex = 92
        Me.lblSmConfig_46.Tag = "46"
        Me.lblSmConfig_46.Text = "lblSmConfig_46"
        '
        'cboSmConfig_46
        '
        Me.cboSmConfig_46.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_46.FormattingEnabled = True
        Me.cboSmConfig_46.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboSmConfig_46.Location = New System.Drawing.Point(498, 462)
        Me.cboSmConfig_46.Name = "cboSmConfig_46"
        Me.cboSmConfig_46.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_46.TabIndex = 93
        Me.cboSmConfig_46.Tag = "46"
        '
        'lblSmConfig_47
        '
        Me.lblSmConfig_47.Location = New System.Drawing.Point(672, 465)
        Me.lblSmConfig_47.Name = "lblSmConfig_47"
        Me.lblSmConfig_47.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_47.TabIndex = 94
        Me.lblSmConfig_47.Tag = "47"
        Me.lblSmConfig_47.Text = "lblSmConfig_47"
        '
        'cboSmConfig_47
        '
        Me.cboSmConfig_47.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_47.FormattingEnabled = True
        Me.cboSmConfig_47.Location = New System.Drawing.Point(828, 462)
        Me.cboSmConfig_47.Name = "cboSmConfig_47"
        Me.cboSmConfig_47.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_47.TabIndex = 95
        Me.cboSmConfig_47.Tag = "47"
        '
        'lblSmConfig_48
        '
        Me.lblSmConfig_48.Location = New System.Drawing.Point(12, 495)
        Me.lblSmConfig_48.Name = "lblSmConfig_48"
        Me.lblSmConfig_48.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_48.TabIndex = 96
        Me.lblSmConfig_48.Tag = "48"
        Me.lblSmConfig_48.Text = "lblSmConfig_48"
        '
        'cboSmConfig_48
        '
        Me.cboSmConfig_48.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_48.FormattingEnabled = True
        Me.cboSmConfig_48.Location = New System.Drawing.Point(168, 492)
        Me.cboSmConfig_48.Name = "cboSmConfig_48"
        Me.cboSmConfig_48.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_48.TabIndex = 97
        Me.cboSmConfig_48.Tag = "48"
        '
        'lblSmConfig_49
        '
        Me.lblSmConfig_49.Location = New System.Drawing.Point(342, 495)
        Me.lblSmConfig_49.Name = "lblSmConfig_49"
        Me.lblSmConfig_49.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_49.TabIndex = 98
        Me.lblSmConfig_49.Tag = "49"
        Me.lblSmConfig_49.Text = "lblSmConfig_49"
        '
        'cboSmConfig_49
        '
        Me.cboSmConfig_49.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboSmConfig_49.FormattingEnabled = True
        Me.cboSmConfig_49.Location = New System.Drawing.Point(498, 492)
        Me.cboSmConfig_49.Name = "cboSmConfig_49"
        Me.cboSmConfig_49.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_49.TabIndex = 99
        Me.cboSmConfig_49.Tag = "49"
        '
        'lblSmConfig_50
        '
        Me.lblSmConfig_50.Location = New System.Drawing.Point(672, 495)
        Me.lblSmConfig_50.Name = "lblSmConfig_50"
        Me.lblSmConfig_50.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_50.TabIndex = 100
        Me.lblSmConfig_50.Tag = "50"
        Me.lblSmConfig_50.Text = "lblSmConfig_50"
        '
        'cboSmConfig_50
        '
        Me.cboSmConfig_50.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_50.FormattingEnabled = True
        Me.cboSmConfig_50.Location = New System.Drawing.Point(828, 492)
        Me.cboSmConfig_50.Name = "cboSmConfig_50"
        Me.cboSmConfig_50.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_50.TabIndex = 101
        Me.cboSmConfig_50.Tag = "50"
        '
        'lblSmConfig_51
        '
        Me.lblSmConfig_51.Location = New System.Drawing.Point(12, 525)
        Me.lblSmConfig_51.Name = "lblSmConfig_51"
        Me.lblSmConfig_51.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_51.TabIndex = 102
        Me.lblSmConfig_51.Tag = "51"
        Me.lblSmConfig_51.Text = "lblSmConfig_51"
        '
        'cboSmConfig_51
        '
        Me.cboSmConfig_51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_51.FormattingEnabled = True
        Me.cboSmConfig_51.Location = New System.Drawing.Point(168, 522)
        Me.cboSmConfig_51.Name = "cboSmConfig_51"
        Me.cboSmConfig_51.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_51.TabIndex = 103
        Me.cboSmConfig_51.Tag = "51"
        '
        'lblSmConfig_52
        '
        Me.lblSmConfig_52.Location = New System.Drawing.Point(342, 525)
        Me.lblSmConfig_52.Name = "lblSmConfig_52"
        Me.lblSmConfig_52.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_52.TabIndex = 104
        Me.lblSmConfig_52.Tag = "52"
        Me.lblSmConfig_52.Text = "lblSmConfig_52"
        '
        'cboSmConfig_52
        '
        Me.cboSmConfig_52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_52.FormattingEnabled = True
        Me.cboSmConfig_52.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256", "257", "258", "259", "260", "261", "262", "263", "264", "265", "266", "267", "268", "269", "270", "271", "272", "273", "274", "275", "276", "277", "278", "279", "280", "281", "282", "283", "284", "285", "286", "287", "288", "289", "290", "291", "292", "293", "294", "295", "296", "297", "298", "299", "300", "301", "302", "303", "304", "305", "306", "307", "308", "309", "310", "311", "312", "313", "314", "315", "316", "317", "318", "319", "320", "321", "322", "323", "324", "325", "326", "327", "328", "329", "330", "331", "332", "333", "334", "335", "336", "337", "338", "339", "340", "341", "342", "343", "344", "345", "346", "347", "348", "349", "350", "351", "352", "353", "354", "355", "356", "357", "358", "359", "360", "361", "362", "363", "364", "365", "366", "367", "368", "369", "370", "371", "372", "373", "374", "375", "376", "377", "378", "379", "380", "381", "382", "383", "384", "385", "386", "387", "388", "389", "390", "391", "392", "393", "394", "395", "396", "397", "398", "399", "400", "401", "402", "403", "404", "405", "406", "407", "408", "409", "410", "411", "412", "413", "414", "415", "416", "417", "418", "419", "420", "421", "422", "423", "424", "425", "426", "427", "428", "429"})
        Me.cboSmConfig_52.Location = New System.Drawing.Point(498, 522)
        Me.cboSmConfig_52.Name = "cboSmConfig_52"
        Me.cboSmConfig_52.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_52.TabIndex = 105
        Me.cboSmConfig_52.Tag = "52"
        '
        'lblSmConfig_53
        '
        Me.lblSmConfig_53.Location = New System.Drawing.Point(672, 525)
        Me.lblSmConfig_53.Name = "lblSmConfig_53"
        Me.lblSmConfig_53.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_53.TabIndex = 106
        Me.lblSmConfig_53.Tag = "53"
        Me.lblSmConfig_53.Text = "lblSmConfig_53"
        '
        'cboSmConfig_53
        '
        Me.cboSmConfig_53.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_53.FormattingEnabled = True
        Me.cboSmConfig_53.Location = New System.Drawing.Point(828, 522)
        Me.cboSmConfig_53.Name = "cboSmConfig_53"
        Me.cboSmConfig_53.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_53.TabIndex = 107
        Me.cboSmConfig_53.Tag = "53"
        '
        'lblSmConfig_54
        '
        Me.lblSmConfig_54.Location = New System.Drawing.Point(12, 555)
        Me.lblSmConfig_54.Name = "lblSmConfig_54"
        Me.lblSmConfig_54.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_54.TabIndex = 108
        Me.lblSmConfig_54.Tag = "54"
        Me.lblSmConfig_54.Text = "lblSmConfig_54"
        '
        'cboSmConfig_54
        '
        Me.cboSmConfig_54.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_54.FormattingEnabled = True
        Me.cboSmConfig_54.Location = New System.Drawing.Point(168, 552)
        Me.cboSmConfig_54.Name = "cboSmConfig_54"
        Me.cboSmConfig_54.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_54.TabIndex = 109
        Me.cboSmConfig_54.Tag = "54"
        '
        'lblSmConfig_55
        '
        Me.lblSmConfig_55.Location = New System.Drawing.Point(342, 555)
        Me.lblSmConfig_55.Name = "lblSmConfig_55"
        Me.lblSmConfig_55.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_55.TabIndex = 110
        Me.lblSmConfig_55.Tag = "55"
        Me.lblSmConfig_55.Text = "lblSmConfig_55"
        '
        'cboSmConfig_55
        '
        Me.cboSmConfig_55.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_55.FormattingEnabled = True
        Me.cboSmConfig_55.Location = New System.Drawing.Point(498, 552)
        Me.cboSmConfig_55.Name = "cboSmConfig_55"
        Me.cboSmConfig_55.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_55.TabIndex = 111
        Me.cboSmConfig_55.Tag = "55"
        '
        'lblSmConfig_56
        '
        Me.lblSmConfig_56.Location = New System.Drawing.Point(672, 555)
        Me.lblSmConfig_56.Name = "lblSmConfig_56"
        Me.lblSmConfig_56.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_56.TabIndex = 112
        Me.lblSmConfig_56.Tag = "56"
        Me.lblSmConfig_56.Text = "lblSmConfig_56"
        '
        'cboSmConfig_56
        '
        Me.cboSmConfig_56.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_56.FormattingEnabled = True
        Me.cboSmConfig_56.Location = New System.Drawing.Point(828, 552)
        Me.cboSmConfig_56.Name = "cboSmConfig_56"
        Me.cboSmConfig_56.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_56.TabIndex = 113
        Me.cboSmConfig_56.Tag = "56"
        '
        'lblSmConfig_57
        '
        Me.lblSmConfig_57.Location = New System.Drawing.Point(12, 585)
        Me.lblSmConfig_57.Name = "lblSmConfig_57"
        Me.lblSmConfig_57.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_57.TabIndex = 114
        Me.lblSmConfig_57.Tag = "57"
        Me.lblSmConfig_57.Text = "lblSmConfig_57"
        '
        'cboSmConfig_57
        '
        Me.cboSmConfig_57.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_57.FormattingEnabled = True
        Me.cboSmConfig_57.Location = New System.Drawing.Point(168, 582)
        Me.cboSmConfig_57.Name = "cboSmConfig_57"
        Me.cboSmConfig_57.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_57.TabIndex = 115
        Me.cboSmConfig_57.Tag = "57"
        '
        'lblSmConfig_58
        '
        Me.lblSmConfig_58.Location = New System.Drawing.Point(342, 585)
        Me.lblSmConfig_58.Name = "lblSmConfig_58"
        Me.lblSmConfig_58.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_58.TabIndex = 116
        Me.lblSmConfig_58.Tag = "58"
        Me.lblSmConfig_58.Text = "lblSmConfig_58"
        '
        'cboSmConfig_58
        '
        Me.cboSmConfig_58.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_58.FormattingEnabled = True
        Me.cboSmConfig_58.Location = New System.Drawing.Point(498, 582)
        Me.cboSmConfig_58.Name = "cboSmConfig_58"
        Me.cboSmConfig_58.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_58.TabIndex = 117
        Me.cboSmConfig_58.Tag = "58"
        '
        'lblSmConfig_59
        '
        Me.lblSmConfig_59.Location = New System.Drawing.Point(672, 585)
        Me.lblSmConfig_59.Name = "lblSmConfig_59"
        Me.lblSmConfig_59.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_59.TabIndex = 118
        Me.lblSmConfig_59.Tag = "59"
        Me.lblSmConfig_59.Text = "lblSmConfig_59"
        '
        'cboSmConfig_59
        '
        Me.cboSmConfig_59.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_59.FormattingEnabled = True
        Me.cboSmConfig_59.Location = New System.Drawing.Point(828, 582)
        Me.cboSmConfig_59.Name = "cboSmConfig_59"
        Me.cboSmConfig_59.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_59.TabIndex = 119
        Me.cboSmConfig_59.Tag = "59"
        '
        'lblSmConfig_60
        '
        Me.lblSmConfig_60.Location = New System.Drawing.Point(12, 615)
        Me.lblSmConfig_60.Name = "lblSmConfig_60"
        Me.lblSmConfig_60.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_60.TabIndex = 120
        Me.lblSmConfig_60.Tag = "60"
        Me.lblSmConfig_60.Text = "lblSmConfig_60"
        '
        'cboSmConfig_60
        '
        Me.cboSmConfig_60.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_60.FormattingEnabled = True
        Me.cboSmConfig_60.Location = New System.Drawing.Point(168, 612)
        Me.cboSmConfig_60.Name = "cboSmConfig_60"
        Me.cboSmConfig_60.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_60.TabIndex = 121
        Me.cboSmConfig_60.Tag = "60"
        '
        'lblSmConfig_61
        '
        Me.lblSmConfig_61.Location = New System.Drawing.Point(342, 615)
        Me.lblSmConfig_61.Name = "lblSmConfig_61"
        Me.lblSmConfig_61.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_61.TabIndex = 122
        Me.lblSmConfig_61.Tag = "61"
        Me.lblSmConfig_61.Text = "lblSmConfig_61"
        '
        'cboSmConfig_61
        '
        Me.cboSmConfig_61.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_61.FormattingEnabled = True
        Me.cboSmConfig_61.Location = New System.Drawing.Point(498, 612)
        Me.cboSmConfig_61.Name = "cboSmConfig_61"
        Me.cboSmConfig_61.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_61.TabIndex = 123
        Me.cboSmConfig_61.Tag = "61"
        '
        'lblSmConfig_62
        '
        Me.lblSmConfig_62.Location = New System.Drawing.Point(672, 615)
        Me.lblSmConfig_62.Name = "lblSmConfig_62"
        Me.lblSmConfig_62.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_62.TabIndex = 124
        Me.lblSmConfig_62.Tag = "62"
        Me.lblSmConfig_62.Text = "lblSmConfig_62"
        '
        'cboSmConfig_62
        '
        Me.cboSmConfig_62.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_62.FormattingEnabled = True
        Me.cboSmConfig_62.Location = New System.Drawing.Point(828, 612)
        Me.cboSmConfig_62.Name = "cboSmConfig_62"
        Me.cboSmConfig_62.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_62.TabIndex = 125
        Me.cboSmConfig_62.Tag = "62"
        '
        'lblSmConfig_63
        '
        Me.lblSmConfig_63.Location = New System.Drawing.Point(12, 645)
        Me.lblSmConfig_63.Name = "lblSmConfig_63"
        Me.lblSmConfig_63.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_63.TabIndex = 126
        Me.lblSmConfig_63.Tag = "63"
        Me.lblSmConfig_63.Text = "lblSmConfig_63"
        '
        'cboSmConfig_63
        '
        Me.cboSmConfig_63.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_63.FormattingEnabled = True
        Me.cboSmConfig_63.Location = New System.Drawing.Point(168, 642)
        Me.cboSmConfig_63.Name = "cboSmConfig_63"
        Me.cboSmConfig_63.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_63.TabIndex = 127
        Me.cboSmConfig_63.Tag = "63"
        '
        'lblSmConfig_64
        '
        Me.lblSmConfig_64.Location = New System.Drawing.Point(342, 645)
        Me.lblSmConfig_64.Name = "lblSmConfig_64"
        Me.lblSmConfig_64.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_64.TabIndex = 128
        Me.lblSmConfig_64.Tag = "64"
        Me.lblSmConfig_64.Text = "lblSmConfig_64"
        '
        'cboSmConfig_64
        '
        Me.cboSmConfig_64.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_64.FormattingEnabled = True
        Me.cboSmConfig_64.Location = New System.Drawing.Point(498, 642)
        Me.cboSmConfig_64.Name = "cboSmConfig_64"
        Me.cboSmConfig_64.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_64.TabIndex = 129
        Me.cboSmConfig_64.Tag = "64"
        '
        'lblSmConfig_65
        '
        Me.lblSmConfig_65.Location = New System.Drawing.Point(672, 645)
        Me.lblSmConfig_65.Name = "lblSmConfig_65"
        Me.lblSmConfig_65.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_65.TabIndex = 130
        Me.lblSmConfig_65.Tag = "65"
        Me.lblSmConfig_65.Text = "lblSmConfig_65"
        '
        'cboSmConfig_65
        '
        Me.cboSmConfig_65.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_65.FormattingEnabled = True
        Me.cboSmConfig_65.Location = New System.Drawing.Point(828, 642)
        Me.cboSmConfig_65.Name = "cboSmConfig_65"
        Me.cboSmConfig_65.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_65.TabIndex = 131
        Me.cboSmConfig_65.Tag = "65"
        '
        'lblSmConfig_66
        '
        Me.lblSmConfig_66.Location = New System.Drawing.Point(12, 675)
        Me.lblSmConfig_66.Name = "lblSmConfig_66"
        Me.lblSmConfig_66.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_66.TabIndex = 132
        Me.lblSmConfig_66.Tag = "66"
        Me.lblSmConfig_66.Text = "lblSmConfig_66"
        '
        'cboSmConfig_66
        '
        Me.cboSmConfig_66.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_66.FormattingEnabled = True
        Me.cboSmConfig_66.Location = New System.Drawing.Point(168, 672)
        Me.cboSmConfig_66.Name = "cboSmConfig_66"
        Me.cboSmConfig_66.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_66.TabIndex = 133
        Me.cboSmConfig_66.Tag = "66"
        '
        'lblSmConfig_67
        '
        Me.lblSmConfig_67.Location = New System.Drawing.Point(342, 675)
        Me.lblSmConfig_67.Name = "lblSmConfig_67"
        Me.lblSmConfig_67.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_67.TabIndex = 134
        Me.lblSmConfig_67.Tag = "67"
        Me.lblSmConfig_67.Text = "lblSmConfig_67"
        '
        'cboSmConfig_67
        '
        Me.cboSmConfig_67.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_67.FormattingEnabled = True
        Me.cboSmConfig_67.Location = New System.Drawing.Point(498, 672)
        Me.cboSmConfig_67.Name = "cboSmConfig_67"
        Me.cboSmConfig_67.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_67.TabIndex = 135
        Me.cboSmConfig_67.Tag = "67"
        '
        'lblSmConfig_68
        '
        Me.lblSmConfig_68.Location = New System.Drawing.Point(672, 675)
        Me.lblSmConfig_68.Name = "lblSmConfig_68"
        Me.lblSmConfig_68.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_68.TabIndex = 136
        Me.lblSmConfig_68.Tag = "68"
        Me.lblSmConfig_68.Text = "lblSmConfig_68"
        '
        'cboSmConfig_68
        '
        Me.cboSmConfig_68.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_68.FormattingEnabled = True
        Me.cboSmConfig_68.Location = New System.Drawing.Point(828, 672)
        Me.cboSmConfig_68.Name = "cboSmConfig_68"
        Me.cboSmConfig_68.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_68.TabIndex = 137
        Me.cboSmConfig_68.Tag = "68"
        '
        'lblSmConfig_69
        '
        Me.lblSmConfig_69.Location = New System.Drawing.Point(12, 705)
        Me.lblSmConfig_69.Name = "lblSmConfig_69"
        Me.lblSmConfig_69.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_69.TabIndex = 138
        Me.lblSmConfig_69.Tag = "69"
        Me.lblSmConfig_69.Text = "lblSmConfig_69"
        '
        'cboSmConfig_69
        '
        Me.cboSmConfig_69.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_69.FormattingEnabled = True
        Me.cboSmConfig_69.Location = New System.Drawing.Point(168, 702)
        Me.cboSmConfig_69.Name = "cboSmConfig_69"
        Me.cboSmConfig_69.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_69.TabIndex = 139
        Me.cboSmConfig_69.Tag = "69"
        '
        'lblSmConfig_Rent_0
        '
        Me.lblSmConfig_Rent_0.Location = New System.Drawing.Point(342, 705)
        Me.lblSmConfig_Rent_0.Name = "lblSmConfig_Rent_0"
        Me.lblSmConfig_Rent_0.Size = New System.Drawing.Size(150, 20)
        Me.lblSmConfig_Rent_0.TabIndex = 140
        Me.lblSmConfig_Rent_0.Tag = "0"
        Me.lblSmConfig_Rent_0.Text = "lblSmConfig_Rent_0"
        '
        'cboSmConfig_Rent_0
        '
        Me.cboSmConfig_Rent_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSmConfig_Rent_0.FormattingEnabled = True
        Me.cboSmConfig_Rent_0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cboSmConfig_Rent_0.Location = New System.Drawing.Point(498, 702)
        Me.cboSmConfig_Rent_0.Name = "cboSmConfig_Rent_0"
        Me.cboSmConfig_Rent_0.Size = New System.Drawing.Size(160, 20)
        Me.cboSmConfig_Rent_0.TabIndex = 141
        Me.cboSmConfig_Rent_0.Tag = "0"
        '
        'lblSmConfig_Rent_1
        '
        Me.lblSmConfig_Rent_1.Location = New System.Drawing.Point(12, 735)
        Me.lblSmConfig_Rent_1.Name = "lblSmConfig_Rent_1"
        Me.lblSmConfig_Rent_1.Size = New System.Drawing.Size(310, 20)
        Me.lblSmConfig_Rent_1.TabIndex = 142
        Me.lblSmConfig_Rent_1.Tag = "1"
        Me.lblSmConfig_Rent_1.Text = "lblSmConfig_Rent_1"
        '
        'chkSmConfig_0
        '
        Me.chkSmConfig_0.Location = New System.Drawing.Point(12, 765)
        Me.chkSmConfig_0.Name = "chkSmConfig_0"
        Me.chkSmConfig_0.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_0.TabIndex = 143
        Me.chkSmConfig_0.Tag = "0"
        Me.chkSmConfig_0.Text = "chkSmConfig_0"
        Me.chkSmConfig_0.UseVisualStyleBackColor = True
        '
        'chkSmConfig_1
        '
        Me.chkSmConfig_1.Location = New System.Drawing.Point(342, 765)
        Me.chkSmConfig_1.Name = "chkSmConfig_1"
        Me.chkSmConfig_1.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_1.TabIndex = 144
        Me.chkSmConfig_1.Tag = "1"
        Me.chkSmConfig_1.Text = "chkSmConfig_1"
        Me.chkSmConfig_1.UseVisualStyleBackColor = True
        '
        'chkSmConfig_2
        '
        Me.chkSmConfig_2.Location = New System.Drawing.Point(672, 765)
        Me.chkSmConfig_2.Name = "chkSmConfig_2"
        Me.chkSmConfig_2.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_2.TabIndex = 145
        Me.chkSmConfig_2.Tag = "2"
        Me.chkSmConfig_2.Text = "chkSmConfig_2"
        Me.chkSmConfig_2.UseVisualStyleBackColor = True
        '
        'chkSmConfig_3
        '
        Me.chkSmConfig_3.Location = New System.Drawing.Point(12, 795)
        Me.chkSmConfig_3.Name = "chkSmConfig_3"
        Me.chkSmConfig_3.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_3.TabIndex = 146
        Me.chkSmConfig_3.Tag = "3"
        Me.chkSmConfig_3.Text = "chkSmConfig_3"
        Me.chkSmConfig_3.UseVisualStyleBackColor = True
        '
        'chkSmConfig_4
        '
        Me.chkSmConfig_4.Location = New System.Drawing.Point(342, 795)
        Me.chkSmConfig_4.Name = "chkSmConfig_4"
        Me.chkSmConfig_4.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_4.TabIndex = 147
        Me.chkSmConfig_4.Tag = "4"
        Me.chkSmConfig_4.Text = "chkSmConfig_4"
        Me.chkSmConfig_4.UseVisualStyleBackColor = True
        '
        'chkSmConfig_5
        '
        Me.chkSmConfig_5.Location = New System.Drawing.Point(672, 795)
        Me.chkSmConfig_5.Name = "chkSmConfig_5"
        Me.chkSmConfig_5.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_5.TabIndex = 148
        Me.chkSmConfig_5.Tag = "5"
        Me.chkSmConfig_5.Text = "chkSmConfig_5"
        Me.chkSmConfig_5.UseVisualStyleBackColor = True
        '
        'chkSmConfig_6
        '
        Me.chkSmConfig_6.Location = New System.Drawing.Point(12, 825)
        Me.chkSmConfig_6.Name = "chkSmConfig_6"
        Me.chkSmConfig_6.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_6.TabIndex = 149
        Me.chkSmConfig_6.Tag = "6"
        Me.chkSmConfig_6.Text = "chkSmConfig_6"
        Me.chkSmConfig_6.UseVisualStyleBackColor = True
        '
        'chkSmConfig_7
        '
        Me.chkSmConfig_7.Location = New System.Drawing.Point(342, 825)
        Me.chkSmConfig_7.Name = "chkSmConfig_7"
        Me.chkSmConfig_7.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_7.TabIndex = 150
        Me.chkSmConfig_7.Tag = "7"
        Me.chkSmConfig_7.Text = "chkSmConfig_7"
        Me.chkSmConfig_7.UseVisualStyleBackColor = True
        '
        'chkSmConfig_8
        '
        Me.chkSmConfig_8.Location = New System.Drawing.Point(672, 825)
        Me.chkSmConfig_8.Name = "chkSmConfig_8"
        Me.chkSmConfig_8.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_8.TabIndex = 151
        Me.chkSmConfig_8.Tag = "8"
        Me.chkSmConfig_8.Text = "chkSmConfig_8"
        Me.chkSmConfig_8.UseVisualStyleBackColor = True
        '
        'chkSmConfig_9
        '
        Me.chkSmConfig_9.Location = New System.Drawing.Point(12, 855)
        Me.chkSmConfig_9.Name = "chkSmConfig_9"
        Me.chkSmConfig_9.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_9.TabIndex = 152
        Me.chkSmConfig_9.Tag = "9"
        Me.chkSmConfig_9.Text = "chkSmConfig_9"
        Me.chkSmConfig_9.UseVisualStyleBackColor = True
        '
        'chkSmConfig_10
        '
        Me.chkSmConfig_10.Location = New System.Drawing.Point(342, 855)
        Me.chkSmConfig_10.Name = "chkSmConfig_10"
        Me.chkSmConfig_10.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_10.TabIndex = 153
        Me.chkSmConfig_10.Tag = "10"
        Me.chkSmConfig_10.Text = "chkSmConfig_10"
        Me.chkSmConfig_10.UseVisualStyleBackColor = True
        '
        'chkSmConfig_11
        '
        Me.chkSmConfig_11.Location = New System.Drawing.Point(672, 855)
        Me.chkSmConfig_11.Name = "chkSmConfig_11"
        Me.chkSmConfig_11.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_11.TabIndex = 154
        Me.chkSmConfig_11.Tag = "11"
        Me.chkSmConfig_11.Text = "chkSmConfig_11"
        Me.chkSmConfig_11.UseVisualStyleBackColor = True
        '
        'chkSmConfig_12
        '
        Me.chkSmConfig_12.Location = New System.Drawing.Point(12, 885)
        Me.chkSmConfig_12.Name = "chkSmConfig_12"
        Me.chkSmConfig_12.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_12.TabIndex = 155
        Me.chkSmConfig_12.Tag = "12"
        Me.chkSmConfig_12.Text = "chkSmConfig_12"
        Me.chkSmConfig_12.UseVisualStyleBackColor = True
        '
        'chkSmConfig_13
        '
        Me.chkSmConfig_13.Location = New System.Drawing.Point(342, 885)
        Me.chkSmConfig_13.Name = "chkSmConfig_13"
        Me.chkSmConfig_13.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_13.TabIndex = 156
        Me.chkSmConfig_13.Tag = "13"
        Me.chkSmConfig_13.Text = "chkSmConfig_13"
        Me.chkSmConfig_13.UseVisualStyleBackColor = True
        '
        'chkSmConfig_14
        '
        Me.chkSmConfig_14.Location = New System.Drawing.Point(672, 885)
        Me.chkSmConfig_14.Name = "chkSmConfig_14"
        Me.chkSmConfig_14.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_14.TabIndex = 157
        Me.chkSmConfig_14.Tag = "14"
        Me.chkSmConfig_14.Text = "chkSmConfig_14"
        Me.chkSmConfig_14.UseVisualStyleBackColor = True
        '
        'chkSmConfig_15
        '
        Me.chkSmConfig_15.Location = New System.Drawing.Point(12, 915)
        Me.chkSmConfig_15.Name = "chkSmConfig_15"
        Me.chkSmConfig_15.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_15.TabIndex = 158
        Me.chkSmConfig_15.Tag = "15"
        Me.chkSmConfig_15.Text = "chkSmConfig_15"
        Me.chkSmConfig_15.UseVisualStyleBackColor = True
        '
        'chkSmConfig_16
        '
        Me.chkSmConfig_16.Location = New System.Drawing.Point(342, 915)
        Me.chkSmConfig_16.Name = "chkSmConfig_16"
        Me.chkSmConfig_16.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_16.TabIndex = 159
        Me.chkSmConfig_16.Tag = "16"
        Me.chkSmConfig_16.Text = "chkSmConfig_16"
        Me.chkSmConfig_16.UseVisualStyleBackColor = True
        '
        'chkSmConfig_17
        '
        Me.chkSmConfig_17.Location = New System.Drawing.Point(672, 915)
        Me.chkSmConfig_17.Name = "chkSmConfig_17"
        Me.chkSmConfig_17.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_17.TabIndex = 160
        Me.chkSmConfig_17.Tag = "17"
        Me.chkSmConfig_17.Text = "chkSmConfig_17"
        Me.chkSmConfig_17.UseVisualStyleBackColor = True
        '
        'chkSmConfig_18
        '
        Me.chkSmConfig_18.Location = New System.Drawing.Point(12, 945)
        Me.chkSmConfig_18.Name = "chkSmConfig_18"
        Me.chkSmConfig_18.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_18.TabIndex = 161
        Me.chkSmConfig_18.Tag = "18"
        Me.chkSmConfig_18.Text = "chkSmConfig_18"
        Me.chkSmConfig_18.UseVisualStyleBackColor = True
        '
        'chkSmConfig_19
        '
        Me.chkSmConfig_19.Location = New System.Drawing.Point(342, 945)
        Me.chkSmConfig_19.Name = "chkSmConfig_19"
        Me.chkSmConfig_19.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_19.TabIndex = 162
        Me.chkSmConfig_19.Tag = "19"
        Me.chkSmConfig_19.Text = "chkSmConfig_19"
        Me.chkSmConfig_19.UseVisualStyleBackColor = True
        '
        'chkSmConfig_20
        '
        Me.chkSmConfig_20.Location = New System.Drawing.Point(672, 945)
        Me.chkSmConfig_20.Name = "chkSmConfig_20"
        Me.chkSmConfig_20.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_20.TabIndex = 163
        Me.chkSmConfig_20.Tag = "20"
        Me.chkSmConfig_20.Text = "chkSmConfig_20"
        Me.chkSmConfig_20.UseVisualStyleBackColor = True
        '
        'chkSmConfig_21
        '
        Me.chkSmConfig_21.Location = New System.Drawing.Point(12, 975)
        Me.chkSmConfig_21.Name = "chkSmConfig_21"
        Me.chkSmConfig_21.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_21.TabIndex = 164
        Me.chkSmConfig_21.Tag = "21"
        Me.chkSmConfig_21.Text = "chkSmConfig_21"
        Me.chkSmConfig_21.UseVisualStyleBackColor = True
        '
        'chkSmConfig_22
        '
        Me.chkSmConfig_22.Location = New System.Drawing.Point(342, 975)
        Me.chkSmConfig_22.Name = "chkSmConfig_22"
        Me.chkSmConfig_22.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_22.TabIndex = 165
        Me.chkSmConfig_22.Tag = "22"
        Me.chkSmConfig_22.Text = "chkSmConfig_22"
        Me.chkSmConfig_22.UseVisualStyleBackColor = True
        '
        'chkSmConfig_23
        '
        Me.chkSmConfig_23.Location = New System.Drawing.Point(672, 975)
        Me.chkSmConfig_23.Name = "chkSmConfig_23"
        Me.chkSmConfig_23.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_23.TabIndex = 166
        Me.chkSmConfig_23.Tag = "23"
        Me.chkSmConfig_23.Text = "chkSmConfig_23"
        Me.chkSmConfig_23.UseVisualStyleBackColor = True
        '
        'chkSmConfig_24
        '
        Me.chkSmConfig_24.Location = New System.Drawing.Point(12, 1005)
        Me.chkSmConfig_24.Name = "chkSmConfig_24"
        Me.chkSmConfig_24.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_24.TabIndex = 167
        Me.chkSmConfig_24.Tag = "24"
        Me.chkSmConfig_24.Text = "chkSmConfig_24"
        Me.chkSmConfig_24.UseVisualStyleBackColor = True
        '
        'chkSmConfig_25
        '
        Me.chkSmConfig_25.Location = New System.Drawing.Point(342, 1005)
        Me.chkSmConfig_25.Name = "chkSmConfig_25"
        Me.chkSmConfig_25.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_25.TabIndex = 168
        Me.chkSmConfig_25.Tag = "25"
        Me.chkSmConfig_25.Text = "chkSmConfig_25"
        Me.chkSmConfig_25.UseVisualStyleBackColor = True
        '
        'chkSmConfig_26
        '
        Me.chkSmConfig_26.Location = New System.Drawing.Point(672, 1005)
        Me.chkSmConfig_26.Name = "chkSmConfig_26"
        Me.chkSmConfig_26.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_26.TabIndex = 169
        Me.chkSmConfig_26.Tag = "26"
        Me.chkSmConfig_26.Text = "chkSmConfig_26"
        Me.chkSmConfig_26.UseVisualStyleBackColor = True
        '
        'chkSmConfig_27
        '
        Me.chkSmConfig_27.Location = New System.Drawing.Point(12, 1035)
        Me.chkSmConfig_27.Name = "chkSmConfig_27"
        Me.chkSmConfig_27.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_27.TabIndex = 170
        Me.chkSmConfig_27.Tag = "27"
        Me.chkSmConfig_27.Text = "chkSmConfig_27"
        Me.chkSmConfig_27.UseVisualStyleBackColor = True
        '
        'chkSmConfig_28
        '
        Me.chkSmConfig_28.Location = New System.Drawing.Point(342, 1035)
        Me.chkSmConfig_28.Name = "chkSmConfig_28"
        Me.chkSmConfig_28.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_28.TabIndex = 171
        Me.chkSmConfig_28.Tag = "28"
        Me.chkSmConfig_28.Text = "chkSmConfig_28"
        Me.chkSmConfig_28.UseVisualStyleBackColor = True
        '
        'chkSmConfig_29
        '
        Me.chkSmConfig_29.Location = New System.Drawing.Point(672, 1035)
        Me.chkSmConfig_29.Name = "chkSmConfig_29"
        Me.chkSmConfig_29.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_29.TabIndex = 172
        Me.chkSmConfig_29.Tag = "29"
        Me.chkSmConfig_29.Text = "chkSmConfig_29"
        Me.chkSmConfig_29.UseVisualStyleBackColor = True
        '
        'chkSmConfig_30
        '
        Me.chkSmConfig_30.Location = New System.Drawing.Point(12, 1065)
        Me.chkSmConfig_30.Name = "chkSmConfig_30"
        Me.chkSmConfig_30.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_30.TabIndex = 173
        Me.chkSmConfig_30.Tag = "30"
        Me.chkSmConfig_30.Text = "chkSmConfig_30"
        Me.chkSmConfig_30.UseVisualStyleBackColor = True
        '
        'chkSmConfig_31
        '
        Me.chkSmConfig_31.Location = New System.Drawing.Point(342, 1065)
        Me.chkSmConfig_31.Name = "chkSmConfig_31"
        Me.chkSmConfig_31.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_31.TabIndex = 174
        Me.chkSmConfig_31.Tag = "31"
        Me.chkSmConfig_31.Text = "chkSmConfig_31"
        Me.chkSmConfig_31.UseVisualStyleBackColor = True
        '
        'chkSmConfig_32
        '
        Me.chkSmConfig_32.Location = New System.Drawing.Point(672, 1065)
        Me.chkSmConfig_32.Name = "chkSmConfig_32"
        Me.chkSmConfig_32.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_32.TabIndex = 175
        Me.chkSmConfig_32.Tag = "32"
        Me.chkSmConfig_32.Text = "chkSmConfig_32"
        Me.chkSmConfig_32.UseVisualStyleBackColor = True
        '
        'chkSmConfig_33
        '
        Me.chkSmConfig_33.Location = New System.Drawing.Point(12, 1095)
        Me.chkSmConfig_33.Name = "chkSmConfig_33"
        Me.chkSmConfig_33.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_33.TabIndex = 176
        Me.chkSmConfig_33.Tag = "33"
        Me.chkSmConfig_33.Text = "chkSmConfig_33"
        Me.chkSmConfig_33.UseVisualStyleBackColor = True
        '
        'chkSmConfig_34
        '
        Me.chkSmConfig_34.Location = New System.Drawing.Point(342, 1095)
        Me.chkSmConfig_34.Name = "chkSmConfig_34"
        Me.chkSmConfig_34.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_34.TabIndex = 177
        Me.chkSmConfig_34.Tag = "34"
        Me.chkSmConfig_34.Text = "chkSmConfig_34"
        Me.chkSmConfig_34.UseVisualStyleBackColor = True
        '
        'chkSmConfig_35
        '
        Me.chkSmConfig_35.Location = New System.Drawing.Point(672, 1095)
        Me.chkSmConfig_35.Name = "chkSmConfig_35"
        Me.chkSmConfig_35.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_35.TabIndex = 178
        Me.chkSmConfig_35.Tag = "35"
        Me.chkSmConfig_35.Text = "chkSmConfig_35"
        Me.chkSmConfig_35.UseVisualStyleBackColor = True
        '
        'chkSmConfig_36
        '
        Me.chkSmConfig_36.Location = New System.Drawing.Point(12, 1125)
        Me.chkSmConfig_36.Name = "chkSmConfig_36"
        Me.chkSmConfig_36.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_36.TabIndex = 179
        Me.chkSmConfig_36.Tag = "36"
        Me.chkSmConfig_36.Text = "chkSmConfig_36"
        Me.chkSmConfig_36.UseVisualStyleBackColor = True
        '
        'chkSmConfig_37
        '
        Me.chkSmConfig_37.Location = New System.Drawing.Point(342, 1125)
        Me.chkSmConfig_37.Name = "chkSmConfig_37"
        Me.chkSmConfig_37.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_37.TabIndex = 180
        Me.chkSmConfig_37.Tag = "37"
        Me.chkSmConfig_37.Text = "chkSmConfig_37"
        Me.chkSmConfig_37.UseVisualStyleBackColor = True
        '
        'chkSmConfig_38
        '
        Me.chkSmConfig_38.Location = New System.Drawing.Point(672, 1125)
        Me.chkSmConfig_38.Name = "chkSmConfig_38"
        Me.chkSmConfig_38.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_38.TabIndex = 181
        Me.chkSmConfig_38.Tag = "38"
        Me.chkSmConfig_38.Text = "chkSmConfig_38"
        Me.chkSmConfig_38.UseVisualStyleBackColor = True
        '
        'chkSmConfig_39
        '
        Me.chkSmConfig_39.Location = New System.Drawing.Point(12, 1155)
        Me.chkSmConfig_39.Name = "chkSmConfig_39"
        Me.chkSmConfig_39.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_39.TabIndex = 182
        Me.chkSmConfig_39.Tag = "39"
        Me.chkSmConfig_39.Text = "chkSmConfig_39"
        Me.chkSmConfig_39.UseVisualStyleBackColor = True
        '
        'chkSmConfig_40
        '
        Me.chkSmConfig_40.Location = New System.Drawing.Point(342, 1155)
        Me.chkSmConfig_40.Name = "chkSmConfig_40"
        Me.chkSmConfig_40.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_40.TabIndex = 183
        Me.chkSmConfig_40.Tag = "40"
        Me.chkSmConfig_40.Text = "chkSmConfig_40"
        Me.chkSmConfig_40.UseVisualStyleBackColor = True
        '
        'chkSmConfig_41
        '
        Me.chkSmConfig_41.Location = New System.Drawing.Point(672, 1155)
        Me.chkSmConfig_41.Name = "chkSmConfig_41"
        Me.chkSmConfig_41.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_41.TabIndex = 184
        Me.chkSmConfig_41.Tag = "41"
        Me.chkSmConfig_41.Text = "chkSmConfig_41"
        Me.chkSmConfig_41.UseVisualStyleBackColor = True
        '
        'chkSmConfig_42
        '
        Me.chkSmConfig_42.Location = New System.Drawing.Point(12, 1185)
        Me.chkSmConfig_42.Name = "chkSmConfig_42"
        Me.chkSmConfig_42.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_42.TabIndex = 185
        Me.chkSmConfig_42.Tag = "42"
        Me.chkSmConfig_42.Text = "chkSmConfig_42"
        Me.chkSmConfig_42.UseVisualStyleBackColor = True
        '
        'chkSmConfig_43
        '
        Me.chkSmConfig_43.Location = New System.Drawing.Point(342, 1185)
        Me.chkSmConfig_43.Name = "chkSmConfig_43"
        Me.chkSmConfig_43.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_43.TabIndex = 186
        Me.chkSmConfig_43.Tag = "43"
        Me.chkSmConfig_43.Text = "chkSmConfig_43"
        Me.chkSmConfig_43.UseVisualStyleBackColor = True
        '
        'chkSmConfig_44
        '
        Me.chkSmConfig_44.Location = New System.Drawing.Point(672, 1185)
        Me.chkSmConfig_44.Name = "chkSmConfig_44"
        Me.chkSmConfig_44.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_44.TabIndex = 187
        Me.chkSmConfig_44.Tag = "44"
        Me.chkSmConfig_44.Text = "chkSmConfig_44"
        Me.chkSmConfig_44.UseVisualStyleBackColor = True
        '
        'chkSmConfig_45
        '
        Me.chkSmConfig_45.Location = New System.Drawing.Point(12, 1215)
        Me.chkSmConfig_45.Name = "chkSmConfig_45"
        Me.chkSmConfig_45.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_45.TabIndex = 188
        Me.chkSmConfig_45.Tag = "45"
        Me.chkSmConfig_45.Text = "chkSmConfig_45"
        Me.chkSmConfig_45.UseVisualStyleBackColor = True
        '
        'chkSmConfig_46
        '
        Me.chkSmConfig_46.Location = New System.Drawing.Point(342, 1215)
        Me.chkSmConfig_46.Name = "chkSmConfig_46"
        Me.chkSmConfig_46.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_46.TabIndex = 189
        Me.chkSmConfig_46.Tag = "46"
        Me.chkSmConfig_46.Text = "chkSmConfig_46"
        Me.chkSmConfig_46.UseVisualStyleBackColor = True
        '
        'chkSmConfig_47
        '
        Me.chkSmConfig_47.Location = New System.Drawing.Point(672, 1215)
        Me.chkSmConfig_47.Name = "chkSmConfig_47"
        Me.chkSmConfig_47.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_47.TabIndex = 190
        Me.chkSmConfig_47.Tag = "47"
        Me.chkSmConfig_47.Text = "chkSmConfig_47"
        Me.chkSmConfig_47.UseVisualStyleBackColor = True
        '
        'chkSmConfig_48
        '
        Me.chkSmConfig_48.Location = New System.Drawing.Point(12, 1245)
        Me.chkSmConfig_48.Name = "chkSmConfig_48"
        Me.chkSmConfig_48.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_48.TabIndex = 191
        Me.chkSmConfig_48.Tag = "48"
        Me.chkSmConfig_48.Text = "chkSmConfig_48"
        Me.chkSmConfig_48.UseVisualStyleBackColor = True
        '
        'chkSmConfig_49
        '
        Me.chkSmConfig_49.Location = New System.Drawing.Point(342, 1245)
        Me.chkSmConfig_49.Name = "chkSmConfig_49"
        Me.chkSmConfig_49.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_49.TabIndex = 192
        Me.chkSmConfig_49.Tag = "49"
        Me.chkSmConfig_49.Text = "chkSmConfig_49"
        Me.chkSmConfig_49.UseVisualStyleBackColor = True
        '
        'chkSmConfig_50
        '
        Me.chkSmConfig_50.Location = New System.Drawing.Point(672, 1245)
        Me.chkSmConfig_50.Name = "chkSmConfig_50"
        Me.chkSmConfig_50.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_50.TabIndex = 193
        Me.chkSmConfig_50.Tag = "50"
        Me.chkSmConfig_50.Text = "chkSmConfig_50"
        Me.chkSmConfig_50.UseVisualStyleBackColor = True
        '
        'chkSmConfig_51
        '
        Me.chkSmConfig_51.Location = New System.Drawing.Point(12, 1275)
        Me.chkSmConfig_51.Name = "chkSmConfig_51"
        Me.chkSmConfig_51.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_51.TabIndex = 194
        Me.chkSmConfig_51.Tag = "51"
        Me.chkSmConfig_51.Text = "chkSmConfig_51"
        Me.chkSmConfig_51.UseVisualStyleBackColor = True
        '
        'chkSmConfig_52
        '
        Me.chkSmConfig_52.Location = New System.Drawing.Point(342, 1275)
        Me.chkSmConfig_52.Name = "chkSmConfig_52"
        Me.chkSmConfig_52.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_52.TabIndex = 195
        Me.chkSmConfig_52.Tag = "52"
        Me.chkSmConfig_52.Text = "chkSmConfig_52"
        Me.chkSmConfig_52.UseVisualStyleBackColor = True
        '
        'chkSmConfig_53
        '
        Me.chkSmConfig_53.Location = New System.Drawing.Point(672, 1275)
        Me.chkSmConfig_53.Name = "chkSmConfig_53"
        Me.chkSmConfig_53.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_53.TabIndex = 196
        Me.chkSmConfig_53.Tag = "53"
        Me.chkSmConfig_53.Text = "chkSmConfig_53"
        Me.chkSmConfig_53.UseVisualStyleBackColor = True
        '
        'chkSmConfig_54
        '
        Me.chkSmConfig_54.Location = New System.Drawing.Point(12, 1305)
        Me.chkSmConfig_54.Name = "chkSmConfig_54"
        Me.chkSmConfig_54.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_54.TabIndex = 197
        Me.chkSmConfig_54.Tag = "54"
        Me.chkSmConfig_54.Text = "chkSmConfig_54"
        Me.chkSmConfig_54.UseVisualStyleBackColor = True
        '
        'chkSmConfig_55
        '
        Me.chkSmConfig_55.Location = New System.Drawing.Point(342, 1305)
        Me.chkSmConfig_55.Name = "chkSmConfig_55"
        Me.chkSmConfig_55.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_55.TabIndex = 198
        Me.chkSmConfig_55.Tag = "55"
        Me.chkSmConfig_55.Text = "chkSmConfig_55"
        Me.chkSmConfig_55.UseVisualStyleBackColor = True
        '
        'chkSmConfig_56
        '
        Me.chkSmConfig_56.Location = New System.Drawing.Point(672, 1305)
        Me.chkSmConfig_56.Name = "chkSmConfig_56"
        Me.chkSmConfig_56.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_56.TabIndex = 199
        Me.chkSmConfig_56.Tag = "56"
        Me.chkSmConfig_56.Text = "chkSmConfig_56"
        Me.chkSmConfig_56.UseVisualStyleBackColor = True
        '
        'chkSmConfig_57
        '
        Me.chkSmConfig_57.Location = New System.Drawing.Point(12, 1335)
        Me.chkSmConfig_57.Name = "chkSmConfig_57"
        Me.chkSmConfig_57.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_57.TabIndex = 200
        Me.chkSmConfig_57.Tag = "57"
        Me.chkSmConfig_57.Text = "chkSmConfig_57"
        Me.chkSmConfig_57.UseVisualStyleBackColor = True
        '
        'chkSmConfig_58
        '
        Me.chkSmConfig_58.Location = New System.Drawing.Point(342, 1335)
        Me.chkSmConfig_58.Name = "chkSmConfig_58"
        Me.chkSmConfig_58.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_58.TabIndex = 201
        Me.chkSmConfig_58.Tag = "58"
        Me.chkSmConfig_58.Text = "chkSmConfig_58"
        Me.chkSmConfig_58.UseVisualStyleBackColor = True
        '
        'chkSmConfig_59
        '
        Me.chkSmConfig_59.Location = New System.Drawing.Point(672, 1335)
        Me.chkSmConfig_59.Name = "chkSmConfig_59"
        Me.chkSmConfig_59.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_59.TabIndex = 202
        Me.chkSmConfig_59.Tag = "59"
        Me.chkSmConfig_59.Text = "chkSmConfig_59"
        Me.chkSmConfig_59.UseVisualStyleBackColor = True
        '
        'chkSmConfig_60
        '
        Me.chkSmConfig_60.Location = New System.Drawing.Point(12, 1365)
        Me.chkSmConfig_60.Name = "chkSmConfig_60"
        Me.chkSmConfig_60.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_60.TabIndex = 203
        Me.chkSmConfig_60.Tag = "60"
        Me.chkSmConfig_60.Text = "chkSmConfig_60"
        Me.chkSmConfig_60.UseVisualStyleBackColor = True
        '
        'chkSmConfig_61
        '
        Me.chkSmConfig_61.Location = New System.Drawing.Point(342, 1365)
        Me.chkSmConfig_61.Name = "chkSmConfig_61"
        Me.chkSmConfig_61.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_61.TabIndex = 204
        Me.chkSmConfig_61.Tag = "61"
        Me.chkSmConfig_61.Text = "chkSmConfig_61"
        Me.chkSmConfig_61.UseVisualStyleBackColor = True
        '
        'chkSmConfig_62
        '
        Me.chkSmConfig_62.Location = New System.Drawing.Point(672, 1365)
        Me.chkSmConfig_62.Name = "chkSmConfig_62"
        Me.chkSmConfig_62.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_62.TabIndex = 205
        Me.chkSmConfig_62.Tag = "62"
        Me.chkSmConfig_62.Text = "chkSmConfig_62"
        Me.chkSmConfig_62.UseVisualStyleBackColor = True
        '
        'chkSmConfig_63
        '
        Me.chkSmConfig_63.Location = New System.Drawing.Point(12, 1395)
        Me.chkSmConfig_63.Name = "chkSmConfig_63"
        Me.chkSmConfig_63.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_63.TabIndex = 206
        Me.chkSmConfig_63.Tag = "63"
        Me.chkSmConfig_63.Text = "chkSmConfig_63"
        Me.chkSmConfig_63.UseVisualStyleBackColor = True
        '
        'chkSmConfig_64
        '
        Me.chkSmConfig_64.Location = New System.Drawing.Point(342, 1395)
        Me.chkSmConfig_64.Name = "chkSmConfig_64"
        Me.chkSmConfig_64.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_64.TabIndex = 207
        Me.chkSmConfig_64.Tag = "64"
        Me.chkSmConfig_64.Text = "chkSmConfig_64"
        Me.chkSmConfig_64.UseVisualStyleBackColor = True
        '
        'chkSmConfig_65
        '
        Me.chkSmConfig_65.Location = New System.Drawing.Point(672, 1395)
        Me.chkSmConfig_65.Name = "chkSmConfig_65"
        Me.chkSmConfig_65.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_65.TabIndex = 208
        Me.chkSmConfig_65.Tag = "65"
        Me.chkSmConfig_65.Text = "chkSmConfig_65"
        Me.chkSmConfig_65.UseVisualStyleBackColor = True
        '
        'chkSmConfig_66
        '
        Me.chkSmConfig_66.Location = New System.Drawing.Point(12, 1425)
        Me.chkSmConfig_66.Name = "chkSmConfig_66"
        Me.chkSmConfig_66.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_66.TabIndex = 209
        Me.chkSmConfig_66.Tag = "66"
        Me.chkSmConfig_66.Text = "chkSmConfig_66"
        Me.chkSmConfig_66.UseVisualStyleBackColor = True
        '
        'chkSmConfig_67
        '
        Me.chkSmConfig_67.Location = New System.Drawing.Point(342, 1425)
        Me.chkSmConfig_67.Name = "chkSmConfig_67"
        Me.chkSmConfig_67.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_67.TabIndex = 210
        Me.chkSmConfig_67.Tag = "67"
        Me.chkSmConfig_67.Text = "chkSmConfig_67"
        Me.chkSmConfig_67.UseVisualStyleBackColor = True
        '
        'chkSmConfig_68
        '
        Me.chkSmConfig_68.Location = New System.Drawing.Point(672, 1425)
        Me.chkSmConfig_68.Name = "chkSmConfig_68"
        Me.chkSmConfig_68.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_68.TabIndex = 211
        Me.chkSmConfig_68.Tag = "68"
        Me.chkSmConfig_68.Text = "chkSmConfig_68"
        Me.chkSmConfig_68.UseVisualStyleBackColor = True
        '
        'chkSmConfig_69
        '
        Me.chkSmConfig_69.Location = New System.Drawing.Point(12, 1455)
        Me.chkSmConfig_69.Name = "chkSmConfig_69"
        Me.chkSmConfig_69.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_69.TabIndex = 212
        Me.chkSmConfig_69.Tag = "69"
        Me.chkSmConfig_69.Text = "chkSmConfig_69"
        Me.chkSmConfig_69.UseVisualStyleBackColor = True
        '
        'chkSmConfig_70
        '
        Me.chkSmConfig_70.Location = New System.Drawing.Point(342, 1455)
        Me.chkSmConfig_70.Name = "chkSmConfig_70"
        Me.chkSmConfig_70.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_70.TabIndex = 213
        Me.chkSmConfig_70.Tag = "70"
        Me.chkSmConfig_70.Text = "chkSmConfig_70"
        Me.chkSmConfig_70.UseVisualStyleBackColor = True
        '
        'chkSmConfig_71
        '
        Me.chkSmConfig_71.Location = New System.Drawing.Point(672, 1455)
        Me.chkSmConfig_71.Name = "chkSmConfig_71"
        Me.chkSmConfig_71.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_71.TabIndex = 214
        Me.chkSmConfig_71.Tag = "71"
        Me.chkSmConfig_71.Text = "chkSmConfig_71"
        Me.chkSmConfig_71.UseVisualStyleBackColor = True
        '
        'chkSmConfig_72
        '
        Me.chkSmConfig_72.Location = New System.Drawing.Point(12, 1485)
        Me.chkSmConfig_72.Name = "chkSmConfig_72"
        Me.chkSmConfig_72.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_72.TabIndex = 215
        Me.chkSmConfig_72.Tag = "72"
        Me.chkSmConfig_72.Text = "chkSmConfig_72"
        Me.chkSmConfig_72.UseVisualStyleBackColor = True
        '
        'chkSmConfig_73
        '
        Me.chkSmConfig_73.Location = New System.Drawing.Point(342, 1485)
        Me.chkSmConfig_73.Name = "chkSmConfig_73"
        Me.chkSmConfig_73.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_73.TabIndex = 216
        Me.chkSmConfig_73.Tag = "73"
        Me.chkSmConfig_73.Text = "chkSmConfig_73"
        Me.chkSmConfig_73.UseVisualStyleBackColor = True
        '
        'chkSmConfig_74
        '
        Me.chkSmConfig_74.Location = New System.Drawing.Point(672, 1485)
        Me.chkSmConfig_74.Name = "chkSmConfig_74"
        Me.chkSmConfig_74.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_74.TabIndex = 217
        Me.chkSmConfig_74.Tag = "74"
        Me.chkSmConfig_74.Text = "chkSmConfig_74"
        Me.chkSmConfig_74.UseVisualStyleBackColor = True
        '
        'chkSmConfig_75
        '
        Me.chkSmConfig_75.Location = New System.Drawing.Point(12, 1515)
        Me.chkSmConfig_75.Name = "chkSmConfig_75"
        Me.chkSmConfig_75.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_75.TabIndex = 218
        Me.chkSmConfig_75.Tag = "75"
        Me.chkSmConfig_75.Text = "chkSmConfig_75"
        Me.chkSmConfig_75.UseVisualStyleBackColor = True
        '
        'chkSmConfig_76
        '
        Me.chkSmConfig_76.Location = New System.Drawing.Point(342, 1515)
        Me.chkSmConfig_76.Name = "chkSmConfig_76"
        Me.chkSmConfig_76.Size = New System.Drawing.Size(310, 20)
        Me.chkSmConfig_76.TabIndex = 219
        Me.chkSmConfig_76.Tag = "76"
        Me.chkSmConfig_76.Text = "chkSmConfig_76"
        Me.chkSmConfig_76.UseVisualStyleBackColor = True
        '
        'ttSmConfig_0
        '
        Me.ttSmConfig_0.Tag = "0"
        '
        'frmSmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1004, 720)
        Me.Controls.Add(Me.chkSmConfig_76)
        Me.Controls.Add(Me.chkSmConfig_75)
        Me.Controls.Add(Me.chkSmConfig_74)
        Me.Controls.Add(Me.chkSmConfig_73)
        Me.Controls.Add(Me.chkSmConfig_72)
        Me.Controls.Add(Me.chkSmConfig_71)
        Me.Controls.Add(Me.chkSmConfig_70)
        Me.Controls.Add(Me.chkSmConfig_69)
        Me.Controls.Add(Me.chkSmConfig_68)
        Me.Controls.Add(Me.chkSmConfig_67)
        Me.Controls.Add(Me.chkSmConfig_66)
        Me.Controls.Add(Me.chkSmConfig_65)
        Me.Controls.Add(Me.chkSmConfig_64)
        Me.Controls.Add(Me.chkSmConfig_63)
        Me.Controls.Add(Me.chkSmConfig_62)
        Me.Controls.Add(Me.chkSmConfig_61)
        Me.Controls.Add(Me.chkSmConfig_60)
        Me.Controls.Add(Me.chkSmConfig_59)
        Me.Controls.Add(Me.chkSmConfig_58)
        Me.Controls.Add(Me.chkSmConfig_57)
        Me.Controls.Add(Me.chkSmConfig_56)
        Me.Controls.Add(Me.chkSmConfig_55)
        Me.Controls.Add(Me.chkSmConfig_54)
        Me.Controls.Add(Me.chkSmConfig_53)
        Me.Controls.Add(Me.chkSmConfig_52)
        Me.Controls.Add(Me.chkSmConfig_51)
        Me.Controls.Add(Me.chkSmConfig_50)
        Me.Controls.Add(Me.chkSmConfig_49)
        Me.Controls.Add(Me.chkSmConfig_48)
        Me.Controls.Add(Me.chkSmConfig_47)
        Me.Controls.Add(Me.chkSmConfig_46)
        Me.Controls.Add(Me.chkSmConfig_45)
        Me.Controls.Add(Me.chkSmConfig_44)
        Me.Controls.Add(Me.chkSmConfig_43)
        Me.Controls.Add(Me.chkSmConfig_42)
        Me.Controls.Add(Me.chkSmConfig_41)
        Me.Controls.Add(Me.chkSmConfig_40)
        Me.Controls.Add(Me.chkSmConfig_39)
        Me.Controls.Add(Me.chkSmConfig_38)
        Me.Controls.Add(Me.chkSmConfig_37)
        Me.Controls.Add(Me.chkSmConfig_36)
        Me.Controls.Add(Me.chkSmConfig_35)
        Me.Controls.Add(Me.chkSmConfig_34)
        Me.Controls.Add(Me.chkSmConfig_33)
        Me.Controls.Add(Me.chkSmConfig_32)
        Me.Controls.Add(Me.chkSmConfig_31)
        Me.Controls.Add(Me.chkSmConfig_30)
        Me.Controls.Add(Me.chkSmConfig_29)
        Me.Controls.Add(Me.chkSmConfig_28)
        Me.Controls.Add(Me.chkSmConfig_27)
        Me.Controls.Add(Me.chkSmConfig_26)
        Me.Controls.Add(Me.chkSmConfig_25)
        Me.Controls.Add(Me.chkSmConfig_24)
        Me.Controls.Add(Me.chkSmConfig_23)
        Me.Controls.Add(Me.chkSmConfig_22)
        Me.Controls.Add(Me.chkSmConfig_21)
        Me.Controls.Add(Me.chkSmConfig_20)
        Me.Controls.Add(Me.chkSmConfig_19)
        Me.Controls.Add(Me.chkSmConfig_18)
        Me.Controls.Add(Me.chkSmConfig_17)
        Me.Controls.Add(Me.chkSmConfig_16)
        Me.Controls.Add(Me.chkSmConfig_15)
        Me.Controls.Add(Me.chkSmConfig_14)
        Me.Controls.Add(Me.chkSmConfig_13)
        Me.Controls.Add(Me.chkSmConfig_12)
        Me.Controls.Add(Me.chkSmConfig_11)
        Me.Controls.Add(Me.chkSmConfig_10)
        Me.Controls.Add(Me.chkSmConfig_9)
        Me.Controls.Add(Me.chkSmConfig_8)
        Me.Controls.Add(Me.chkSmConfig_7)
        Me.Controls.Add(Me.chkSmConfig_6)
        Me.Controls.Add(Me.chkSmConfig_5)
        Me.Controls.Add(Me.chkSmConfig_4)
        Me.Controls.Add(Me.chkSmConfig_3)
        Me.Controls.Add(Me.chkSmConfig_2)
        Me.Controls.Add(Me.chkSmConfig_1)
        Me.Controls.Add(Me.chkSmConfig_0)
        Me.Controls.Add(Me.lblSmConfig_Rent_1)
        Me.Controls.Add(Me.cboSmConfig_Rent_0)
        Me.Controls.Add(Me.lblSmConfig_Rent_0)
        Me.Controls.Add(Me.cboSmConfig_69)
        Me.Controls.Add(Me.lblSmConfig_69)
        Me.Controls.Add(Me.cboSmConfig_68)
        Me.Controls.Add(Me.lblSmConfig_68)
        Me.Controls.Add(Me.cboSmConfig_67)
        Me.Controls.Add(Me.lblSmConfig_67)
        Me.Controls.Add(Me.cboSmConfig_66)
        Me.Controls.Add(Me.lblSmConfig_66)
        Me.Controls.Add(Me.cboSmConfig_65)
        Me.Controls.Add(Me.lblSmConfig_65)
        Me.Controls.Add(Me.cboSmConfig_64)
        Me.Controls.Add(Me.lblSmConfig_64)
        Me.Controls.Add(Me.cboSmConfig_63)
        Me.Controls.Add(Me.lblSmConfig_63)
        Me.Controls.Add(Me.cboSmConfig_62)
        Me.Controls.Add(Me.lblSmConfig_62)
        Me.Controls.Add(Me.cboSmConfig_61)
        Me.Controls.Add(Me.lblSmConfig_61)
        Me.Controls.Add(Me.cboSmConfig_60)
        Me.Controls.Add(Me.lblSmConfig_60)
        Me.Controls.Add(Me.cboSmConfig_59)
        Me.Controls.Add(Me.lblSmConfig_59)
        Me.Controls.Add(Me.cboSmConfig_58)
        Me.Controls.Add(Me.lblSmConfig_58)
        Me.Controls.Add(Me.cboSmConfig_57)
        Me.Controls.Add(Me.lblSmConfig_57)
        Me.Controls.Add(Me.cboSmConfig_56)
        Me.Controls.Add(Me.lblSmConfig_56)
        Me.Controls.Add(Me.cboSmConfig_55)
        Me.Controls.Add(Me.lblSmConfig_55)
        Me.Controls.Add(Me.cboSmConfig_54)
        Me.Controls.Add(Me.lblSmConfig_54)
        Me.Controls.Add(Me.cboSmConfig_53)
        Me.Controls.Add(Me.lblSmConfig_53)
        Me.Controls.Add(Me.cboSmConfig_52)
        Me.Controls.Add(Me.lblSmConfig_52)
        Me.Controls.Add(Me.cboSmConfig_51)
        Me.Controls.Add(Me.lblSmConfig_51)
        Me.Controls.Add(Me.cboSmConfig_50)
        Me.Controls.Add(Me.lblSmConfig_50)
        Me.Controls.Add(Me.cboSmConfig_49)
        Me.Controls.Add(Me.lblSmConfig_49)
        Me.Controls.Add(Me.cboSmConfig_48)
        Me.Controls.Add(Me.lblSmConfig_48)
        Me.Controls.Add(Me.cboSmConfig_47)
        Me.Controls.Add(Me.lblSmConfig_47)
        Me.Controls.Add(Me.cboSmConfig_46)
        Me.Controls.Add(Me.lblSmConfig_46)
        Me.Controls.Add(Me.cboSmConfig_45)
        Me.Controls.Add(Me.lblSmConfig_45)
        Me.Controls.Add(Me.cboSmConfig_44)
        Me.Controls.Add(Me.lblSmConfig_44)
        Me.Controls.Add(Me.cboSmConfig_43)
        Me.Controls.Add(Me.lblSmConfig_43)
        Me.Controls.Add(Me.cboSmConfig_42)
        Me.Controls.Add(Me.lblSmConfig_42)
        Me.Controls.Add(Me.cboSmConfig_41)
        Me.Controls.Add(Me.lblSmConfig_41)
        Me.Controls.Add(Me.cboSmConfig_40)
        Me.Controls.Add(Me.lblSmConfig_40)
        Me.Controls.Add(Me.cboSmConfig_39)
        Me.Controls.Add(Me.lblSmConfig_39)
        Me.Controls.Add(Me.cboSmConfig_38)
        Me.Controls.Add(Me.lblSmConfig_38)
        Me.Controls.Add(Me.cboSmConfig_37)
        Me.Controls.Add(Me.lblSmConfig_37)
        Me.Controls.Add(Me.cboSmConfig_36)
        Me.Controls.Add(Me.lblSmConfig_36)
        Me.Controls.Add(Me.cboSmConfig_35)
        Me.Controls.Add(Me.lblSmConfig_35)
        Me.Controls.Add(Me.cboSmConfig_34)
        Me.Controls.Add(Me.lblSmConfig_34)
        Me.Controls.Add(Me.cboSmConfig_33)
        Me.Controls.Add(Me.lblSmConfig_33)
        Me.Controls.Add(Me.cboSmConfig_32)
        Me.Controls.Add(Me.lblSmConfig_32)
        Me.Controls.Add(Me.cboSmConfig_31)
        Me.Controls.Add(Me.lblSmConfig_31)
        Me.Controls.Add(Me.cboSmConfig_30)
        Me.Controls.Add(Me.lblSmConfig_30)
        Me.Controls.Add(Me.cboSmConfig_29)
        Me.Controls.Add(Me.lblSmConfig_29)
        Me.Controls.Add(Me.cboSmConfig_28)
        Me.Controls.Add(Me.lblSmConfig_28)
        Me.Controls.Add(Me.cboSmConfig_27)
        Me.Controls.Add(Me.lblSmConfig_27)
        Me.Controls.Add(Me.cboSmConfig_26)
        Me.Controls.Add(Me.lblSmConfig_26)
        Me.Controls.Add(Me.cboSmConfig_25)
        Me.Controls.Add(Me.lblSmConfig_25)
        Me.Controls.Add(Me.cboSmConfig_24)
        Me.Controls.Add(Me.lblSmConfig_24)
        Me.Controls.Add(Me.cboSmConfig_23)
        Me.Controls.Add(Me.lblSmConfig_23)
        Me.Controls.Add(Me.cboSmConfig_22)
        Me.Controls.Add(Me.lblSmConfig_22)
        Me.Controls.Add(Me.cboSmConfig_21)
        Me.Controls.Add(Me.lblSmConfig_21)
        Me.Controls.Add(Me.cboSmConfig_20)
        Me.Controls.Add(Me.lblSmConfig_20)
        Me.Controls.Add(Me.cboSmConfig_19)
        Me.Controls.Add(Me.lblSmConfig_19)
        Me.Controls.Add(Me.cboSmConfig_18)
        Me.Controls.Add(Me.lblSmConfig_18)
        Me.Controls.Add(Me.cboSmConfig_17)
        Me.Controls.Add(Me.lblSmConfig_17)
        Me.Controls.Add(Me.cboSmConfig_16)
        Me.Controls.Add(Me.lblSmConfig_16)
        Me.Controls.Add(Me.cboSmConfig_15)
        Me.Controls.Add(Me.lblSmConfig_15)
        Me.Controls.Add(Me.cboSmConfig_14)
        Me.Controls.Add(Me.lblSmConfig_14)
        Me.Controls.Add(Me.cboSmConfig_13)
        Me.Controls.Add(Me.lblSmConfig_13)
        Me.Controls.Add(Me.cboSmConfig_12)
        Me.Controls.Add(Me.lblSmConfig_12)
        Me.Controls.Add(Me.cboSmConfig_11)
        Me.Controls.Add(Me.lblSmConfig_11)
        Me.Controls.Add(Me.cboSmConfig_10)
        Me.Controls.Add(Me.lblSmConfig_10)
        Me.Controls.Add(Me.cboSmConfig_9)
        Me.Controls.Add(Me.lblSmConfig_9)
        Me.Controls.Add(Me.cboSmConfig_8)
        Me.Controls.Add(Me.lblSmConfig_8)
        Me.Controls.Add(Me.cboSmConfig_7)
        Me.Controls.Add(Me.lblSmConfig_7)
        Me.Controls.Add(Me.cboSmConfig_6)
        Me.Controls.Add(Me.lblSmConfig_6)
        Me.Controls.Add(Me.cboSmConfig_5)
        Me.Controls.Add(Me.lblSmConfig_5)
        Me.Controls.Add(Me.cboSmConfig_4)
        Me.Controls.Add(Me.lblSmConfig_4)
        Me.Controls.Add(Me.cboSmConfig_3)
        Me.Controls.Add(Me.lblSmConfig_3)
        Me.Controls.Add(Me.cboSmConfig_2)
        Me.Controls.Add(Me.lblSmConfig_2)
        Me.Controls.Add(Me.cboSmConfig_1)
        Me.Controls.Add(Me.lblSmConfig_1)
        Me.Controls.Add(Me.cboSmConfig_0)
        Me.Controls.Add(Me.lblSmConfig_0)
        Me.Name = "frmSmConfig"
        Me.Text = "frmSmConfig"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSmConfig_0 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_1 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_2 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_3 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_4 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_5 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_6 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_7 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_8 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_8 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_9 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_9 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_10 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_10 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_11 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_11 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_12 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_12 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_13 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_13 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_14 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_14 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_15 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_15 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_16 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_16 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_17 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_17 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_18 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_18 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_19 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_19 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_20 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_20 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_21 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_21 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_22 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_22 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_23 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_23 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_24 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_24 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_25 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_25 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_26 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_26 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_27 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_27 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_28 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_28 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_29 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_29 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_30 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_30 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_31 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_31 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_32 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_32 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_33 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_33 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_34 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_34 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_35 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_35 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_36 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_36 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_37 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_37 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_38 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_38 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_39 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_39 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_40 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_40 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_41 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_41 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_42 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_42 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_43 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_43 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_44 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_44 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_45 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_45 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_46 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_46 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_47 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_47 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_48 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_48 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_49 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_49 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_50 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_50 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_51 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_51 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_52 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_52 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_53 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_53 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_54 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_54 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_55 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_55 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_56 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_56 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_57 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_57 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_58 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_58 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_59 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_59 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_60 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_60 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_61 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_61 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_62 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_62 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_63 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_63 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_64 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_64 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_65 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_65 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_66 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_66 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_67 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_67 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_68 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_68 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_69 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_69 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_Rent_0 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_Rent_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_Rent_1 As System.Windows.Forms.Label
    Friend WithEvents chkSmConfig_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_13 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_14 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_15 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_16 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_17 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_18 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_19 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_20 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_21 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_22 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_23 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_24 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_25 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_26 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_27 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_28 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_29 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_30 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_31 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_32 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_33 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_34 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_35 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_36 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_37 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_38 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_39 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_40 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_41 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_42 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_43 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_44 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_45 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_46 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_47 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_48 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_49 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_50 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_51 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_52 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_53 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_54 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_55 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_56 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_57 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_58 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_59 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_60 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_61 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_62 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_63 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_64 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_65 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_66 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_67 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_68 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_69 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_70 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_71 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_72 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_73 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_74 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_75 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmConfig_76 As System.Windows.Forms.CheckBox
    Friend WithEvents ttSmConfig_0 As System.Windows.Forms.ToolTip
End Class
