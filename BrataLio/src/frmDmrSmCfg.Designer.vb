<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrSmCfg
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
        Me.lblDmrSmCfg_0 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_0 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_1 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_1 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_2 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_2 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_3 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_3 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_4 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_4 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_5 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_5 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_6 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_6 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_7 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_7 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_8 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_8 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_9 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_9 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_10 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_10 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_11 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_11 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_12 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_12 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_13 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_13 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_14 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_14 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_15 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_15 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_16 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_16 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_17 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_17 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_18 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_18 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_19 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_19 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_20 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_20 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_21 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_21 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_22 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_22 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_23 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_23 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_24 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_24 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_25 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_25 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_26 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_26 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_27 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_27 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_28 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_28 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_29 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_29 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_30 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_30 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_31 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_31 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_32 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_32 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_33 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_33 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_34 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_34 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_35 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_35 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_36 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_36 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_37 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_37 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_38 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_38 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_39 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_39 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_40 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_40 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_41 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_41 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_42 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_42 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_43 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_43 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_44 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_44 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_45 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_45 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_46 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_46 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_47 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_47 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_48 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_48 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_49 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_49 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_50 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_50 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_51 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_51 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_52 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_52 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_53 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_53 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_54 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_54 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_55 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_55 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_56 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_56 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_57 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_57 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_58 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_58 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_59 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_59 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_60 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_60 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_61 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_61 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_62 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_62 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_63 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_63 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_64 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_64 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_65 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_65 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_66 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_66 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_67 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_67 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_68 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_68 = New System.Windows.Forms.ComboBox()
        Me.lblDmrSmCfg_69 = New System.Windows.Forms.Label()
        Me.cboDmrSmCfg_69 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_Rent_0 = New System.Windows.Forms.Label()
        Me.cboSmConfig_Rent_0 = New System.Windows.Forms.ComboBox()
        Me.lblSmConfig_Rent_1 = New System.Windows.Forms.Label()
        Me.chkDmrSmCfg_0 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_1 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_2 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_3 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_4 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_5 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_6 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_7 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_8 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_9 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_10 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_11 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_12 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_13 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_14 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_15 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_16 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_17 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_18 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_19 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_20 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_21 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_22 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_23 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_24 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_25 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_26 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_27 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_28 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_29 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_30 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_31 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_32 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_33 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_34 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_35 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_36 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_37 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_38 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_39 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_40 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_41 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_42 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_43 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_44 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_45 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_46 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_47 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_48 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_49 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_50 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_51 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_52 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_53 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_54 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_55 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_56 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_57 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_58 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_59 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_60 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_61 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_62 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_63 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_64 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_65 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_66 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_67 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_68 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_69 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_70 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_71 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_72 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_73 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_74 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_75 = New System.Windows.Forms.CheckBox()
        Me.chkDmrSmCfg_76 = New System.Windows.Forms.CheckBox()
        Me.ttDmrSmCfg_0 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblDmrSmCfg_0
        '
        Me.lblDmrSmCfg_0.Location = New System.Drawing.Point(12, 15)
        Me.lblDmrSmCfg_0.Name = "lblDmrSmCfg_0"
        Me.lblDmrSmCfg_0.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_0.TabIndex = 0
        Me.lblDmrSmCfg_0.Tag = "0"
        Me.lblDmrSmCfg_0.Text = "lblDmrSmCfg_0"
        '
        'cboDmrSmCfg_0
        '
        Me.cboDmrSmCfg_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_0.FormattingEnabled = True
        Me.cboDmrSmCfg_0.Location = New System.Drawing.Point(168, 12)
        Me.cboDmrSmCfg_0.Name = "cboDmrSmCfg_0"
        Me.cboDmrSmCfg_0.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_0.TabIndex = 1
        Me.cboDmrSmCfg_0.Tag = "0"
        '
        'lblDmrSmCfg_1
        '
        Me.lblDmrSmCfg_1.Location = New System.Drawing.Point(342, 15)
        Me.lblDmrSmCfg_1.Name = "lblDmrSmCfg_1"
        Me.lblDmrSmCfg_1.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_1.TabIndex = 2
        Me.lblDmrSmCfg_1.Tag = "1"
        Me.lblDmrSmCfg_1.Text = "lblDmrSmCfg_1"
        '
        'cboDmrSmCfg_1
        '
        Me.cboDmrSmCfg_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_1.FormattingEnabled = True
        Me.cboDmrSmCfg_1.Location = New System.Drawing.Point(498, 12)
        Me.cboDmrSmCfg_1.Name = "cboDmrSmCfg_1"
        Me.cboDmrSmCfg_1.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_1.TabIndex = 3
        Me.cboDmrSmCfg_1.Tag = "1"
        '
        'lblDmrSmCfg_2
        '
        Me.lblDmrSmCfg_2.Location = New System.Drawing.Point(672, 15)
        Me.lblDmrSmCfg_2.Name = "lblDmrSmCfg_2"
        Me.lblDmrSmCfg_2.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_2.TabIndex = 4
        Me.lblDmrSmCfg_2.Tag = "2"
        Me.lblDmrSmCfg_2.Text = "lblDmrSmCfg_2"
        '
        'cboDmrSmCfg_2
        '
        Me.cboDmrSmCfg_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_2.FormattingEnabled = True
        Me.cboDmrSmCfg_2.Location = New System.Drawing.Point(828, 12)
        Me.cboDmrSmCfg_2.Name = "cboDmrSmCfg_2"
        Me.cboDmrSmCfg_2.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_2.TabIndex = 5
        Me.cboDmrSmCfg_2.Tag = "2"
        '
        'lblDmrSmCfg_3
        '
        Me.lblDmrSmCfg_3.Location = New System.Drawing.Point(12, 45)
        Me.lblDmrSmCfg_3.Name = "lblDmrSmCfg_3"
        Me.lblDmrSmCfg_3.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_3.TabIndex = 6
        Me.lblDmrSmCfg_3.Tag = "3"
        Me.lblDmrSmCfg_3.Text = "lblDmrSmCfg_3"
        '
        'cboDmrSmCfg_3
        '
        Me.cboDmrSmCfg_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_3.FormattingEnabled = True
        Me.cboDmrSmCfg_3.Location = New System.Drawing.Point(168, 42)
        Me.cboDmrSmCfg_3.Name = "cboDmrSmCfg_3"
        Me.cboDmrSmCfg_3.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_3.TabIndex = 7
        Me.cboDmrSmCfg_3.Tag = "3"
        '
        'lblDmrSmCfg_4
        '
        Me.lblDmrSmCfg_4.Location = New System.Drawing.Point(342, 45)
        Me.lblDmrSmCfg_4.Name = "lblDmrSmCfg_4"
        Me.lblDmrSmCfg_4.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_4.TabIndex = 8
        Me.lblDmrSmCfg_4.Tag = "4"
        Me.lblDmrSmCfg_4.Text = "lblDmrSmCfg_4"
        '
        'cboDmrSmCfg_4
        '
        Me.cboDmrSmCfg_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_4.FormattingEnabled = True
        Me.cboDmrSmCfg_4.Location = New System.Drawing.Point(498, 42)
        Me.cboDmrSmCfg_4.Name = "cboDmrSmCfg_4"
        Me.cboDmrSmCfg_4.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_4.TabIndex = 9
        Me.cboDmrSmCfg_4.Tag = "4"
        '
        'lblDmrSmCfg_5
        '
        Me.lblDmrSmCfg_5.Location = New System.Drawing.Point(672, 45)
        Me.lblDmrSmCfg_5.Name = "lblDmrSmCfg_5"
        Me.lblDmrSmCfg_5.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_5.TabIndex = 10
        Me.lblDmrSmCfg_5.Tag = "5"
        Me.lblDmrSmCfg_5.Text = "lblDmrSmCfg_5"
        '
        'cboDmrSmCfg_5
        '
        Me.cboDmrSmCfg_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboDmrSmCfg_5.FormattingEnabled = True
        Me.cboDmrSmCfg_5.Location = New System.Drawing.Point(828, 42)
        Me.cboDmrSmCfg_5.Name = "cboDmrSmCfg_5"
        Me.cboDmrSmCfg_5.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_5.TabIndex = 11
        Me.cboDmrSmCfg_5.Tag = "5"
        '
        'lblDmrSmCfg_6
        '
        Me.lblDmrSmCfg_6.Location = New System.Drawing.Point(12, 75)
        Me.lblDmrSmCfg_6.Name = "lblDmrSmCfg_6"
        Me.lblDmrSmCfg_6.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_6.TabIndex = 12
        Me.lblDmrSmCfg_6.Tag = "6"
        Me.lblDmrSmCfg_6.Text = "lblDmrSmCfg_6"
        '
        'cboDmrSmCfg_6
        '
        Me.cboDmrSmCfg_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_6.FormattingEnabled = True
        Me.cboDmrSmCfg_6.Location = New System.Drawing.Point(168, 72)
        Me.cboDmrSmCfg_6.Name = "cboDmrSmCfg_6"
        Me.cboDmrSmCfg_6.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_6.TabIndex = 13
        Me.cboDmrSmCfg_6.Tag = "6"
        '
        'lblDmrSmCfg_7
        '
        Me.lblDmrSmCfg_7.Location = New System.Drawing.Point(342, 75)
        Me.lblDmrSmCfg_7.Name = "lblDmrSmCfg_7"
        Me.lblDmrSmCfg_7.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_7.TabIndex = 14
        Me.lblDmrSmCfg_7.Tag = "7"
        Me.lblDmrSmCfg_7.Text = "lblDmrSmCfg_7"
        '
        'cboDmrSmCfg_7
        '
        Me.cboDmrSmCfg_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_7.FormattingEnabled = True
        Me.cboDmrSmCfg_7.Location = New System.Drawing.Point(498, 72)
        Me.cboDmrSmCfg_7.Name = "cboDmrSmCfg_7"
        Me.cboDmrSmCfg_7.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_7.TabIndex = 15
        Me.cboDmrSmCfg_7.Tag = "7"
        '
        'lblDmrSmCfg_8
        '
        Me.lblDmrSmCfg_8.Location = New System.Drawing.Point(672, 75)
        Me.lblDmrSmCfg_8.Name = "lblDmrSmCfg_8"
        Me.lblDmrSmCfg_8.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_8.TabIndex = 16
        Me.lblDmrSmCfg_8.Tag = "8"
        Me.lblDmrSmCfg_8.Text = "lblDmrSmCfg_8"
        '
        'cboDmrSmCfg_8
        '
        Me.cboDmrSmCfg_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_8.FormattingEnabled = True
        Me.cboDmrSmCfg_8.Location = New System.Drawing.Point(828, 72)
        Me.cboDmrSmCfg_8.Name = "cboDmrSmCfg_8"
        Me.cboDmrSmCfg_8.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_8.TabIndex = 17
        Me.cboDmrSmCfg_8.Tag = "8"
        '
        'lblDmrSmCfg_9
        '
        Me.lblDmrSmCfg_9.Location = New System.Drawing.Point(12, 105)
        Me.lblDmrSmCfg_9.Name = "lblDmrSmCfg_9"
        Me.lblDmrSmCfg_9.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_9.TabIndex = 18
        Me.lblDmrSmCfg_9.Tag = "9"
        Me.lblDmrSmCfg_9.Text = "lblDmrSmCfg_9"
        '
        'cboDmrSmCfg_9
        '
        Me.cboDmrSmCfg_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_9.FormattingEnabled = True
        Me.cboDmrSmCfg_9.Location = New System.Drawing.Point(168, 102)
        Me.cboDmrSmCfg_9.Name = "cboDmrSmCfg_9"
        Me.cboDmrSmCfg_9.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_9.TabIndex = 19
        Me.cboDmrSmCfg_9.Tag = "9"
        '
        'lblDmrSmCfg_10
        '
        Me.lblDmrSmCfg_10.Location = New System.Drawing.Point(342, 105)
        Me.lblDmrSmCfg_10.Name = "lblDmrSmCfg_10"
        Me.lblDmrSmCfg_10.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_10.TabIndex = 20
        Me.lblDmrSmCfg_10.Tag = "10"
        Me.lblDmrSmCfg_10.Text = "lblDmrSmCfg_10"
        '
        'cboDmrSmCfg_10
        '
        Me.cboDmrSmCfg_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_10.FormattingEnabled = True
        Me.cboDmrSmCfg_10.Location = New System.Drawing.Point(498, 102)
        Me.cboDmrSmCfg_10.Name = "cboDmrSmCfg_10"
        Me.cboDmrSmCfg_10.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_10.TabIndex = 21
        Me.cboDmrSmCfg_10.Tag = "10"
        '
        'lblDmrSmCfg_11
        '
        Me.lblDmrSmCfg_11.Location = New System.Drawing.Point(672, 105)
        Me.lblDmrSmCfg_11.Name = "lblDmrSmCfg_11"
        Me.lblDmrSmCfg_11.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_11.TabIndex = 22
        Me.lblDmrSmCfg_11.Tag = "11"
        Me.lblDmrSmCfg_11.Text = "lblDmrSmCfg_11"
        '
        'cboDmrSmCfg_11
        '
        Me.cboDmrSmCfg_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_11.FormattingEnabled = True
        Me.cboDmrSmCfg_11.Location = New System.Drawing.Point(828, 102)
        Me.cboDmrSmCfg_11.Name = "cboDmrSmCfg_11"
        Me.cboDmrSmCfg_11.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_11.TabIndex = 23
        Me.cboDmrSmCfg_11.Tag = "11"
        '
        'lblDmrSmCfg_12
        '
        Me.lblDmrSmCfg_12.Location = New System.Drawing.Point(12, 135)
        Me.lblDmrSmCfg_12.Name = "lblDmrSmCfg_12"
        Me.lblDmrSmCfg_12.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_12.TabIndex = 24
        Me.lblDmrSmCfg_12.Tag = "12"
        Me.lblDmrSmCfg_12.Text = "lblDmrSmCfg_12"
        '
        'cboDmrSmCfg_12
        '
        Me.cboDmrSmCfg_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_12.FormattingEnabled = True
        Me.cboDmrSmCfg_12.Location = New System.Drawing.Point(168, 132)
        Me.cboDmrSmCfg_12.Name = "cboDmrSmCfg_12"
        Me.cboDmrSmCfg_12.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_12.TabIndex = 25
        Me.cboDmrSmCfg_12.Tag = "12"
        '
        'lblDmrSmCfg_13
        '
        Me.lblDmrSmCfg_13.Location = New System.Drawing.Point(342, 135)
        Me.lblDmrSmCfg_13.Name = "lblDmrSmCfg_13"
        Me.lblDmrSmCfg_13.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_13.TabIndex = 26
        Me.lblDmrSmCfg_13.Tag = "13"
        Me.lblDmrSmCfg_13.Text = "lblDmrSmCfg_13"
        '
        'cboDmrSmCfg_13
        '
        Me.cboDmrSmCfg_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_13.FormattingEnabled = True
        Me.cboDmrSmCfg_13.Location = New System.Drawing.Point(498, 132)
        Me.cboDmrSmCfg_13.Name = "cboDmrSmCfg_13"
        Me.cboDmrSmCfg_13.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_13.TabIndex = 27
        Me.cboDmrSmCfg_13.Tag = "13"
        '
        'lblDmrSmCfg_14
        '
        Me.lblDmrSmCfg_14.Location = New System.Drawing.Point(672, 135)
        Me.lblDmrSmCfg_14.Name = "lblDmrSmCfg_14"
        Me.lblDmrSmCfg_14.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_14.TabIndex = 28
        Me.lblDmrSmCfg_14.Tag = "14"
        Me.lblDmrSmCfg_14.Text = "lblDmrSmCfg_14"
        '
        'cboDmrSmCfg_14
        '
        Me.cboDmrSmCfg_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_14.FormattingEnabled = True
        Me.cboDmrSmCfg_14.Location = New System.Drawing.Point(828, 132)
        Me.cboDmrSmCfg_14.Name = "cboDmrSmCfg_14"
        Me.cboDmrSmCfg_14.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_14.TabIndex = 29
        Me.cboDmrSmCfg_14.Tag = "14"
        '
        'lblDmrSmCfg_15
        '
        Me.lblDmrSmCfg_15.Location = New System.Drawing.Point(12, 165)
        Me.lblDmrSmCfg_15.Name = "lblDmrSmCfg_15"
        Me.lblDmrSmCfg_15.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_15.TabIndex = 30
        Me.lblDmrSmCfg_15.Tag = "15"
        Me.lblDmrSmCfg_15.Text = "lblDmrSmCfg_15"
        '
        'cboDmrSmCfg_15
        '
        Me.cboDmrSmCfg_15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_15.FormattingEnabled = True
        Me.cboDmrSmCfg_15.Location = New System.Drawing.Point(168, 162)
        Me.cboDmrSmCfg_15.Name = "cboDmrSmCfg_15"
        Me.cboDmrSmCfg_15.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_15.TabIndex = 31
        Me.cboDmrSmCfg_15.Tag = "15"
        '
        'lblDmrSmCfg_16
        '
        Me.lblDmrSmCfg_16.Location = New System.Drawing.Point(342, 165)
        Me.lblDmrSmCfg_16.Name = "lblDmrSmCfg_16"
        Me.lblDmrSmCfg_16.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_16.TabIndex = 32
        Me.lblDmrSmCfg_16.Tag = "16"
        Me.lblDmrSmCfg_16.Text = "lblDmrSmCfg_16"
        '
        'cboDmrSmCfg_16
        '
        Me.cboDmrSmCfg_16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_16.FormattingEnabled = True
        Me.cboDmrSmCfg_16.Location = New System.Drawing.Point(498, 162)
        Me.cboDmrSmCfg_16.Name = "cboDmrSmCfg_16"
        Me.cboDmrSmCfg_16.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_16.TabIndex = 33
        Me.cboDmrSmCfg_16.Tag = "16"
        '
        'lblDmrSmCfg_17
        '
        Me.lblDmrSmCfg_17.Location = New System.Drawing.Point(672, 165)
        Me.lblDmrSmCfg_17.Name = "lblDmrSmCfg_17"
        Me.lblDmrSmCfg_17.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_17.TabIndex = 34
        Me.lblDmrSmCfg_17.Tag = "17"
        Me.lblDmrSmCfg_17.Text = "lblDmrSmCfg_17"
        '
        'cboDmrSmCfg_17
        '
        Me.cboDmrSmCfg_17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_17.FormattingEnabled = True
        Me.cboDmrSmCfg_17.Location = New System.Drawing.Point(828, 162)
        Me.cboDmrSmCfg_17.Name = "cboDmrSmCfg_17"
        Me.cboDmrSmCfg_17.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_17.TabIndex = 35
        Me.cboDmrSmCfg_17.Tag = "17"
        '
        'lblDmrSmCfg_18
        '
        Me.lblDmrSmCfg_18.Location = New System.Drawing.Point(12, 195)
        Me.lblDmrSmCfg_18.Name = "lblDmrSmCfg_18"
        Me.lblDmrSmCfg_18.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_18.TabIndex = 36
        Me.lblDmrSmCfg_18.Tag = "18"
        Me.lblDmrSmCfg_18.Text = "lblDmrSmCfg_18"
        '
        'cboDmrSmCfg_18
        '
        Me.cboDmrSmCfg_18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_18.FormattingEnabled = True
        Me.cboDmrSmCfg_18.Location = New System.Drawing.Point(168, 192)
        Me.cboDmrSmCfg_18.Name = "cboDmrSmCfg_18"
        Me.cboDmrSmCfg_18.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_18.TabIndex = 37
        Me.cboDmrSmCfg_18.Tag = "18"
        '
        'lblDmrSmCfg_19
        '
        Me.lblDmrSmCfg_19.Location = New System.Drawing.Point(342, 195)
        Me.lblDmrSmCfg_19.Name = "lblDmrSmCfg_19"
        Me.lblDmrSmCfg_19.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_19.TabIndex = 38
        Me.lblDmrSmCfg_19.Tag = "19"
        Me.lblDmrSmCfg_19.Text = "lblDmrSmCfg_19"
        '
        'cboDmrSmCfg_19
        '
        Me.cboDmrSmCfg_19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_19.FormattingEnabled = True
        Me.cboDmrSmCfg_19.Location = New System.Drawing.Point(498, 192)
        Me.cboDmrSmCfg_19.Name = "cboDmrSmCfg_19"
        Me.cboDmrSmCfg_19.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_19.TabIndex = 39
        Me.cboDmrSmCfg_19.Tag = "19"
        '
        'lblDmrSmCfg_20
        '
        Me.lblDmrSmCfg_20.Location = New System.Drawing.Point(672, 195)
        Me.lblDmrSmCfg_20.Name = "lblDmrSmCfg_20"
        Me.lblDmrSmCfg_20.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_20.TabIndex = 40
        Me.lblDmrSmCfg_20.Tag = "20"
        Me.lblDmrSmCfg_20.Text = "lblDmrSmCfg_20"
        '
        'cboDmrSmCfg_20
        '
        Me.cboDmrSmCfg_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_20.FormattingEnabled = True
        Me.cboDmrSmCfg_20.Location = New System.Drawing.Point(828, 192)
        Me.cboDmrSmCfg_20.Name = "cboDmrSmCfg_20"
        Me.cboDmrSmCfg_20.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_20.TabIndex = 41
        Me.cboDmrSmCfg_20.Tag = "20"
        '
        'lblDmrSmCfg_21
        '
        Me.lblDmrSmCfg_21.Location = New System.Drawing.Point(12, 225)
        Me.lblDmrSmCfg_21.Name = "lblDmrSmCfg_21"
        Me.lblDmrSmCfg_21.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_21.TabIndex = 42
        Me.lblDmrSmCfg_21.Tag = "21"
        Me.lblDmrSmCfg_21.Text = "lblDmrSmCfg_21"
        '
        'cboDmrSmCfg_21
        '
        Me.cboDmrSmCfg_21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_21.FormattingEnabled = True
        Me.cboDmrSmCfg_21.Location = New System.Drawing.Point(168, 222)
        Me.cboDmrSmCfg_21.Name = "cboDmrSmCfg_21"
        Me.cboDmrSmCfg_21.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_21.TabIndex = 43
        Me.cboDmrSmCfg_21.Tag = "21"
        '
        'lblDmrSmCfg_22
        '
        Me.lblDmrSmCfg_22.Location = New System.Drawing.Point(342, 225)
        Me.lblDmrSmCfg_22.Name = "lblDmrSmCfg_22"
        Me.lblDmrSmCfg_22.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_22.TabIndex = 44
        Me.lblDmrSmCfg_22.Tag = "22"
        Me.lblDmrSmCfg_22.Text = "lblDmrSmCfg_22"
        '
        'cboDmrSmCfg_22
        '
        Me.cboDmrSmCfg_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_22.FormattingEnabled = True
        Me.cboDmrSmCfg_22.Location = New System.Drawing.Point(498, 222)
        Me.cboDmrSmCfg_22.Name = "cboDmrSmCfg_22"
        Me.cboDmrSmCfg_22.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_22.TabIndex = 45
        Me.cboDmrSmCfg_22.Tag = "22"
        '
        'lblDmrSmCfg_23
        '
        Me.lblDmrSmCfg_23.Location = New System.Drawing.Point(672, 225)
        Me.lblDmrSmCfg_23.Name = "lblDmrSmCfg_23"
        Me.lblDmrSmCfg_23.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_23.TabIndex = 46
        Me.lblDmrSmCfg_23.Tag = "23"
        Me.lblDmrSmCfg_23.Text = "lblDmrSmCfg_23"
        '
        'cboDmrSmCfg_23
        '
        Me.cboDmrSmCfg_23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_23.FormattingEnabled = True
        Me.cboDmrSmCfg_23.Location = New System.Drawing.Point(828, 222)
        Me.cboDmrSmCfg_23.Name = "cboDmrSmCfg_23"
        Me.cboDmrSmCfg_23.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_23.TabIndex = 47
        Me.cboDmrSmCfg_23.Tag = "23"
        '
        'lblDmrSmCfg_24
        '
        Me.lblDmrSmCfg_24.Location = New System.Drawing.Point(12, 255)
        Me.lblDmrSmCfg_24.Name = "lblDmrSmCfg_24"
        Me.lblDmrSmCfg_24.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_24.TabIndex = 48
        Me.lblDmrSmCfg_24.Tag = "24"
        Me.lblDmrSmCfg_24.Text = "lblDmrSmCfg_24"
        '
        'cboDmrSmCfg_24
        '
        Me.cboDmrSmCfg_24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_24.FormattingEnabled = True
        Me.cboDmrSmCfg_24.Location = New System.Drawing.Point(168, 252)
        Me.cboDmrSmCfg_24.Name = "cboDmrSmCfg_24"
        Me.cboDmrSmCfg_24.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_24.TabIndex = 49
        Me.cboDmrSmCfg_24.Tag = "24"
        '
        'lblDmrSmCfg_25
        '
        Me.lblDmrSmCfg_25.Location = New System.Drawing.Point(342, 255)
        Me.lblDmrSmCfg_25.Name = "lblDmrSmCfg_25"
        Me.lblDmrSmCfg_25.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_25.TabIndex = 50
        Me.lblDmrSmCfg_25.Tag = "25"
        Me.lblDmrSmCfg_25.Text = "lblDmrSmCfg_25"
        '
        'cboDmrSmCfg_25
        '
        Me.cboDmrSmCfg_25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_25.FormattingEnabled = True
        Me.cboDmrSmCfg_25.Location = New System.Drawing.Point(498, 252)
        Me.cboDmrSmCfg_25.Name = "cboDmrSmCfg_25"
        Me.cboDmrSmCfg_25.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_25.TabIndex = 51
        Me.cboDmrSmCfg_25.Tag = "25"
        '
        'lblDmrSmCfg_26
        '
        Me.lblDmrSmCfg_26.Location = New System.Drawing.Point(672, 255)
        Me.lblDmrSmCfg_26.Name = "lblDmrSmCfg_26"
        Me.lblDmrSmCfg_26.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_26.TabIndex = 52
        Me.lblDmrSmCfg_26.Tag = "26"
        Me.lblDmrSmCfg_26.Text = "lblDmrSmCfg_26"
        '
        'cboDmrSmCfg_26
        '
        Me.cboDmrSmCfg_26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_26.FormattingEnabled = True
        Me.cboDmrSmCfg_26.Location = New System.Drawing.Point(828, 252)
        Me.cboDmrSmCfg_26.Name = "cboDmrSmCfg_26"
        Me.cboDmrSmCfg_26.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_26.TabIndex = 53
        Me.cboDmrSmCfg_26.Tag = "26"
        '
        'lblDmrSmCfg_27
        '
        Me.lblDmrSmCfg_27.Location = New System.Drawing.Point(12, 285)
        Me.lblDmrSmCfg_27.Name = "lblDmrSmCfg_27"
        Me.lblDmrSmCfg_27.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_27.TabIndex = 54
        Me.lblDmrSmCfg_27.Tag = "27"
        Me.lblDmrSmCfg_27.Text = "lblDmrSmCfg_27"
        '
        'cboDmrSmCfg_27
        '
        Me.cboDmrSmCfg_27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_27.FormattingEnabled = True
        Me.cboDmrSmCfg_27.Location = New System.Drawing.Point(168, 282)
        Me.cboDmrSmCfg_27.Name = "cboDmrSmCfg_27"
        Me.cboDmrSmCfg_27.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_27.TabIndex = 55
        Me.cboDmrSmCfg_27.Tag = "27"
        '
        'lblDmrSmCfg_28
        '
        Me.lblDmrSmCfg_28.Location = New System.Drawing.Point(342, 285)
        Me.lblDmrSmCfg_28.Name = "lblDmrSmCfg_28"
        Me.lblDmrSmCfg_28.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_28.TabIndex = 56
        Me.lblDmrSmCfg_28.Tag = "28"
        Me.lblDmrSmCfg_28.Text = "lblDmrSmCfg_28"
        '
        'cboDmrSmCfg_28
        '
        Me.cboDmrSmCfg_28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_28.FormattingEnabled = True
        Me.cboDmrSmCfg_28.Location = New System.Drawing.Point(498, 282)
        Me.cboDmrSmCfg_28.Name = "cboDmrSmCfg_28"
        Me.cboDmrSmCfg_28.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_28.TabIndex = 57
        Me.cboDmrSmCfg_28.Tag = "28"
        '
        'lblDmrSmCfg_29
        '
        Me.lblDmrSmCfg_29.Location = New System.Drawing.Point(672, 285)
        Me.lblDmrSmCfg_29.Name = "lblDmrSmCfg_29"
        Me.lblDmrSmCfg_29.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_29.TabIndex = 58
        Me.lblDmrSmCfg_29.Tag = "29"
        Me.lblDmrSmCfg_29.Text = "lblDmrSmCfg_29"
        '
        'cboDmrSmCfg_29
        '
        Me.cboDmrSmCfg_29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_29.FormattingEnabled = True
        Me.cboDmrSmCfg_29.Location = New System.Drawing.Point(828, 282)
        Me.cboDmrSmCfg_29.Name = "cboDmrSmCfg_29"
        Me.cboDmrSmCfg_29.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_29.TabIndex = 59
        Me.cboDmrSmCfg_29.Tag = "29"
        '
        'lblDmrSmCfg_30
        '
        Me.lblDmrSmCfg_30.Location = New System.Drawing.Point(12, 315)
        Me.lblDmrSmCfg_30.Name = "lblDmrSmCfg_30"
        Me.lblDmrSmCfg_30.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_30.TabIndex = 60
        Me.lblDmrSmCfg_30.Tag = "30"
        Me.lblDmrSmCfg_30.Text = "lblDmrSmCfg_30"
        '
        'cboDmrSmCfg_30
        '
        Me.cboDmrSmCfg_30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_30.FormattingEnabled = True
        Me.cboDmrSmCfg_30.Location = New System.Drawing.Point(168, 312)
        Me.cboDmrSmCfg_30.Name = "cboDmrSmCfg_30"
        Me.cboDmrSmCfg_30.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_30.TabIndex = 61
        Me.cboDmrSmCfg_30.Tag = "30"
        '
        'lblDmrSmCfg_31
        '
        Me.lblDmrSmCfg_31.Location = New System.Drawing.Point(342, 315)
        Me.lblDmrSmCfg_31.Name = "lblDmrSmCfg_31"
        Me.lblDmrSmCfg_31.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_31.TabIndex = 62
        Me.lblDmrSmCfg_31.Tag = "31"
        Me.lblDmrSmCfg_31.Text = "lblDmrSmCfg_31"
        '
        'cboDmrSmCfg_31
        '
        Me.cboDmrSmCfg_31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_31.FormattingEnabled = True
        Me.cboDmrSmCfg_31.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboDmrSmCfg_31.Location = New System.Drawing.Point(498, 312)
        Me.cboDmrSmCfg_31.Name = "cboDmrSmCfg_31"
        Me.cboDmrSmCfg_31.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_31.TabIndex = 63
        Me.cboDmrSmCfg_31.Tag = "31"
        '
        'lblDmrSmCfg_32
        '
        Me.lblDmrSmCfg_32.Location = New System.Drawing.Point(672, 315)
        Me.lblDmrSmCfg_32.Name = "lblDmrSmCfg_32"
        Me.lblDmrSmCfg_32.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_32.TabIndex = 64
        Me.lblDmrSmCfg_32.Tag = "32"
        Me.lblDmrSmCfg_32.Text = "lblDmrSmCfg_32"
        '
        'cboDmrSmCfg_32
        '
        Me.cboDmrSmCfg_32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_32.FormattingEnabled = True
        Me.cboDmrSmCfg_32.Location = New System.Drawing.Point(828, 312)
        Me.cboDmrSmCfg_32.Name = "cboDmrSmCfg_32"
        Me.cboDmrSmCfg_32.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_32.TabIndex = 65
        Me.cboDmrSmCfg_32.Tag = "32"
        '
        'lblDmrSmCfg_33
        '
        Me.lblDmrSmCfg_33.Location = New System.Drawing.Point(12, 345)
        Me.lblDmrSmCfg_33.Name = "lblDmrSmCfg_33"
        Me.lblDmrSmCfg_33.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_33.TabIndex = 66
        Me.lblDmrSmCfg_33.Tag = "33"
        Me.lblDmrSmCfg_33.Text = "lblDmrSmCfg_33"
        '
        'cboDmrSmCfg_33
        '
        Me.cboDmrSmCfg_33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_33.FormattingEnabled = True
        Me.cboDmrSmCfg_33.Location = New System.Drawing.Point(168, 342)
        Me.cboDmrSmCfg_33.Name = "cboDmrSmCfg_33"
        Me.cboDmrSmCfg_33.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_33.TabIndex = 67
        Me.cboDmrSmCfg_33.Tag = "33"
        '
        'lblDmrSmCfg_34
        '
        Me.lblDmrSmCfg_34.Location = New System.Drawing.Point(342, 345)
        Me.lblDmrSmCfg_34.Name = "lblDmrSmCfg_34"
        Me.lblDmrSmCfg_34.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_34.TabIndex = 68
        Me.lblDmrSmCfg_34.Tag = "34"
        Me.lblDmrSmCfg_34.Text = "lblDmrSmCfg_34"
        '
        'cboDmrSmCfg_34
        '
        Me.cboDmrSmCfg_34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_34.FormattingEnabled = True
        Me.cboDmrSmCfg_34.Location = New System.Drawing.Point(498, 342)
        Me.cboDmrSmCfg_34.Name = "cboDmrSmCfg_34"
        Me.cboDmrSmCfg_34.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_34.TabIndex = 69
        Me.cboDmrSmCfg_34.Tag = "34"
        '
        'lblDmrSmCfg_35
        '
        Me.lblDmrSmCfg_35.Location = New System.Drawing.Point(672, 345)
        Me.lblDmrSmCfg_35.Name = "lblDmrSmCfg_35"
        Me.lblDmrSmCfg_35.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_35.TabIndex = 70
        Me.lblDmrSmCfg_35.Tag = "35"
        Me.lblDmrSmCfg_35.Text = "lblDmrSmCfg_35"
        '
        'cboDmrSmCfg_35
        '
        Me.cboDmrSmCfg_35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_35.FormattingEnabled = True
        Me.cboDmrSmCfg_35.Location = New System.Drawing.Point(828, 342)
        Me.cboDmrSmCfg_35.Name = "cboDmrSmCfg_35"
        Me.cboDmrSmCfg_35.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_35.TabIndex = 71
        Me.cboDmrSmCfg_35.Tag = "35"
        '
        'lblDmrSmCfg_36
        '
        Me.lblDmrSmCfg_36.Location = New System.Drawing.Point(12, 375)
        Me.lblDmrSmCfg_36.Name = "lblDmrSmCfg_36"
        Me.lblDmrSmCfg_36.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_36.TabIndex = 72
        Me.lblDmrSmCfg_36.Tag = "36"
        Me.lblDmrSmCfg_36.Text = "lblDmrSmCfg_36"
        '
        'cboDmrSmCfg_36
        '
        Me.cboDmrSmCfg_36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_36.FormattingEnabled = True
        Me.cboDmrSmCfg_36.Location = New System.Drawing.Point(168, 372)
        Me.cboDmrSmCfg_36.Name = "cboDmrSmCfg_36"
        Me.cboDmrSmCfg_36.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_36.TabIndex = 73
        Me.cboDmrSmCfg_36.Tag = "36"
        '
        'lblDmrSmCfg_37
        '
        Me.lblDmrSmCfg_37.Location = New System.Drawing.Point(342, 375)
        Me.lblDmrSmCfg_37.Name = "lblDmrSmCfg_37"
        Me.lblDmrSmCfg_37.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_37.TabIndex = 74
        Me.lblDmrSmCfg_37.Tag = "37"
        Me.lblDmrSmCfg_37.Text = "lblDmrSmCfg_37"
        '
        'cboDmrSmCfg_37
        '
        Me.cboDmrSmCfg_37.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_37.FormattingEnabled = True
        Me.cboDmrSmCfg_37.Location = New System.Drawing.Point(498, 372)
        Me.cboDmrSmCfg_37.Name = "cboDmrSmCfg_37"
        Me.cboDmrSmCfg_37.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_37.TabIndex = 75
        Me.cboDmrSmCfg_37.Tag = "37"
        '
        'lblDmrSmCfg_38
        '
        Me.lblDmrSmCfg_38.Location = New System.Drawing.Point(672, 375)
        Me.lblDmrSmCfg_38.Name = "lblDmrSmCfg_38"
        Me.lblDmrSmCfg_38.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_38.TabIndex = 76
        Me.lblDmrSmCfg_38.Tag = "38"
        Me.lblDmrSmCfg_38.Text = "lblDmrSmCfg_38"
        '
        'cboDmrSmCfg_38
        '
        Me.cboDmrSmCfg_38.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_38.FormattingEnabled = True
        Me.cboDmrSmCfg_38.Location = New System.Drawing.Point(828, 372)
        Me.cboDmrSmCfg_38.Name = "cboDmrSmCfg_38"
        Me.cboDmrSmCfg_38.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_38.TabIndex = 77
        Me.cboDmrSmCfg_38.Tag = "38"
        '
        'lblDmrSmCfg_39
        '
        Me.lblDmrSmCfg_39.Location = New System.Drawing.Point(12, 405)
        Me.lblDmrSmCfg_39.Name = "lblDmrSmCfg_39"
        Me.lblDmrSmCfg_39.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_39.TabIndex = 78
        Me.lblDmrSmCfg_39.Tag = "39"
        Me.lblDmrSmCfg_39.Text = "lblDmrSmCfg_39"
        '
        'cboDmrSmCfg_39
        '
        Me.cboDmrSmCfg_39.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_39.FormattingEnabled = True
        Me.cboDmrSmCfg_39.Location = New System.Drawing.Point(168, 402)
        Me.cboDmrSmCfg_39.Name = "cboDmrSmCfg_39"
        Me.cboDmrSmCfg_39.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_39.TabIndex = 79
        Me.cboDmrSmCfg_39.Tag = "39"
        '
        'lblDmrSmCfg_40
        '
        Me.lblDmrSmCfg_40.Location = New System.Drawing.Point(342, 405)
        Me.lblDmrSmCfg_40.Name = "lblDmrSmCfg_40"
        Me.lblDmrSmCfg_40.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_40.TabIndex = 80
        Me.lblDmrSmCfg_40.Tag = "40"
        Me.lblDmrSmCfg_40.Text = "lblDmrSmCfg_40"
        '
        'cboDmrSmCfg_40
        '
        Me.cboDmrSmCfg_40.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_40.FormattingEnabled = True
        Me.cboDmrSmCfg_40.Location = New System.Drawing.Point(498, 402)
        Me.cboDmrSmCfg_40.Name = "cboDmrSmCfg_40"
        Me.cboDmrSmCfg_40.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_40.TabIndex = 81
        Me.cboDmrSmCfg_40.Tag = "40"
        '
        'lblDmrSmCfg_41
        '
        Me.lblDmrSmCfg_41.Location = New System.Drawing.Point(672, 405)
        Me.lblDmrSmCfg_41.Name = "lblDmrSmCfg_41"
        Me.lblDmrSmCfg_41.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_41.TabIndex = 82
        Me.lblDmrSmCfg_41.Tag = "41"
        Me.lblDmrSmCfg_41.Text = "lblDmrSmCfg_41"
        '
        'cboDmrSmCfg_41
        '
        Me.cboDmrSmCfg_41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_41.FormattingEnabled = True
        Me.cboDmrSmCfg_41.Location = New System.Drawing.Point(828, 402)
        Me.cboDmrSmCfg_41.Name = "cboDmrSmCfg_41"
        Me.cboDmrSmCfg_41.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_41.TabIndex = 83
        Me.cboDmrSmCfg_41.Tag = "41"
        '
        'lblDmrSmCfg_42
        '
        Me.lblDmrSmCfg_42.Location = New System.Drawing.Point(12, 435)
        Me.lblDmrSmCfg_42.Name = "lblDmrSmCfg_42"
        Me.lblDmrSmCfg_42.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_42.TabIndex = 84
        Me.lblDmrSmCfg_42.Tag = "42"
        Me.lblDmrSmCfg_42.Text = "lblDmrSmCfg_42"
        '
        'cboDmrSmCfg_42
        '
        Me.cboDmrSmCfg_42.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_42.FormattingEnabled = True
        Me.cboDmrSmCfg_42.Location = New System.Drawing.Point(168, 432)
        Me.cboDmrSmCfg_42.Name = "cboDmrSmCfg_42"
        Me.cboDmrSmCfg_42.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_42.TabIndex = 85
        Me.cboDmrSmCfg_42.Tag = "42"
        '
        'lblDmrSmCfg_43
        '
        Me.lblDmrSmCfg_43.Location = New System.Drawing.Point(342, 435)
        Me.lblDmrSmCfg_43.Name = "lblDmrSmCfg_43"
        Me.lblDmrSmCfg_43.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_43.TabIndex = 86
        Me.lblDmrSmCfg_43.Tag = "43"
        Me.lblDmrSmCfg_43.Text = "lblDmrSmCfg_43"
        '
        'cboDmrSmCfg_43
        '
        Me.cboDmrSmCfg_43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_43.FormattingEnabled = True
        Me.cboDmrSmCfg_43.Location = New System.Drawing.Point(498, 432)
        Me.cboDmrSmCfg_43.Name = "cboDmrSmCfg_43"
        Me.cboDmrSmCfg_43.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_43.TabIndex = 87
        Me.cboDmrSmCfg_43.Tag = "43"
        '
        'lblDmrSmCfg_44
        '
        Me.lblDmrSmCfg_44.Location = New System.Drawing.Point(672, 435)
        Me.lblDmrSmCfg_44.Name = "lblDmrSmCfg_44"
        Me.lblDmrSmCfg_44.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_44.TabIndex = 88
        Me.lblDmrSmCfg_44.Tag = "44"
        Me.lblDmrSmCfg_44.Text = "lblDmrSmCfg_44"
        '
        'cboDmrSmCfg_44
        '
        Me.cboDmrSmCfg_44.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_44.FormattingEnabled = True
        Me.cboDmrSmCfg_44.Location = New System.Drawing.Point(828, 432)
        Me.cboDmrSmCfg_44.Name = "cboDmrSmCfg_44"
        Me.cboDmrSmCfg_44.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_44.TabIndex = 89
        Me.cboDmrSmCfg_44.Tag = "44"
        '
        'lblDmrSmCfg_45
        '
        Me.lblDmrSmCfg_45.Location = New System.Drawing.Point(12, 465)
        Me.lblDmrSmCfg_45.Name = "lblDmrSmCfg_45"
        Me.lblDmrSmCfg_45.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_45.TabIndex = 90
        Me.lblDmrSmCfg_45.Tag = "45"
        Me.lblDmrSmCfg_45.Text = "lblDmrSmCfg_45"
        '
        'cboDmrSmCfg_45
        '
        Me.cboDmrSmCfg_45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_45.FormattingEnabled = True
        Me.cboDmrSmCfg_45.Location = New System.Drawing.Point(168, 462)
        Me.cboDmrSmCfg_45.Name = "cboDmrSmCfg_45"
        Me.cboDmrSmCfg_45.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_45.TabIndex = 91
        Me.cboDmrSmCfg_45.Tag = "45"
        '
        'lblDmrSmCfg_46
        '
        Me.lblDmrSmCfg_46.Location = New System.Drawing.Point(342, 465)
        Me.lblDmrSmCfg_46.Name = "lblDmrSmCfg_46"
        Me.lblDmrSmCfg_46.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_46.TabIndex = 92
        Me.lblDmrSmCfg_46.Tag = "46"
        Me.lblDmrSmCfg_46.Text = "lblDmrSmCfg_46"
        '
        'cboDmrSmCfg_46
        '
        Me.cboDmrSmCfg_46.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_46.FormattingEnabled = True
        Me.cboDmrSmCfg_46.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboDmrSmCfg_46.Location = New System.Drawing.Point(498, 462)
        Me.cboDmrSmCfg_46.Name = "cboDmrSmCfg_46"
        Me.cboDmrSmCfg_46.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_46.TabIndex = 93
        Me.cboDmrSmCfg_46.Tag = "46"
        '
        'lblDmrSmCfg_47
        '
        Me.lblDmrSmCfg_47.Location = New System.Drawing.Point(672, 465)
        Me.lblDmrSmCfg_47.Name = "lblDmrSmCfg_47"
        Me.lblDmrSmCfg_47.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_47.TabIndex = 94
        Me.lblDmrSmCfg_47.Tag = "47"
        Me.lblDmrSmCfg_47.Text = "lblDmrSmCfg_47"
        '
        'cboDmrSmCfg_47
        '
        Me.cboDmrSmCfg_47.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_47.FormattingEnabled = True
        Me.cboDmrSmCfg_47.Location = New System.Drawing.Point(828, 462)
        Me.cboDmrSmCfg_47.Name = "cboDmrSmCfg_47"
        Me.cboDmrSmCfg_47.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_47.TabIndex = 95
        Me.cboDmrSmCfg_47.Tag = "47"
        '
        'lblDmrSmCfg_48
        '
        Me.lblDmrSmCfg_48.Location = New System.Drawing.Point(12, 495)
        Me.lblDmrSmCfg_48.Name = "lblDmrSmCfg_48"
        Me.lblDmrSmCfg_48.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_48.TabIndex = 96
        Me.lblDmrSmCfg_48.Tag = "48"
        Me.lblDmrSmCfg_48.Text = "lblDmrSmCfg_48"
        '
        'cboDmrSmCfg_48
        '
        Me.cboDmrSmCfg_48.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_48.FormattingEnabled = True
        Me.cboDmrSmCfg_48.Location = New System.Drawing.Point(168, 492)
        Me.cboDmrSmCfg_48.Name = "cboDmrSmCfg_48"
        Me.cboDmrSmCfg_48.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_48.TabIndex = 97
        Me.cboDmrSmCfg_48.Tag = "48"
        '
        'lblDmrSmCfg_49
        '
        Me.lblDmrSmCfg_49.Location = New System.Drawing.Point(342, 495)
        Me.lblDmrSmCfg_49.Name = "lblDmrSmCfg_49"
        Me.lblDmrSmCfg_49.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_49.TabIndex = 98
        Me.lblDmrSmCfg_49.Tag = "49"
        Me.lblDmrSmCfg_49.Text = "lblDmrSmCfg_49"
        '
        'cboDmrSmCfg_49
        '
        Me.cboDmrSmCfg_49.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboDmrSmCfg_49.FormattingEnabled = True
        Me.cboDmrSmCfg_49.Location = New System.Drawing.Point(498, 492)
        Me.cboDmrSmCfg_49.Name = "cboDmrSmCfg_49"
        Me.cboDmrSmCfg_49.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_49.TabIndex = 99
        Me.cboDmrSmCfg_49.Tag = "49"
        '
        'lblDmrSmCfg_50
        '
        Me.lblDmrSmCfg_50.Location = New System.Drawing.Point(672, 495)
        Me.lblDmrSmCfg_50.Name = "lblDmrSmCfg_50"
        Me.lblDmrSmCfg_50.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_50.TabIndex = 100
        Me.lblDmrSmCfg_50.Tag = "50"
        Me.lblDmrSmCfg_50.Text = "lblDmrSmCfg_50"
        '
        'cboDmrSmCfg_50
        '
        Me.cboDmrSmCfg_50.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_50.FormattingEnabled = True
        Me.cboDmrSmCfg_50.Location = New System.Drawing.Point(828, 492)
        Me.cboDmrSmCfg_50.Name = "cboDmrSmCfg_50"
        Me.cboDmrSmCfg_50.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_50.TabIndex = 101
        Me.cboDmrSmCfg_50.Tag = "50"
        '
        'lblDmrSmCfg_51
        '
        Me.lblDmrSmCfg_51.Location = New System.Drawing.Point(12, 525)
        Me.lblDmrSmCfg_51.Name = "lblDmrSmCfg_51"
        Me.lblDmrSmCfg_51.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_51.TabIndex = 102
        Me.lblDmrSmCfg_51.Tag = "51"
        Me.lblDmrSmCfg_51.Text = "lblDmrSmCfg_51"
        '
        'cboDmrSmCfg_51
        '
        Me.cboDmrSmCfg_51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_51.FormattingEnabled = True
        Me.cboDmrSmCfg_51.Location = New System.Drawing.Point(168, 522)
        Me.cboDmrSmCfg_51.Name = "cboDmrSmCfg_51"
        Me.cboDmrSmCfg_51.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_51.TabIndex = 103
        Me.cboDmrSmCfg_51.Tag = "51"
        '
        'lblDmrSmCfg_52
        '
        Me.lblDmrSmCfg_52.Location = New System.Drawing.Point(342, 525)
        Me.lblDmrSmCfg_52.Name = "lblDmrSmCfg_52"
        Me.lblDmrSmCfg_52.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_52.TabIndex = 104
        Me.lblDmrSmCfg_52.Tag = "52"
        Me.lblDmrSmCfg_52.Text = "lblDmrSmCfg_52"
        '
        'cboDmrSmCfg_52
        '
        Me.cboDmrSmCfg_52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_52.FormattingEnabled = True
        Me.cboDmrSmCfg_52.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256", "257", "258", "259", "260", "261", "262", "263", "264", "265", "266", "267", "268", "269", "270", "271", "272", "273", "274", "275", "276", "277", "278", "279", "280", "281", "282", "283", "284", "285", "286", "287", "288", "289", "290", "291", "292", "293", "294", "295", "296", "297", "298", "299", "300", "301", "302", "303", "304", "305", "306", "307", "308", "309", "310", "311", "312", "313", "314", "315", "316", "317", "318", "319", "320", "321", "322", "323", "324", "325", "326", "327", "328", "329", "330", "331", "332", "333", "334", "335", "336", "337", "338", "339", "340", "341", "342", "343", "344", "345", "346", "347", "348", "349", "350", "351", "352", "353", "354", "355", "356", "357", "358", "359", "360", "361", "362", "363", "364", "365", "366", "367", "368", "369", "370", "371", "372", "373", "374", "375", "376", "377", "378", "379", "380", "381", "382", "383", "384", "385", "386", "387", "388", "389", "390", "391", "392", "393", "394", "395", "396", "397", "398", "399", "400", "401", "402", "403", "404", "405", "406", "407", "408", "409", "410", "411", "412", "413", "414", "415", "416", "417", "418", "419", "420", "421", "422", "423", "424", "425", "426", "427", "428", "429"})
        Me.cboDmrSmCfg_52.Location = New System.Drawing.Point(498, 522)
        Me.cboDmrSmCfg_52.Name = "cboDmrSmCfg_52"
        Me.cboDmrSmCfg_52.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_52.TabIndex = 105
        Me.cboDmrSmCfg_52.Tag = "52"
        '
        'lblDmrSmCfg_53
        '
        Me.lblDmrSmCfg_53.Location = New System.Drawing.Point(672, 525)
        Me.lblDmrSmCfg_53.Name = "lblDmrSmCfg_53"
        Me.lblDmrSmCfg_53.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_53.TabIndex = 106
        Me.lblDmrSmCfg_53.Tag = "53"
        Me.lblDmrSmCfg_53.Text = "lblDmrSmCfg_53"
        '
        'cboDmrSmCfg_53
        '
        Me.cboDmrSmCfg_53.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_53.FormattingEnabled = True
        Me.cboDmrSmCfg_53.Location = New System.Drawing.Point(828, 522)
        Me.cboDmrSmCfg_53.Name = "cboDmrSmCfg_53"
        Me.cboDmrSmCfg_53.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_53.TabIndex = 107
        Me.cboDmrSmCfg_53.Tag = "53"
        '
        'lblDmrSmCfg_54
        '
        Me.lblDmrSmCfg_54.Location = New System.Drawing.Point(12, 555)
        Me.lblDmrSmCfg_54.Name = "lblDmrSmCfg_54"
        Me.lblDmrSmCfg_54.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_54.TabIndex = 108
        Me.lblDmrSmCfg_54.Tag = "54"
        Me.lblDmrSmCfg_54.Text = "lblDmrSmCfg_54"
        '
        'cboDmrSmCfg_54
        '
        Me.cboDmrSmCfg_54.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_54.FormattingEnabled = True
        Me.cboDmrSmCfg_54.Location = New System.Drawing.Point(168, 552)
        Me.cboDmrSmCfg_54.Name = "cboDmrSmCfg_54"
        Me.cboDmrSmCfg_54.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_54.TabIndex = 109
        Me.cboDmrSmCfg_54.Tag = "54"
        '
        'lblDmrSmCfg_55
        '
        Me.lblDmrSmCfg_55.Location = New System.Drawing.Point(342, 555)
        Me.lblDmrSmCfg_55.Name = "lblDmrSmCfg_55"
        Me.lblDmrSmCfg_55.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_55.TabIndex = 110
        Me.lblDmrSmCfg_55.Tag = "55"
        Me.lblDmrSmCfg_55.Text = "lblDmrSmCfg_55"
        '
        'cboDmrSmCfg_55
        '
        Me.cboDmrSmCfg_55.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_55.FormattingEnabled = True
        Me.cboDmrSmCfg_55.Location = New System.Drawing.Point(498, 552)
        Me.cboDmrSmCfg_55.Name = "cboDmrSmCfg_55"
        Me.cboDmrSmCfg_55.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_55.TabIndex = 111
        Me.cboDmrSmCfg_55.Tag = "55"
        '
        'lblDmrSmCfg_56
        '
        Me.lblDmrSmCfg_56.Location = New System.Drawing.Point(672, 555)
        Me.lblDmrSmCfg_56.Name = "lblDmrSmCfg_56"
        Me.lblDmrSmCfg_56.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_56.TabIndex = 112
        Me.lblDmrSmCfg_56.Tag = "56"
        Me.lblDmrSmCfg_56.Text = "lblDmrSmCfg_56"
        '
        'cboDmrSmCfg_56
        '
        Me.cboDmrSmCfg_56.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_56.FormattingEnabled = True
        Me.cboDmrSmCfg_56.Location = New System.Drawing.Point(828, 552)
        Me.cboDmrSmCfg_56.Name = "cboDmrSmCfg_56"
        Me.cboDmrSmCfg_56.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_56.TabIndex = 113
        Me.cboDmrSmCfg_56.Tag = "56"
        '
        'lblDmrSmCfg_57
        '
        Me.lblDmrSmCfg_57.Location = New System.Drawing.Point(12, 585)
        Me.lblDmrSmCfg_57.Name = "lblDmrSmCfg_57"
        Me.lblDmrSmCfg_57.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_57.TabIndex = 114
        Me.lblDmrSmCfg_57.Tag = "57"
        Me.lblDmrSmCfg_57.Text = "lblDmrSmCfg_57"
        '
        'cboDmrSmCfg_57
        '
        Me.cboDmrSmCfg_57.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_57.FormattingEnabled = True
        Me.cboDmrSmCfg_57.Location = New System.Drawing.Point(168, 582)
        Me.cboDmrSmCfg_57.Name = "cboDmrSmCfg_57"
        Me.cboDmrSmCfg_57.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_57.TabIndex = 115
        Me.cboDmrSmCfg_57.Tag = "57"
        '
        'lblDmrSmCfg_58
        '
        Me.lblDmrSmCfg_58.Location = New System.Drawing.Point(342, 585)
        Me.lblDmrSmCfg_58.Name = "lblDmrSmCfg_58"
        Me.lblDmrSmCfg_58.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_58.TabIndex = 116
        Me.lblDmrSmCfg_58.Tag = "58"
        Me.lblDmrSmCfg_58.Text = "lblDmrSmCfg_58"
        '
        'cboDmrSmCfg_58
        '
        Me.cboDmrSmCfg_58.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_58.FormattingEnabled = True
        Me.cboDmrSmCfg_58.Location = New System.Drawing.Point(498, 582)
        Me.cboDmrSmCfg_58.Name = "cboDmrSmCfg_58"
        Me.cboDmrSmCfg_58.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_58.TabIndex = 117
        Me.cboDmrSmCfg_58.Tag = "58"
        '
        'lblDmrSmCfg_59
        '
        Me.lblDmrSmCfg_59.Location = New System.Drawing.Point(672, 585)
        Me.lblDmrSmCfg_59.Name = "lblDmrSmCfg_59"
        Me.lblDmrSmCfg_59.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_59.TabIndex = 118
        Me.lblDmrSmCfg_59.Tag = "59"
        Me.lblDmrSmCfg_59.Text = "lblDmrSmCfg_59"
        '
        'cboDmrSmCfg_59
        '
        Me.cboDmrSmCfg_59.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_59.FormattingEnabled = True
        Me.cboDmrSmCfg_59.Location = New System.Drawing.Point(828, 582)
        Me.cboDmrSmCfg_59.Name = "cboDmrSmCfg_59"
        Me.cboDmrSmCfg_59.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_59.TabIndex = 119
        Me.cboDmrSmCfg_59.Tag = "59"
        '
        'lblDmrSmCfg_60
        '
        Me.lblDmrSmCfg_60.Location = New System.Drawing.Point(12, 615)
        Me.lblDmrSmCfg_60.Name = "lblDmrSmCfg_60"
        Me.lblDmrSmCfg_60.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_60.TabIndex = 120
        Me.lblDmrSmCfg_60.Tag = "60"
        Me.lblDmrSmCfg_60.Text = "lblDmrSmCfg_60"
        '
        'cboDmrSmCfg_60
        '
        Me.cboDmrSmCfg_60.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_60.FormattingEnabled = True
        Me.cboDmrSmCfg_60.Location = New System.Drawing.Point(168, 612)
        Me.cboDmrSmCfg_60.Name = "cboDmrSmCfg_60"
        Me.cboDmrSmCfg_60.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_60.TabIndex = 121
        Me.cboDmrSmCfg_60.Tag = "60"
        '
        'lblDmrSmCfg_61
        '
        Me.lblDmrSmCfg_61.Location = New System.Drawing.Point(342, 615)
        Me.lblDmrSmCfg_61.Name = "lblDmrSmCfg_61"
        Me.lblDmrSmCfg_61.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_61.TabIndex = 122
        Me.lblDmrSmCfg_61.Tag = "61"
        Me.lblDmrSmCfg_61.Text = "lblDmrSmCfg_61"
        '
        'cboDmrSmCfg_61
        '
        Me.cboDmrSmCfg_61.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_61.FormattingEnabled = True
        Me.cboDmrSmCfg_61.Location = New System.Drawing.Point(498, 612)
        Me.cboDmrSmCfg_61.Name = "cboDmrSmCfg_61"
        Me.cboDmrSmCfg_61.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_61.TabIndex = 123
        Me.cboDmrSmCfg_61.Tag = "61"
        '
        'lblDmrSmCfg_62
        '
        Me.lblDmrSmCfg_62.Location = New System.Drawing.Point(672, 615)
        Me.lblDmrSmCfg_62.Name = "lblDmrSmCfg_62"
        Me.lblDmrSmCfg_62.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_62.TabIndex = 124
        Me.lblDmrSmCfg_62.Tag = "62"
        Me.lblDmrSmCfg_62.Text = "lblDmrSmCfg_62"
        '
        'cboDmrSmCfg_62
        '
        Me.cboDmrSmCfg_62.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_62.FormattingEnabled = True
        Me.cboDmrSmCfg_62.Location = New System.Drawing.Point(828, 612)
        Me.cboDmrSmCfg_62.Name = "cboDmrSmCfg_62"
        Me.cboDmrSmCfg_62.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_62.TabIndex = 125
        Me.cboDmrSmCfg_62.Tag = "62"
        '
        'lblDmrSmCfg_63
        '
        Me.lblDmrSmCfg_63.Location = New System.Drawing.Point(12, 645)
        Me.lblDmrSmCfg_63.Name = "lblDmrSmCfg_63"
        Me.lblDmrSmCfg_63.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_63.TabIndex = 126
        Me.lblDmrSmCfg_63.Tag = "63"
        Me.lblDmrSmCfg_63.Text = "lblDmrSmCfg_63"
        '
        'cboDmrSmCfg_63
        '
        Me.cboDmrSmCfg_63.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_63.FormattingEnabled = True
        Me.cboDmrSmCfg_63.Location = New System.Drawing.Point(168, 642)
        Me.cboDmrSmCfg_63.Name = "cboDmrSmCfg_63"
        Me.cboDmrSmCfg_63.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_63.TabIndex = 127
        Me.cboDmrSmCfg_63.Tag = "63"
        '
        'lblDmrSmCfg_64
        '
        Me.lblDmrSmCfg_64.Location = New System.Drawing.Point(342, 645)
        Me.lblDmrSmCfg_64.Name = "lblDmrSmCfg_64"
        Me.lblDmrSmCfg_64.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_64.TabIndex = 128
        Me.lblDmrSmCfg_64.Tag = "64"
        Me.lblDmrSmCfg_64.Text = "lblDmrSmCfg_64"
        '
        'cboDmrSmCfg_64
        '
        Me.cboDmrSmCfg_64.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_64.FormattingEnabled = True
        Me.cboDmrSmCfg_64.Location = New System.Drawing.Point(498, 642)
        Me.cboDmrSmCfg_64.Name = "cboDmrSmCfg_64"
        Me.cboDmrSmCfg_64.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_64.TabIndex = 129
        Me.cboDmrSmCfg_64.Tag = "64"
        '
        'lblDmrSmCfg_65
        '
        Me.lblDmrSmCfg_65.Location = New System.Drawing.Point(672, 645)
        Me.lblDmrSmCfg_65.Name = "lblDmrSmCfg_65"
        Me.lblDmrSmCfg_65.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_65.TabIndex = 130
        Me.lblDmrSmCfg_65.Tag = "65"
        Me.lblDmrSmCfg_65.Text = "lblDmrSmCfg_65"
        '
        'cboDmrSmCfg_65
        '
        Me.cboDmrSmCfg_65.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_65.FormattingEnabled = True
        Me.cboDmrSmCfg_65.Location = New System.Drawing.Point(828, 642)
        Me.cboDmrSmCfg_65.Name = "cboDmrSmCfg_65"
        Me.cboDmrSmCfg_65.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_65.TabIndex = 131
        Me.cboDmrSmCfg_65.Tag = "65"
        '
        'lblDmrSmCfg_66
        '
        Me.lblDmrSmCfg_66.Location = New System.Drawing.Point(12, 675)
        Me.lblDmrSmCfg_66.Name = "lblDmrSmCfg_66"
        Me.lblDmrSmCfg_66.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_66.TabIndex = 132
        Me.lblDmrSmCfg_66.Tag = "66"
        Me.lblDmrSmCfg_66.Text = "lblDmrSmCfg_66"
        '
        'cboDmrSmCfg_66
        '
        Me.cboDmrSmCfg_66.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_66.FormattingEnabled = True
        Me.cboDmrSmCfg_66.Location = New System.Drawing.Point(168, 672)
        Me.cboDmrSmCfg_66.Name = "cboDmrSmCfg_66"
        Me.cboDmrSmCfg_66.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_66.TabIndex = 133
        Me.cboDmrSmCfg_66.Tag = "66"
        '
        'lblDmrSmCfg_67
        '
        Me.lblDmrSmCfg_67.Location = New System.Drawing.Point(342, 675)
        Me.lblDmrSmCfg_67.Name = "lblDmrSmCfg_67"
        Me.lblDmrSmCfg_67.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_67.TabIndex = 134
        Me.lblDmrSmCfg_67.Tag = "67"
        Me.lblDmrSmCfg_67.Text = "lblDmrSmCfg_67"
        '
        'cboDmrSmCfg_67
        '
        Me.cboDmrSmCfg_67.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_67.FormattingEnabled = True
        Me.cboDmrSmCfg_67.Location = New System.Drawing.Point(498, 672)
        Me.cboDmrSmCfg_67.Name = "cboDmrSmCfg_67"
        Me.cboDmrSmCfg_67.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_67.TabIndex = 135
        Me.cboDmrSmCfg_67.Tag = "67"
        '
        'lblDmrSmCfg_68
        '
        Me.lblDmrSmCfg_68.Location = New System.Drawing.Point(672, 675)
        Me.lblDmrSmCfg_68.Name = "lblDmrSmCfg_68"
        Me.lblDmrSmCfg_68.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_68.TabIndex = 136
        Me.lblDmrSmCfg_68.Tag = "68"
        Me.lblDmrSmCfg_68.Text = "lblDmrSmCfg_68"
        '
        'cboDmrSmCfg_68
        '
        Me.cboDmrSmCfg_68.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_68.FormattingEnabled = True
        Me.cboDmrSmCfg_68.Location = New System.Drawing.Point(828, 672)
        Me.cboDmrSmCfg_68.Name = "cboDmrSmCfg_68"
        Me.cboDmrSmCfg_68.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_68.TabIndex = 137
        Me.cboDmrSmCfg_68.Tag = "68"
        '
        'lblDmrSmCfg_69
        '
        Me.lblDmrSmCfg_69.Location = New System.Drawing.Point(12, 705)
        Me.lblDmrSmCfg_69.Name = "lblDmrSmCfg_69"
        Me.lblDmrSmCfg_69.Size = New System.Drawing.Size(150, 20)
        Me.lblDmrSmCfg_69.TabIndex = 138
        Me.lblDmrSmCfg_69.Tag = "69"
        Me.lblDmrSmCfg_69.Text = "lblDmrSmCfg_69"
        '
        'cboDmrSmCfg_69
        '
        Me.cboDmrSmCfg_69.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrSmCfg_69.FormattingEnabled = True
        Me.cboDmrSmCfg_69.Location = New System.Drawing.Point(168, 702)
        Me.cboDmrSmCfg_69.Name = "cboDmrSmCfg_69"
        Me.cboDmrSmCfg_69.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrSmCfg_69.TabIndex = 139
        Me.cboDmrSmCfg_69.Tag = "69"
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
        'chkDmrSmCfg_0
        '
        Me.chkDmrSmCfg_0.Location = New System.Drawing.Point(12, 765)
        Me.chkDmrSmCfg_0.Name = "chkDmrSmCfg_0"
        Me.chkDmrSmCfg_0.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_0.TabIndex = 143
        Me.chkDmrSmCfg_0.Tag = "0"
        Me.chkDmrSmCfg_0.Text = "chkDmrSmCfg_0"
        Me.chkDmrSmCfg_0.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_1
        '
        Me.chkDmrSmCfg_1.Location = New System.Drawing.Point(342, 765)
        Me.chkDmrSmCfg_1.Name = "chkDmrSmCfg_1"
        Me.chkDmrSmCfg_1.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_1.TabIndex = 144
        Me.chkDmrSmCfg_1.Tag = "1"
        Me.chkDmrSmCfg_1.Text = "chkDmrSmCfg_1"
        Me.chkDmrSmCfg_1.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_2
        '
        Me.chkDmrSmCfg_2.Location = New System.Drawing.Point(672, 765)
        Me.chkDmrSmCfg_2.Name = "chkDmrSmCfg_2"
        Me.chkDmrSmCfg_2.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_2.TabIndex = 145
        Me.chkDmrSmCfg_2.Tag = "2"
        Me.chkDmrSmCfg_2.Text = "chkDmrSmCfg_2"
        Me.chkDmrSmCfg_2.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_3
        '
        Me.chkDmrSmCfg_3.Location = New System.Drawing.Point(12, 795)
        Me.chkDmrSmCfg_3.Name = "chkDmrSmCfg_3"
        Me.chkDmrSmCfg_3.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_3.TabIndex = 146
        Me.chkDmrSmCfg_3.Tag = "3"
        Me.chkDmrSmCfg_3.Text = "chkDmrSmCfg_3"
        Me.chkDmrSmCfg_3.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_4
        '
        Me.chkDmrSmCfg_4.Location = New System.Drawing.Point(342, 795)
        Me.chkDmrSmCfg_4.Name = "chkDmrSmCfg_4"
        Me.chkDmrSmCfg_4.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_4.TabIndex = 147
        Me.chkDmrSmCfg_4.Tag = "4"
        Me.chkDmrSmCfg_4.Text = "chkDmrSmCfg_4"
        Me.chkDmrSmCfg_4.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_5
        '
        Me.chkDmrSmCfg_5.Location = New System.Drawing.Point(672, 795)
        Me.chkDmrSmCfg_5.Name = "chkDmrSmCfg_5"
        Me.chkDmrSmCfg_5.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_5.TabIndex = 148
        Me.chkDmrSmCfg_5.Tag = "5"
        Me.chkDmrSmCfg_5.Text = "chkDmrSmCfg_5"
        Me.chkDmrSmCfg_5.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_6
        '
        Me.chkDmrSmCfg_6.Location = New System.Drawing.Point(12, 825)
        Me.chkDmrSmCfg_6.Name = "chkDmrSmCfg_6"
        Me.chkDmrSmCfg_6.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_6.TabIndex = 149
        Me.chkDmrSmCfg_6.Tag = "6"
        Me.chkDmrSmCfg_6.Text = "chkDmrSmCfg_6"
        Me.chkDmrSmCfg_6.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_7
        '
        Me.chkDmrSmCfg_7.Location = New System.Drawing.Point(342, 825)
        Me.chkDmrSmCfg_7.Name = "chkDmrSmCfg_7"
        Me.chkDmrSmCfg_7.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_7.TabIndex = 150
        Me.chkDmrSmCfg_7.Tag = "7"
        Me.chkDmrSmCfg_7.Text = "chkDmrSmCfg_7"
        Me.chkDmrSmCfg_7.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_8
        '
        Me.chkDmrSmCfg_8.Location = New System.Drawing.Point(672, 825)
        Me.chkDmrSmCfg_8.Name = "chkDmrSmCfg_8"
        Me.chkDmrSmCfg_8.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_8.TabIndex = 151
        Me.chkDmrSmCfg_8.Tag = "8"
        Me.chkDmrSmCfg_8.Text = "chkDmrSmCfg_8"
        Me.chkDmrSmCfg_8.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_9
        '
        Me.chkDmrSmCfg_9.Location = New System.Drawing.Point(12, 855)
        Me.chkDmrSmCfg_9.Name = "chkDmrSmCfg_9"
        Me.chkDmrSmCfg_9.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_9.TabIndex = 152
        Me.chkDmrSmCfg_9.Tag = "9"
        Me.chkDmrSmCfg_9.Text = "chkDmrSmCfg_9"
        Me.chkDmrSmCfg_9.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_10
        '
        Me.chkDmrSmCfg_10.Location = New System.Drawing.Point(342, 855)
        Me.chkDmrSmCfg_10.Name = "chkDmrSmCfg_10"
        Me.chkDmrSmCfg_10.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_10.TabIndex = 153
        Me.chkDmrSmCfg_10.Tag = "10"
        Me.chkDmrSmCfg_10.Text = "chkDmrSmCfg_10"
        Me.chkDmrSmCfg_10.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_11
        '
        Me.chkDmrSmCfg_11.Location = New System.Drawing.Point(672, 855)
        Me.chkDmrSmCfg_11.Name = "chkDmrSmCfg_11"
        Me.chkDmrSmCfg_11.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_11.TabIndex = 154
        Me.chkDmrSmCfg_11.Tag = "11"
        Me.chkDmrSmCfg_11.Text = "chkDmrSmCfg_11"
        Me.chkDmrSmCfg_11.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_12
        '
        Me.chkDmrSmCfg_12.Location = New System.Drawing.Point(12, 885)
        Me.chkDmrSmCfg_12.Name = "chkDmrSmCfg_12"
        Me.chkDmrSmCfg_12.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_12.TabIndex = 155
        Me.chkDmrSmCfg_12.Tag = "12"
        Me.chkDmrSmCfg_12.Text = "chkDmrSmCfg_12"
        Me.chkDmrSmCfg_12.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_13
        '
        Me.chkDmrSmCfg_13.Location = New System.Drawing.Point(342, 885)
        Me.chkDmrSmCfg_13.Name = "chkDmrSmCfg_13"
        Me.chkDmrSmCfg_13.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_13.TabIndex = 156
        Me.chkDmrSmCfg_13.Tag = "13"
        Me.chkDmrSmCfg_13.Text = "chkDmrSmCfg_13"
        Me.chkDmrSmCfg_13.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_14
        '
        Me.chkDmrSmCfg_14.Location = New System.Drawing.Point(672, 885)
        Me.chkDmrSmCfg_14.Name = "chkDmrSmCfg_14"
        Me.chkDmrSmCfg_14.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_14.TabIndex = 157
        Me.chkDmrSmCfg_14.Tag = "14"
        Me.chkDmrSmCfg_14.Text = "chkDmrSmCfg_14"
        Me.chkDmrSmCfg_14.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_15
        '
        Me.chkDmrSmCfg_15.Location = New System.Drawing.Point(12, 915)
        Me.chkDmrSmCfg_15.Name = "chkDmrSmCfg_15"
        Me.chkDmrSmCfg_15.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_15.TabIndex = 158
        Me.chkDmrSmCfg_15.Tag = "15"
        Me.chkDmrSmCfg_15.Text = "chkDmrSmCfg_15"
        Me.chkDmrSmCfg_15.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_16
        '
        Me.chkDmrSmCfg_16.Location = New System.Drawing.Point(342, 915)
        Me.chkDmrSmCfg_16.Name = "chkDmrSmCfg_16"
        Me.chkDmrSmCfg_16.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_16.TabIndex = 159
        Me.chkDmrSmCfg_16.Tag = "16"
        Me.chkDmrSmCfg_16.Text = "chkDmrSmCfg_16"
        Me.chkDmrSmCfg_16.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_17
        '
        Me.chkDmrSmCfg_17.Location = New System.Drawing.Point(672, 915)
        Me.chkDmrSmCfg_17.Name = "chkDmrSmCfg_17"
        Me.chkDmrSmCfg_17.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_17.TabIndex = 160
        Me.chkDmrSmCfg_17.Tag = "17"
        Me.chkDmrSmCfg_17.Text = "chkDmrSmCfg_17"
        Me.chkDmrSmCfg_17.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_18
        '
        Me.chkDmrSmCfg_18.Location = New System.Drawing.Point(12, 945)
        Me.chkDmrSmCfg_18.Name = "chkDmrSmCfg_18"
        Me.chkDmrSmCfg_18.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_18.TabIndex = 161
        Me.chkDmrSmCfg_18.Tag = "18"
        Me.chkDmrSmCfg_18.Text = "chkDmrSmCfg_18"
        Me.chkDmrSmCfg_18.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_19
        '
        Me.chkDmrSmCfg_19.Location = New System.Drawing.Point(342, 945)
        Me.chkDmrSmCfg_19.Name = "chkDmrSmCfg_19"
        Me.chkDmrSmCfg_19.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_19.TabIndex = 162
        Me.chkDmrSmCfg_19.Tag = "19"
        Me.chkDmrSmCfg_19.Text = "chkDmrSmCfg_19"
        Me.chkDmrSmCfg_19.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_20
        '
        Me.chkDmrSmCfg_20.Location = New System.Drawing.Point(672, 945)
        Me.chkDmrSmCfg_20.Name = "chkDmrSmCfg_20"
        Me.chkDmrSmCfg_20.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_20.TabIndex = 163
        Me.chkDmrSmCfg_20.Tag = "20"
        Me.chkDmrSmCfg_20.Text = "chkDmrSmCfg_20"
        Me.chkDmrSmCfg_20.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_21
        '
        Me.chkDmrSmCfg_21.Location = New System.Drawing.Point(12, 975)
        Me.chkDmrSmCfg_21.Name = "chkDmrSmCfg_21"
        Me.chkDmrSmCfg_21.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_21.TabIndex = 164
        Me.chkDmrSmCfg_21.Tag = "21"
        Me.chkDmrSmCfg_21.Text = "chkDmrSmCfg_21"
        Me.chkDmrSmCfg_21.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_22
        '
        Me.chkDmrSmCfg_22.Location = New System.Drawing.Point(342, 975)
        Me.chkDmrSmCfg_22.Name = "chkDmrSmCfg_22"
        Me.chkDmrSmCfg_22.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_22.TabIndex = 165
        Me.chkDmrSmCfg_22.Tag = "22"
        Me.chkDmrSmCfg_22.Text = "chkDmrSmCfg_22"
        Me.chkDmrSmCfg_22.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_23
        '
        Me.chkDmrSmCfg_23.Location = New System.Drawing.Point(672, 975)
        Me.chkDmrSmCfg_23.Name = "chkDmrSmCfg_23"
        Me.chkDmrSmCfg_23.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_23.TabIndex = 166
        Me.chkDmrSmCfg_23.Tag = "23"
        Me.chkDmrSmCfg_23.Text = "chkDmrSmCfg_23"
        Me.chkDmrSmCfg_23.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_24
        '
        Me.chkDmrSmCfg_24.Location = New System.Drawing.Point(12, 1005)
        Me.chkDmrSmCfg_24.Name = "chkDmrSmCfg_24"
        Me.chkDmrSmCfg_24.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_24.TabIndex = 167
        Me.chkDmrSmCfg_24.Tag = "24"
        Me.chkDmrSmCfg_24.Text = "chkDmrSmCfg_24"
        Me.chkDmrSmCfg_24.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_25
        '
        Me.chkDmrSmCfg_25.Location = New System.Drawing.Point(342, 1005)
        Me.chkDmrSmCfg_25.Name = "chkDmrSmCfg_25"
        Me.chkDmrSmCfg_25.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_25.TabIndex = 168
        Me.chkDmrSmCfg_25.Tag = "25"
        Me.chkDmrSmCfg_25.Text = "chkDmrSmCfg_25"
        Me.chkDmrSmCfg_25.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_26
        '
        Me.chkDmrSmCfg_26.Location = New System.Drawing.Point(672, 1005)
        Me.chkDmrSmCfg_26.Name = "chkDmrSmCfg_26"
        Me.chkDmrSmCfg_26.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_26.TabIndex = 169
        Me.chkDmrSmCfg_26.Tag = "26"
        Me.chkDmrSmCfg_26.Text = "chkDmrSmCfg_26"
        Me.chkDmrSmCfg_26.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_27
        '
        Me.chkDmrSmCfg_27.Location = New System.Drawing.Point(12, 1035)
        Me.chkDmrSmCfg_27.Name = "chkDmrSmCfg_27"
        Me.chkDmrSmCfg_27.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_27.TabIndex = 170
        Me.chkDmrSmCfg_27.Tag = "27"
        Me.chkDmrSmCfg_27.Text = "chkDmrSmCfg_27"
        Me.chkDmrSmCfg_27.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_28
        '
        Me.chkDmrSmCfg_28.Location = New System.Drawing.Point(342, 1035)
        Me.chkDmrSmCfg_28.Name = "chkDmrSmCfg_28"
        Me.chkDmrSmCfg_28.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_28.TabIndex = 171
        Me.chkDmrSmCfg_28.Tag = "28"
        Me.chkDmrSmCfg_28.Text = "chkDmrSmCfg_28"
        Me.chkDmrSmCfg_28.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_29
        '
        Me.chkDmrSmCfg_29.Location = New System.Drawing.Point(672, 1035)
        Me.chkDmrSmCfg_29.Name = "chkDmrSmCfg_29"
        Me.chkDmrSmCfg_29.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_29.TabIndex = 172
        Me.chkDmrSmCfg_29.Tag = "29"
        Me.chkDmrSmCfg_29.Text = "chkDmrSmCfg_29"
        Me.chkDmrSmCfg_29.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_30
        '
        Me.chkDmrSmCfg_30.Location = New System.Drawing.Point(12, 1065)
        Me.chkDmrSmCfg_30.Name = "chkDmrSmCfg_30"
        Me.chkDmrSmCfg_30.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_30.TabIndex = 173
        Me.chkDmrSmCfg_30.Tag = "30"
        Me.chkDmrSmCfg_30.Text = "chkDmrSmCfg_30"
        Me.chkDmrSmCfg_30.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_31
        '
        Me.chkDmrSmCfg_31.Location = New System.Drawing.Point(342, 1065)
        Me.chkDmrSmCfg_31.Name = "chkDmrSmCfg_31"
        Me.chkDmrSmCfg_31.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_31.TabIndex = 174
        Me.chkDmrSmCfg_31.Tag = "31"
        Me.chkDmrSmCfg_31.Text = "chkDmrSmCfg_31"
        Me.chkDmrSmCfg_31.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_32
        '
        Me.chkDmrSmCfg_32.Location = New System.Drawing.Point(672, 1065)
        Me.chkDmrSmCfg_32.Name = "chkDmrSmCfg_32"
        Me.chkDmrSmCfg_32.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_32.TabIndex = 175
        Me.chkDmrSmCfg_32.Tag = "32"
        Me.chkDmrSmCfg_32.Text = "chkDmrSmCfg_32"
        Me.chkDmrSmCfg_32.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_33
        '
        Me.chkDmrSmCfg_33.Location = New System.Drawing.Point(12, 1095)
        Me.chkDmrSmCfg_33.Name = "chkDmrSmCfg_33"
        Me.chkDmrSmCfg_33.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_33.TabIndex = 176
        Me.chkDmrSmCfg_33.Tag = "33"
        Me.chkDmrSmCfg_33.Text = "chkDmrSmCfg_33"
        Me.chkDmrSmCfg_33.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_34
        '
        Me.chkDmrSmCfg_34.Location = New System.Drawing.Point(342, 1095)
        Me.chkDmrSmCfg_34.Name = "chkDmrSmCfg_34"
        Me.chkDmrSmCfg_34.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_34.TabIndex = 177
        Me.chkDmrSmCfg_34.Tag = "34"
        Me.chkDmrSmCfg_34.Text = "chkDmrSmCfg_34"
        Me.chkDmrSmCfg_34.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_35
        '
        Me.chkDmrSmCfg_35.Location = New System.Drawing.Point(672, 1095)
        Me.chkDmrSmCfg_35.Name = "chkDmrSmCfg_35"
        Me.chkDmrSmCfg_35.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_35.TabIndex = 178
        Me.chkDmrSmCfg_35.Tag = "35"
        Me.chkDmrSmCfg_35.Text = "chkDmrSmCfg_35"
        Me.chkDmrSmCfg_35.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_36
        '
        Me.chkDmrSmCfg_36.Location = New System.Drawing.Point(12, 1125)
        Me.chkDmrSmCfg_36.Name = "chkDmrSmCfg_36"
        Me.chkDmrSmCfg_36.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_36.TabIndex = 179
        Me.chkDmrSmCfg_36.Tag = "36"
        Me.chkDmrSmCfg_36.Text = "chkDmrSmCfg_36"
        Me.chkDmrSmCfg_36.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_37
        '
        Me.chkDmrSmCfg_37.Location = New System.Drawing.Point(342, 1125)
        Me.chkDmrSmCfg_37.Name = "chkDmrSmCfg_37"
        Me.chkDmrSmCfg_37.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_37.TabIndex = 180
        Me.chkDmrSmCfg_37.Tag = "37"
        Me.chkDmrSmCfg_37.Text = "chkDmrSmCfg_37"
        Me.chkDmrSmCfg_37.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_38
        '
        Me.chkDmrSmCfg_38.Location = New System.Drawing.Point(672, 1125)
        Me.chkDmrSmCfg_38.Name = "chkDmrSmCfg_38"
        Me.chkDmrSmCfg_38.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_38.TabIndex = 181
        Me.chkDmrSmCfg_38.Tag = "38"
        Me.chkDmrSmCfg_38.Text = "chkDmrSmCfg_38"
        Me.chkDmrSmCfg_38.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_39
        '
        Me.chkDmrSmCfg_39.Location = New System.Drawing.Point(12, 1155)
        Me.chkDmrSmCfg_39.Name = "chkDmrSmCfg_39"
        Me.chkDmrSmCfg_39.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_39.TabIndex = 182
        Me.chkDmrSmCfg_39.Tag = "39"
        Me.chkDmrSmCfg_39.Text = "chkDmrSmCfg_39"
        Me.chkDmrSmCfg_39.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_40
        '
        Me.chkDmrSmCfg_40.Location = New System.Drawing.Point(342, 1155)
        Me.chkDmrSmCfg_40.Name = "chkDmrSmCfg_40"
        Me.chkDmrSmCfg_40.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_40.TabIndex = 183
        Me.chkDmrSmCfg_40.Tag = "40"
        Me.chkDmrSmCfg_40.Text = "chkDmrSmCfg_40"
        Me.chkDmrSmCfg_40.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_41
        '
        Me.chkDmrSmCfg_41.Location = New System.Drawing.Point(672, 1155)
        Me.chkDmrSmCfg_41.Name = "chkDmrSmCfg_41"
        Me.chkDmrSmCfg_41.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_41.TabIndex = 184
        Me.chkDmrSmCfg_41.Tag = "41"
        Me.chkDmrSmCfg_41.Text = "chkDmrSmCfg_41"
        Me.chkDmrSmCfg_41.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_42
        '
        Me.chkDmrSmCfg_42.Location = New System.Drawing.Point(12, 1185)
        Me.chkDmrSmCfg_42.Name = "chkDmrSmCfg_42"
        Me.chkDmrSmCfg_42.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_42.TabIndex = 185
        Me.chkDmrSmCfg_42.Tag = "42"
        Me.chkDmrSmCfg_42.Text = "chkDmrSmCfg_42"
        Me.chkDmrSmCfg_42.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_43
        '
        Me.chkDmrSmCfg_43.Location = New System.Drawing.Point(342, 1185)
        Me.chkDmrSmCfg_43.Name = "chkDmrSmCfg_43"
        Me.chkDmrSmCfg_43.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_43.TabIndex = 186
        Me.chkDmrSmCfg_43.Tag = "43"
        Me.chkDmrSmCfg_43.Text = "chkDmrSmCfg_43"
        Me.chkDmrSmCfg_43.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_44
        '
        Me.chkDmrSmCfg_44.Location = New System.Drawing.Point(672, 1185)
        Me.chkDmrSmCfg_44.Name = "chkDmrSmCfg_44"
        Me.chkDmrSmCfg_44.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_44.TabIndex = 187
        Me.chkDmrSmCfg_44.Tag = "44"
        Me.chkDmrSmCfg_44.Text = "chkDmrSmCfg_44"
        Me.chkDmrSmCfg_44.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_45
        '
        Me.chkDmrSmCfg_45.Location = New System.Drawing.Point(12, 1215)
        Me.chkDmrSmCfg_45.Name = "chkDmrSmCfg_45"
        Me.chkDmrSmCfg_45.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_45.TabIndex = 188
        Me.chkDmrSmCfg_45.Tag = "45"
        Me.chkDmrSmCfg_45.Text = "chkDmrSmCfg_45"
        Me.chkDmrSmCfg_45.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_46
        '
        Me.chkDmrSmCfg_46.Location = New System.Drawing.Point(342, 1215)
        Me.chkDmrSmCfg_46.Name = "chkDmrSmCfg_46"
        Me.chkDmrSmCfg_46.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_46.TabIndex = 189
        Me.chkDmrSmCfg_46.Tag = "46"
        Me.chkDmrSmCfg_46.Text = "chkDmrSmCfg_46"
        Me.chkDmrSmCfg_46.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_47
        '
        Me.chkDmrSmCfg_47.Location = New System.Drawing.Point(672, 1215)
        Me.chkDmrSmCfg_47.Name = "chkDmrSmCfg_47"
        Me.chkDmrSmCfg_47.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_47.TabIndex = 190
        Me.chkDmrSmCfg_47.Tag = "47"
        Me.chkDmrSmCfg_47.Text = "chkDmrSmCfg_47"
        Me.chkDmrSmCfg_47.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_48
        '
        Me.chkDmrSmCfg_48.Location = New System.Drawing.Point(12, 1245)
        Me.chkDmrSmCfg_48.Name = "chkDmrSmCfg_48"
        Me.chkDmrSmCfg_48.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_48.TabIndex = 191
        Me.chkDmrSmCfg_48.Tag = "48"
        Me.chkDmrSmCfg_48.Text = "chkDmrSmCfg_48"
        Me.chkDmrSmCfg_48.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_49
        '
        Me.chkDmrSmCfg_49.Location = New System.Drawing.Point(342, 1245)
        Me.chkDmrSmCfg_49.Name = "chkDmrSmCfg_49"
        Me.chkDmrSmCfg_49.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_49.TabIndex = 192
        Me.chkDmrSmCfg_49.Tag = "49"
        Me.chkDmrSmCfg_49.Text = "chkDmrSmCfg_49"
        Me.chkDmrSmCfg_49.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_50
        '
        Me.chkDmrSmCfg_50.Location = New System.Drawing.Point(672, 1245)
        Me.chkDmrSmCfg_50.Name = "chkDmrSmCfg_50"
        Me.chkDmrSmCfg_50.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_50.TabIndex = 193
        Me.chkDmrSmCfg_50.Tag = "50"
        Me.chkDmrSmCfg_50.Text = "chkDmrSmCfg_50"
        Me.chkDmrSmCfg_50.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_51
        '
        Me.chkDmrSmCfg_51.Location = New System.Drawing.Point(12, 1275)
        Me.chkDmrSmCfg_51.Name = "chkDmrSmCfg_51"
        Me.chkDmrSmCfg_51.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_51.TabIndex = 194
        Me.chkDmrSmCfg_51.Tag = "51"
        Me.chkDmrSmCfg_51.Text = "chkDmrSmCfg_51"
        Me.chkDmrSmCfg_51.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_52
        '
        Me.chkDmrSmCfg_52.Location = New System.Drawing.Point(342, 1275)
        Me.chkDmrSmCfg_52.Name = "chkDmrSmCfg_52"
        Me.chkDmrSmCfg_52.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_52.TabIndex = 195
        Me.chkDmrSmCfg_52.Tag = "52"
        Me.chkDmrSmCfg_52.Text = "chkDmrSmCfg_52"
        Me.chkDmrSmCfg_52.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_53
        '
        Me.chkDmrSmCfg_53.Location = New System.Drawing.Point(672, 1275)
        Me.chkDmrSmCfg_53.Name = "chkDmrSmCfg_53"
        Me.chkDmrSmCfg_53.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_53.TabIndex = 196
        Me.chkDmrSmCfg_53.Tag = "53"
        Me.chkDmrSmCfg_53.Text = "chkDmrSmCfg_53"
        Me.chkDmrSmCfg_53.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_54
        '
        Me.chkDmrSmCfg_54.Location = New System.Drawing.Point(12, 1305)
        Me.chkDmrSmCfg_54.Name = "chkDmrSmCfg_54"
        Me.chkDmrSmCfg_54.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_54.TabIndex = 197
        Me.chkDmrSmCfg_54.Tag = "54"
        Me.chkDmrSmCfg_54.Text = "chkDmrSmCfg_54"
        Me.chkDmrSmCfg_54.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_55
        '
        Me.chkDmrSmCfg_55.Location = New System.Drawing.Point(342, 1305)
        Me.chkDmrSmCfg_55.Name = "chkDmrSmCfg_55"
        Me.chkDmrSmCfg_55.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_55.TabIndex = 198
        Me.chkDmrSmCfg_55.Tag = "55"
        Me.chkDmrSmCfg_55.Text = "chkDmrSmCfg_55"
        Me.chkDmrSmCfg_55.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_56
        '
        Me.chkDmrSmCfg_56.Location = New System.Drawing.Point(672, 1305)
        Me.chkDmrSmCfg_56.Name = "chkDmrSmCfg_56"
        Me.chkDmrSmCfg_56.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_56.TabIndex = 199
        Me.chkDmrSmCfg_56.Tag = "56"
        Me.chkDmrSmCfg_56.Text = "chkDmrSmCfg_56"
        Me.chkDmrSmCfg_56.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_57
        '
        Me.chkDmrSmCfg_57.Location = New System.Drawing.Point(12, 1335)
        Me.chkDmrSmCfg_57.Name = "chkDmrSmCfg_57"
        Me.chkDmrSmCfg_57.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_57.TabIndex = 200
        Me.chkDmrSmCfg_57.Tag = "57"
        Me.chkDmrSmCfg_57.Text = "chkDmrSmCfg_57"
        Me.chkDmrSmCfg_57.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_58
        '
        Me.chkDmrSmCfg_58.Location = New System.Drawing.Point(342, 1335)
        Me.chkDmrSmCfg_58.Name = "chkDmrSmCfg_58"
        Me.chkDmrSmCfg_58.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_58.TabIndex = 201
        Me.chkDmrSmCfg_58.Tag = "58"
        Me.chkDmrSmCfg_58.Text = "chkDmrSmCfg_58"
        Me.chkDmrSmCfg_58.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_59
        '
        Me.chkDmrSmCfg_59.Location = New System.Drawing.Point(672, 1335)
        Me.chkDmrSmCfg_59.Name = "chkDmrSmCfg_59"
        Me.chkDmrSmCfg_59.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_59.TabIndex = 202
        Me.chkDmrSmCfg_59.Tag = "59"
        Me.chkDmrSmCfg_59.Text = "chkDmrSmCfg_59"
        Me.chkDmrSmCfg_59.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_60
        '
        Me.chkDmrSmCfg_60.Location = New System.Drawing.Point(12, 1365)
        Me.chkDmrSmCfg_60.Name = "chkDmrSmCfg_60"
        Me.chkDmrSmCfg_60.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_60.TabIndex = 203
        Me.chkDmrSmCfg_60.Tag = "60"
        Me.chkDmrSmCfg_60.Text = "chkDmrSmCfg_60"
        Me.chkDmrSmCfg_60.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_61
        '
        Me.chkDmrSmCfg_61.Location = New System.Drawing.Point(342, 1365)
        Me.chkDmrSmCfg_61.Name = "chkDmrSmCfg_61"
        Me.chkDmrSmCfg_61.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_61.TabIndex = 204
        Me.chkDmrSmCfg_61.Tag = "61"
        Me.chkDmrSmCfg_61.Text = "chkDmrSmCfg_61"
        Me.chkDmrSmCfg_61.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_62
        '
        Me.chkDmrSmCfg_62.Location = New System.Drawing.Point(672, 1365)
        Me.chkDmrSmCfg_62.Name = "chkDmrSmCfg_62"
        Me.chkDmrSmCfg_62.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_62.TabIndex = 205
        Me.chkDmrSmCfg_62.Tag = "62"
        Me.chkDmrSmCfg_62.Text = "chkDmrSmCfg_62"
        Me.chkDmrSmCfg_62.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_63
        '
        Me.chkDmrSmCfg_63.Location = New System.Drawing.Point(12, 1395)
        Me.chkDmrSmCfg_63.Name = "chkDmrSmCfg_63"
        Me.chkDmrSmCfg_63.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_63.TabIndex = 206
        Me.chkDmrSmCfg_63.Tag = "63"
        Me.chkDmrSmCfg_63.Text = "chkDmrSmCfg_63"
        Me.chkDmrSmCfg_63.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_64
        '
        Me.chkDmrSmCfg_64.Location = New System.Drawing.Point(342, 1395)
        Me.chkDmrSmCfg_64.Name = "chkDmrSmCfg_64"
        Me.chkDmrSmCfg_64.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_64.TabIndex = 207
        Me.chkDmrSmCfg_64.Tag = "64"
        Me.chkDmrSmCfg_64.Text = "chkDmrSmCfg_64"
        Me.chkDmrSmCfg_64.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_65
        '
        Me.chkDmrSmCfg_65.Location = New System.Drawing.Point(672, 1395)
        Me.chkDmrSmCfg_65.Name = "chkDmrSmCfg_65"
        Me.chkDmrSmCfg_65.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_65.TabIndex = 208
        Me.chkDmrSmCfg_65.Tag = "65"
        Me.chkDmrSmCfg_65.Text = "chkDmrSmCfg_65"
        Me.chkDmrSmCfg_65.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_66
        '
        Me.chkDmrSmCfg_66.Location = New System.Drawing.Point(12, 1425)
        Me.chkDmrSmCfg_66.Name = "chkDmrSmCfg_66"
        Me.chkDmrSmCfg_66.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_66.TabIndex = 209
        Me.chkDmrSmCfg_66.Tag = "66"
        Me.chkDmrSmCfg_66.Text = "chkDmrSmCfg_66"
        Me.chkDmrSmCfg_66.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_67
        '
        Me.chkDmrSmCfg_67.Location = New System.Drawing.Point(342, 1425)
        Me.chkDmrSmCfg_67.Name = "chkDmrSmCfg_67"
        Me.chkDmrSmCfg_67.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_67.TabIndex = 210
        Me.chkDmrSmCfg_67.Tag = "67"
        Me.chkDmrSmCfg_67.Text = "chkDmrSmCfg_67"
        Me.chkDmrSmCfg_67.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_68
        '
        Me.chkDmrSmCfg_68.Location = New System.Drawing.Point(672, 1425)
        Me.chkDmrSmCfg_68.Name = "chkDmrSmCfg_68"
        Me.chkDmrSmCfg_68.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_68.TabIndex = 211
        Me.chkDmrSmCfg_68.Tag = "68"
        Me.chkDmrSmCfg_68.Text = "chkDmrSmCfg_68"
        Me.chkDmrSmCfg_68.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_69
        '
        Me.chkDmrSmCfg_69.Location = New System.Drawing.Point(12, 1455)
        Me.chkDmrSmCfg_69.Name = "chkDmrSmCfg_69"
        Me.chkDmrSmCfg_69.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_69.TabIndex = 212
        Me.chkDmrSmCfg_69.Tag = "69"
        Me.chkDmrSmCfg_69.Text = "chkDmrSmCfg_69"
        Me.chkDmrSmCfg_69.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_70
        '
        Me.chkDmrSmCfg_70.Location = New System.Drawing.Point(342, 1455)
        Me.chkDmrSmCfg_70.Name = "chkDmrSmCfg_70"
        Me.chkDmrSmCfg_70.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_70.TabIndex = 213
        Me.chkDmrSmCfg_70.Tag = "70"
        Me.chkDmrSmCfg_70.Text = "chkDmrSmCfg_70"
        Me.chkDmrSmCfg_70.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_71
        '
        Me.chkDmrSmCfg_71.Location = New System.Drawing.Point(672, 1455)
        Me.chkDmrSmCfg_71.Name = "chkDmrSmCfg_71"
        Me.chkDmrSmCfg_71.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_71.TabIndex = 214
        Me.chkDmrSmCfg_71.Tag = "71"
        Me.chkDmrSmCfg_71.Text = "chkDmrSmCfg_71"
        Me.chkDmrSmCfg_71.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_72
        '
        Me.chkDmrSmCfg_72.Location = New System.Drawing.Point(12, 1485)
        Me.chkDmrSmCfg_72.Name = "chkDmrSmCfg_72"
        Me.chkDmrSmCfg_72.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_72.TabIndex = 215
        Me.chkDmrSmCfg_72.Tag = "72"
        Me.chkDmrSmCfg_72.Text = "chkDmrSmCfg_72"
        Me.chkDmrSmCfg_72.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_73
        '
        Me.chkDmrSmCfg_73.Location = New System.Drawing.Point(342, 1485)
        Me.chkDmrSmCfg_73.Name = "chkDmrSmCfg_73"
        Me.chkDmrSmCfg_73.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_73.TabIndex = 216
        Me.chkDmrSmCfg_73.Tag = "73"
        Me.chkDmrSmCfg_73.Text = "chkDmrSmCfg_73"
        Me.chkDmrSmCfg_73.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_74
        '
        Me.chkDmrSmCfg_74.Location = New System.Drawing.Point(672, 1485)
        Me.chkDmrSmCfg_74.Name = "chkDmrSmCfg_74"
        Me.chkDmrSmCfg_74.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_74.TabIndex = 217
        Me.chkDmrSmCfg_74.Tag = "74"
        Me.chkDmrSmCfg_74.Text = "chkDmrSmCfg_74"
        Me.chkDmrSmCfg_74.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_75
        '
        Me.chkDmrSmCfg_75.Location = New System.Drawing.Point(12, 1515)
        Me.chkDmrSmCfg_75.Name = "chkDmrSmCfg_75"
        Me.chkDmrSmCfg_75.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_75.TabIndex = 218
        Me.chkDmrSmCfg_75.Tag = "75"
        Me.chkDmrSmCfg_75.Text = "chkDmrSmCfg_75"
        Me.chkDmrSmCfg_75.UseVisualStyleBackColor = True
        '
        'chkDmrSmCfg_76
        '
        Me.chkDmrSmCfg_76.Location = New System.Drawing.Point(342, 1515)
        Me.chkDmrSmCfg_76.Name = "chkDmrSmCfg_76"
        Me.chkDmrSmCfg_76.Size = New System.Drawing.Size(310, 20)
        Me.chkDmrSmCfg_76.TabIndex = 219
        Me.chkDmrSmCfg_76.Tag = "76"
        Me.chkDmrSmCfg_76.Text = "chkDmrSmCfg_76"
        Me.chkDmrSmCfg_76.UseVisualStyleBackColor = True
        '
        'ttDmrSmCfg_0
        '
        Me.ttDmrSmCfg_0.Tag = "0"
        '
        'frmDmrSmCfg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1004, 720)
        Me.Controls.Add(Me.chkDmrSmCfg_76)
        Me.Controls.Add(Me.chkDmrSmCfg_75)
        Me.Controls.Add(Me.chkDmrSmCfg_74)
        Me.Controls.Add(Me.chkDmrSmCfg_73)
        Me.Controls.Add(Me.chkDmrSmCfg_72)
        Me.Controls.Add(Me.chkDmrSmCfg_71)
        Me.Controls.Add(Me.chkDmrSmCfg_70)
        Me.Controls.Add(Me.chkDmrSmCfg_69)
        Me.Controls.Add(Me.chkDmrSmCfg_68)
        Me.Controls.Add(Me.chkDmrSmCfg_67)
        Me.Controls.Add(Me.chkDmrSmCfg_66)
        Me.Controls.Add(Me.chkDmrSmCfg_65)
        Me.Controls.Add(Me.chkDmrSmCfg_64)
        Me.Controls.Add(Me.chkDmrSmCfg_63)
        Me.Controls.Add(Me.chkDmrSmCfg_62)
        Me.Controls.Add(Me.chkDmrSmCfg_61)
        Me.Controls.Add(Me.chkDmrSmCfg_60)
        Me.Controls.Add(Me.chkDmrSmCfg_59)
        Me.Controls.Add(Me.chkDmrSmCfg_58)
        Me.Controls.Add(Me.chkDmrSmCfg_57)
        Me.Controls.Add(Me.chkDmrSmCfg_56)
        Me.Controls.Add(Me.chkDmrSmCfg_55)
        Me.Controls.Add(Me.chkDmrSmCfg_54)
        Me.Controls.Add(Me.chkDmrSmCfg_53)
        Me.Controls.Add(Me.chkDmrSmCfg_52)
        Me.Controls.Add(Me.chkDmrSmCfg_51)
        Me.Controls.Add(Me.chkDmrSmCfg_50)
        Me.Controls.Add(Me.chkDmrSmCfg_49)
        Me.Controls.Add(Me.chkDmrSmCfg_48)
        Me.Controls.Add(Me.chkDmrSmCfg_47)
        Me.Controls.Add(Me.chkDmrSmCfg_46)
        Me.Controls.Add(Me.chkDmrSmCfg_45)
        Me.Controls.Add(Me.chkDmrSmCfg_44)
        Me.Controls.Add(Me.chkDmrSmCfg_43)
        Me.Controls.Add(Me.chkDmrSmCfg_42)
        Me.Controls.Add(Me.chkDmrSmCfg_41)
        Me.Controls.Add(Me.chkDmrSmCfg_40)
        Me.Controls.Add(Me.chkDmrSmCfg_39)
        Me.Controls.Add(Me.chkDmrSmCfg_38)
        Me.Controls.Add(Me.chkDmrSmCfg_37)
        Me.Controls.Add(Me.chkDmrSmCfg_36)
        Me.Controls.Add(Me.chkDmrSmCfg_35)
        Me.Controls.Add(Me.chkDmrSmCfg_34)
        Me.Controls.Add(Me.chkDmrSmCfg_33)
        Me.Controls.Add(Me.chkDmrSmCfg_32)
        Me.Controls.Add(Me.chkDmrSmCfg_31)
        Me.Controls.Add(Me.chkDmrSmCfg_30)
        Me.Controls.Add(Me.chkDmrSmCfg_29)
        Me.Controls.Add(Me.chkDmrSmCfg_28)
        Me.Controls.Add(Me.chkDmrSmCfg_27)
        Me.Controls.Add(Me.chkDmrSmCfg_26)
        Me.Controls.Add(Me.chkDmrSmCfg_25)
        Me.Controls.Add(Me.chkDmrSmCfg_24)
        Me.Controls.Add(Me.chkDmrSmCfg_23)
        Me.Controls.Add(Me.chkDmrSmCfg_22)
        Me.Controls.Add(Me.chkDmrSmCfg_21)
        Me.Controls.Add(Me.chkDmrSmCfg_20)
        Me.Controls.Add(Me.chkDmrSmCfg_19)
        Me.Controls.Add(Me.chkDmrSmCfg_18)
        Me.Controls.Add(Me.chkDmrSmCfg_17)
        Me.Controls.Add(Me.chkDmrSmCfg_16)
        Me.Controls.Add(Me.chkDmrSmCfg_15)
        Me.Controls.Add(Me.chkDmrSmCfg_14)
        Me.Controls.Add(Me.chkDmrSmCfg_13)
        Me.Controls.Add(Me.chkDmrSmCfg_12)
        Me.Controls.Add(Me.chkDmrSmCfg_11)
        Me.Controls.Add(Me.chkDmrSmCfg_10)
        Me.Controls.Add(Me.chkDmrSmCfg_9)
        Me.Controls.Add(Me.chkDmrSmCfg_8)
        Me.Controls.Add(Me.chkDmrSmCfg_7)
        Me.Controls.Add(Me.chkDmrSmCfg_6)
        Me.Controls.Add(Me.chkDmrSmCfg_5)
        Me.Controls.Add(Me.chkDmrSmCfg_4)
        Me.Controls.Add(Me.chkDmrSmCfg_3)
        Me.Controls.Add(Me.chkDmrSmCfg_2)
        Me.Controls.Add(Me.chkDmrSmCfg_1)
        Me.Controls.Add(Me.chkDmrSmCfg_0)
        Me.Controls.Add(Me.lblSmConfig_Rent_1)
        Me.Controls.Add(Me.cboSmConfig_Rent_0)
        Me.Controls.Add(Me.lblSmConfig_Rent_0)
        Me.Controls.Add(Me.cboDmrSmCfg_69)
        Me.Controls.Add(Me.lblDmrSmCfg_69)
        Me.Controls.Add(Me.cboDmrSmCfg_68)
        Me.Controls.Add(Me.lblDmrSmCfg_68)
        Me.Controls.Add(Me.cboDmrSmCfg_67)
        Me.Controls.Add(Me.lblDmrSmCfg_67)
        Me.Controls.Add(Me.cboDmrSmCfg_66)
        Me.Controls.Add(Me.lblDmrSmCfg_66)
        Me.Controls.Add(Me.cboDmrSmCfg_65)
        Me.Controls.Add(Me.lblDmrSmCfg_65)
        Me.Controls.Add(Me.cboDmrSmCfg_64)
        Me.Controls.Add(Me.lblDmrSmCfg_64)
        Me.Controls.Add(Me.cboDmrSmCfg_63)
        Me.Controls.Add(Me.lblDmrSmCfg_63)
        Me.Controls.Add(Me.cboDmrSmCfg_62)
        Me.Controls.Add(Me.lblDmrSmCfg_62)
        Me.Controls.Add(Me.cboDmrSmCfg_61)
        Me.Controls.Add(Me.lblDmrSmCfg_61)
        Me.Controls.Add(Me.cboDmrSmCfg_60)
        Me.Controls.Add(Me.lblDmrSmCfg_60)
        Me.Controls.Add(Me.cboDmrSmCfg_59)
        Me.Controls.Add(Me.lblDmrSmCfg_59)
        Me.Controls.Add(Me.cboDmrSmCfg_58)
        Me.Controls.Add(Me.lblDmrSmCfg_58)
        Me.Controls.Add(Me.cboDmrSmCfg_57)
        Me.Controls.Add(Me.lblDmrSmCfg_57)
        Me.Controls.Add(Me.cboDmrSmCfg_56)
        Me.Controls.Add(Me.lblDmrSmCfg_56)
        Me.Controls.Add(Me.cboDmrSmCfg_55)
        Me.Controls.Add(Me.lblDmrSmCfg_55)
        Me.Controls.Add(Me.cboDmrSmCfg_54)
        Me.Controls.Add(Me.lblDmrSmCfg_54)
        Me.Controls.Add(Me.cboDmrSmCfg_53)
        Me.Controls.Add(Me.lblDmrSmCfg_53)
        Me.Controls.Add(Me.cboDmrSmCfg_52)
        Me.Controls.Add(Me.lblDmrSmCfg_52)
        Me.Controls.Add(Me.cboDmrSmCfg_51)
        Me.Controls.Add(Me.lblDmrSmCfg_51)
        Me.Controls.Add(Me.cboDmrSmCfg_50)
        Me.Controls.Add(Me.lblDmrSmCfg_50)
        Me.Controls.Add(Me.cboDmrSmCfg_49)
        Me.Controls.Add(Me.lblDmrSmCfg_49)
        Me.Controls.Add(Me.cboDmrSmCfg_48)
        Me.Controls.Add(Me.lblDmrSmCfg_48)
        Me.Controls.Add(Me.cboDmrSmCfg_47)
        Me.Controls.Add(Me.lblDmrSmCfg_47)
        Me.Controls.Add(Me.cboDmrSmCfg_46)
        Me.Controls.Add(Me.lblDmrSmCfg_46)
        Me.Controls.Add(Me.cboDmrSmCfg_45)
        Me.Controls.Add(Me.lblDmrSmCfg_45)
        Me.Controls.Add(Me.cboDmrSmCfg_44)
        Me.Controls.Add(Me.lblDmrSmCfg_44)
        Me.Controls.Add(Me.cboDmrSmCfg_43)
        Me.Controls.Add(Me.lblDmrSmCfg_43)
        Me.Controls.Add(Me.cboDmrSmCfg_42)
        Me.Controls.Add(Me.lblDmrSmCfg_42)
        Me.Controls.Add(Me.cboDmrSmCfg_41)
        Me.Controls.Add(Me.lblDmrSmCfg_41)
        Me.Controls.Add(Me.cboDmrSmCfg_40)
        Me.Controls.Add(Me.lblDmrSmCfg_40)
        Me.Controls.Add(Me.cboDmrSmCfg_39)
        Me.Controls.Add(Me.lblDmrSmCfg_39)
        Me.Controls.Add(Me.cboDmrSmCfg_38)
        Me.Controls.Add(Me.lblDmrSmCfg_38)
        Me.Controls.Add(Me.cboDmrSmCfg_37)
        Me.Controls.Add(Me.lblDmrSmCfg_37)
        Me.Controls.Add(Me.cboDmrSmCfg_36)
        Me.Controls.Add(Me.lblDmrSmCfg_36)
        Me.Controls.Add(Me.cboDmrSmCfg_35)
        Me.Controls.Add(Me.lblDmrSmCfg_35)
        Me.Controls.Add(Me.cboDmrSmCfg_34)
        Me.Controls.Add(Me.lblDmrSmCfg_34)
        Me.Controls.Add(Me.cboDmrSmCfg_33)
        Me.Controls.Add(Me.lblDmrSmCfg_33)
        Me.Controls.Add(Me.cboDmrSmCfg_32)
        Me.Controls.Add(Me.lblDmrSmCfg_32)
        Me.Controls.Add(Me.cboDmrSmCfg_31)
        Me.Controls.Add(Me.lblDmrSmCfg_31)
        Me.Controls.Add(Me.cboDmrSmCfg_30)
        Me.Controls.Add(Me.lblDmrSmCfg_30)
        Me.Controls.Add(Me.cboDmrSmCfg_29)
        Me.Controls.Add(Me.lblDmrSmCfg_29)
        Me.Controls.Add(Me.cboDmrSmCfg_28)
        Me.Controls.Add(Me.lblDmrSmCfg_28)
        Me.Controls.Add(Me.cboDmrSmCfg_27)
        Me.Controls.Add(Me.lblDmrSmCfg_27)
        Me.Controls.Add(Me.cboDmrSmCfg_26)
        Me.Controls.Add(Me.lblDmrSmCfg_26)
        Me.Controls.Add(Me.cboDmrSmCfg_25)
        Me.Controls.Add(Me.lblDmrSmCfg_25)
        Me.Controls.Add(Me.cboDmrSmCfg_24)
        Me.Controls.Add(Me.lblDmrSmCfg_24)
        Me.Controls.Add(Me.cboDmrSmCfg_23)
        Me.Controls.Add(Me.lblDmrSmCfg_23)
        Me.Controls.Add(Me.cboDmrSmCfg_22)
        Me.Controls.Add(Me.lblDmrSmCfg_22)
        Me.Controls.Add(Me.cboDmrSmCfg_21)
        Me.Controls.Add(Me.lblDmrSmCfg_21)
        Me.Controls.Add(Me.cboDmrSmCfg_20)
        Me.Controls.Add(Me.lblDmrSmCfg_20)
        Me.Controls.Add(Me.cboDmrSmCfg_19)
        Me.Controls.Add(Me.lblDmrSmCfg_19)
        Me.Controls.Add(Me.cboDmrSmCfg_18)
        Me.Controls.Add(Me.lblDmrSmCfg_18)
        Me.Controls.Add(Me.cboDmrSmCfg_17)
        Me.Controls.Add(Me.lblDmrSmCfg_17)
        Me.Controls.Add(Me.cboDmrSmCfg_16)
        Me.Controls.Add(Me.lblDmrSmCfg_16)
        Me.Controls.Add(Me.cboDmrSmCfg_15)
        Me.Controls.Add(Me.lblDmrSmCfg_15)
        Me.Controls.Add(Me.cboDmrSmCfg_14)
        Me.Controls.Add(Me.lblDmrSmCfg_14)
        Me.Controls.Add(Me.cboDmrSmCfg_13)
        Me.Controls.Add(Me.lblDmrSmCfg_13)
        Me.Controls.Add(Me.cboDmrSmCfg_12)
        Me.Controls.Add(Me.lblDmrSmCfg_12)
        Me.Controls.Add(Me.cboDmrSmCfg_11)
        Me.Controls.Add(Me.lblDmrSmCfg_11)
        Me.Controls.Add(Me.cboDmrSmCfg_10)
        Me.Controls.Add(Me.lblDmrSmCfg_10)
        Me.Controls.Add(Me.cboDmrSmCfg_9)
        Me.Controls.Add(Me.lblDmrSmCfg_9)
        Me.Controls.Add(Me.cboDmrSmCfg_8)
        Me.Controls.Add(Me.lblDmrSmCfg_8)
        Me.Controls.Add(Me.cboDmrSmCfg_7)
        Me.Controls.Add(Me.lblDmrSmCfg_7)
        Me.Controls.Add(Me.cboDmrSmCfg_6)
        Me.Controls.Add(Me.lblDmrSmCfg_6)
        Me.Controls.Add(Me.cboDmrSmCfg_5)
        Me.Controls.Add(Me.lblDmrSmCfg_5)
        Me.Controls.Add(Me.cboDmrSmCfg_4)
        Me.Controls.Add(Me.lblDmrSmCfg_4)
        Me.Controls.Add(Me.cboDmrSmCfg_3)
        Me.Controls.Add(Me.lblDmrSmCfg_3)
        Me.Controls.Add(Me.cboDmrSmCfg_2)
        Me.Controls.Add(Me.lblDmrSmCfg_2)
        Me.Controls.Add(Me.cboDmrSmCfg_1)
        Me.Controls.Add(Me.lblDmrSmCfg_1)
        Me.Controls.Add(Me.cboDmrSmCfg_0)
        Me.Controls.Add(Me.lblDmrSmCfg_0)
        Me.Name = "frmDmrSmCfg"
        Me.Text = "frmDmrSmCfg"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDmrSmCfg_0 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_1 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_2 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_3 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_4 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_5 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_6 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_7 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_8 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_8 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_9 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_9 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_10 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_10 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_11 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_11 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_12 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_12 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_13 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_13 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_14 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_14 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_15 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_15 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_16 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_16 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_17 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_17 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_18 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_18 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_19 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_19 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_20 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_20 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_21 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_21 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_22 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_22 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_23 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_23 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_24 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_24 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_25 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_25 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_26 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_26 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_27 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_27 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_28 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_28 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_29 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_29 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_30 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_30 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_31 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_31 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_32 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_32 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_33 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_33 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_34 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_34 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_35 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_35 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_36 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_36 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_37 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_37 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_38 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_38 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_39 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_39 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_40 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_40 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_41 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_41 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_42 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_42 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_43 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_43 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_44 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_44 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_45 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_45 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_46 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_46 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_47 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_47 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_48 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_48 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_49 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_49 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_50 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_50 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_51 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_51 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_52 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_52 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_53 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_53 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_54 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_54 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_55 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_55 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_56 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_56 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_57 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_57 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_58 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_58 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_59 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_59 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_60 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_60 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_61 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_61 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_62 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_62 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_63 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_63 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_64 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_64 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_65 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_65 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_66 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_66 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_67 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_67 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_68 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_68 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDmrSmCfg_69 As System.Windows.Forms.Label
    Friend WithEvents cboDmrSmCfg_69 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_Rent_0 As System.Windows.Forms.Label
    Friend WithEvents cboSmConfig_Rent_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSmConfig_Rent_1 As System.Windows.Forms.Label
    Friend WithEvents chkDmrSmCfg_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_13 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_14 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_15 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_16 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_17 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_18 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_19 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_20 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_21 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_22 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_23 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_24 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_25 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_26 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_27 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_28 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_29 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_30 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_31 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_32 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_33 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_34 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_35 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_36 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_37 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_38 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_39 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_40 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_41 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_42 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_43 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_44 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_45 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_46 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_47 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_48 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_49 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_50 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_51 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_52 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_53 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_54 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_55 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_56 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_57 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_58 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_59 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_60 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_61 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_62 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_63 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_64 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_65 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_66 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_67 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_68 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_69 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_70 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_71 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_72 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_73 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_74 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_75 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDmrSmCfg_76 As System.Windows.Forms.CheckBox
    Friend WithEvents ttDmrSmCfg_0 As System.Windows.Forms.ToolTip
End Class
