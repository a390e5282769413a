<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatVisual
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
        Me.cboDatVisual_1 = New System.Windows.Forms.ComboBox()
        Me.cboDatVisual_UV688_0 = New System.Windows.Forms.ComboBox()
        Me.cboDatVisual_UV688_1 = New System.Windows.Forms.ComboBox()
        Me.lblDatVisual_0 = New System.Windows.Forms.Label()
        Me.lblDatVisual_10 = New System.Windows.Forms.Label()
        Me.lblDatVisual_11 = New System.Windows.Forms.Label()
        Me.lblDatVisual_12 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_0 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_1 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_2 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_2T = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_3 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_4 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_5 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_5T = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_6 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_10 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_11 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_12 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_13 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_14 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_15 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_A_Grp_2 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_A_Grp_5 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_A_Grp_75 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_A_Grp_Arr = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_A_Grp_Channel = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_A_Grp_Fre = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_A_Grp_Triangle = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_A_Grp_Xing = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_Add = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_B_Grp_2 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_B_Grp_5 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_B_Grp_75 = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_B_Grp_Arr = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_B_Grp_Channel = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_B_Grp_Fre = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_B_Grp_Triangle = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_B_Grp_Xing = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_CT = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_DCS = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_Dollar = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_DTMF = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_F = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_K = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_L = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_M = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_N = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_P = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_R = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_Radio = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_S = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_Sub = New System.Windows.Forms.Label()
        Me.lblLcdSim_UV688_Vox = New System.Windows.Forms.Label()
        Me.chkDatVisual_1 = New System.Windows.Forms.CheckBox()
        Me.btnDatVisual_0 = New System.Windows.Forms.Button()
        Me.btnDatVisual_100 = New System.Windows.Forms.Button()
        Me.listboxDatVisual_0 = New System.Windows.Forms.ListBox()
        Me.tmrDatVisual_0 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'cboDatVisual_1
        '
        Me.cboDatVisual_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDatVisual_1.FormattingEnabled = True
        Me.cboDatVisual_1.Location = New System.Drawing.Point(12, 12)
        Me.cboDatVisual_1.Name = "cboDatVisual_1"
        Me.cboDatVisual_1.Size = New System.Drawing.Size(160, 20)
        Me.cboDatVisual_1.TabIndex = 0
        Me.cboDatVisual_1.Tag = "1"
        '
        'cboDatVisual_UV688_0
        '
        Me.cboDatVisual_UV688_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDatVisual_UV688_0.FormattingEnabled = True
        Me.cboDatVisual_UV688_0.Location = New System.Drawing.Point(342, 12)
        Me.cboDatVisual_UV688_0.Name = "cboDatVisual_UV688_0"
        Me.cboDatVisual_UV688_0.Size = New System.Drawing.Size(160, 20)
        Me.cboDatVisual_UV688_0.TabIndex = 1
        Me.cboDatVisual_UV688_0.Tag = "0"
        '
        'cboDatVisual_UV688_1
        '
        Me.cboDatVisual_UV688_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDatVisual_UV688_1.FormattingEnabled = True
        Me.cboDatVisual_UV688_1.Location = New System.Drawing.Point(672, 12)
        Me.cboDatVisual_UV688_1.Name = "cboDatVisual_UV688_1"
        Me.cboDatVisual_UV688_1.Size = New System.Drawing.Size(160, 20)
        Me.cboDatVisual_UV688_1.TabIndex = 2
        Me.cboDatVisual_UV688_1.Tag = "1"
        '
        'lblDatVisual_0
        '
        Me.lblDatVisual_0.Location = New System.Drawing.Point(12, 45)
        Me.lblDatVisual_0.Name = "lblDatVisual_0"
        Me.lblDatVisual_0.Size = New System.Drawing.Size(310, 20)
        Me.lblDatVisual_0.TabIndex = 3
        Me.lblDatVisual_0.Tag = "0"
        Me.lblDatVisual_0.Text = "lblDatVisual_0"
        '
        'lblDatVisual_10
        '
        Me.lblDatVisual_10.Location = New System.Drawing.Point(342, 45)
        Me.lblDatVisual_10.Name = "lblDatVisual_10"
        Me.lblDatVisual_10.Size = New System.Drawing.Size(310, 20)
        Me.lblDatVisual_10.TabIndex = 4
        Me.lblDatVisual_10.Tag = "10"
        Me.lblDatVisual_10.Text = "lblDatVisual_10"
        '
        'lblDatVisual_11
        '
        Me.lblDatVisual_11.Location = New System.Drawing.Point(672, 45)
        Me.lblDatVisual_11.Name = "lblDatVisual_11"
        Me.lblDatVisual_11.Size = New System.Drawing.Size(310, 20)
        Me.lblDatVisual_11.TabIndex = 5
        Me.lblDatVisual_11.Tag = "11"
        Me.lblDatVisual_11.Text = "lblDatVisual_11"
        '
        'lblDatVisual_12
        '
        Me.lblDatVisual_12.Location = New System.Drawing.Point(12, 75)
        Me.lblDatVisual_12.Name = "lblDatVisual_12"
        Me.lblDatVisual_12.Size = New System.Drawing.Size(310, 20)
        Me.lblDatVisual_12.TabIndex = 6
        Me.lblDatVisual_12.Tag = "12"
        Me.lblDatVisual_12.Text = "lblDatVisual_12"
        '
        'lblLcdSim_UV688_0
        '
        Me.lblLcdSim_UV688_0.Location = New System.Drawing.Point(342, 75)
        Me.lblLcdSim_UV688_0.Name = "lblLcdSim_UV688_0"
        Me.lblLcdSim_UV688_0.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_0.TabIndex = 7
        Me.lblLcdSim_UV688_0.Tag = "0"
        Me.lblLcdSim_UV688_0.Text = "lblLcdSim_UV688_0"
        '
        'lblLcdSim_UV688_1
        '
        Me.lblLcdSim_UV688_1.Location = New System.Drawing.Point(672, 75)
        Me.lblLcdSim_UV688_1.Name = "lblLcdSim_UV688_1"
        Me.lblLcdSim_UV688_1.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_1.TabIndex = 8
        Me.lblLcdSim_UV688_1.Tag = "1"
        Me.lblLcdSim_UV688_1.Text = "lblLcdSim_UV688_1"
        '
        'lblLcdSim_UV688_2
        '
        Me.lblLcdSim_UV688_2.Location = New System.Drawing.Point(12, 105)
        Me.lblLcdSim_UV688_2.Name = "lblLcdSim_UV688_2"
        Me.lblLcdSim_UV688_2.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_2.TabIndex = 9
        Me.lblLcdSim_UV688_2.Tag = "2"
        Me.lblLcdSim_UV688_2.Text = "lblLcdSim_UV688_2"
        '
        'lblLcdSim_UV688_2T
        '
        Me.lblLcdSim_UV688_2T.Location = New System.Drawing.Point(342, 105)
        Me.lblLcdSim_UV688_2T.Name = "lblLcdSim_UV688_2T"
        Me.lblLcdSim_UV688_2T.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_2T.TabIndex = 10
        Me.lblLcdSim_UV688_2T.Text = "lblLcdSim_UV688_2T"
        '
        'lblLcdSim_UV688_3
        '
        Me.lblLcdSim_UV688_3.Location = New System.Drawing.Point(672, 105)
        Me.lblLcdSim_UV688_3.Name = "lblLcdSim_UV688_3"
        Me.lblLcdSim_UV688_3.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_3.TabIndex = 11
        Me.lblLcdSim_UV688_3.Tag = "3"
        Me.lblLcdSim_UV688_3.Text = "lblLcdSim_UV688_3"
        '
        'lblLcdSim_UV688_4
        '
        Me.lblLcdSim_UV688_4.Location = New System.Drawing.Point(12, 135)
        Me.lblLcdSim_UV688_4.Name = "lblLcdSim_UV688_4"
        Me.lblLcdSim_UV688_4.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_4.TabIndex = 12
        Me.lblLcdSim_UV688_4.Tag = "4"
        Me.lblLcdSim_UV688_4.Text = "lblLcdSim_UV688_4"
        '
        'lblLcdSim_UV688_5
        '
        Me.lblLcdSim_UV688_5.Location = New System.Drawing.Point(342, 135)
        Me.lblLcdSim_UV688_5.Name = "lblLcdSim_UV688_5"
        Me.lblLcdSim_UV688_5.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_5.TabIndex = 13
        Me.lblLcdSim_UV688_5.Tag = "5"
        Me.lblLcdSim_UV688_5.Text = "lblLcdSim_UV688_5"
        '
        'lblLcdSim_UV688_5T
        '
        Me.lblLcdSim_UV688_5T.Location = New System.Drawing.Point(672, 135)
        Me.lblLcdSim_UV688_5T.Name = "lblLcdSim_UV688_5T"
        Me.lblLcdSim_UV688_5T.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_5T.TabIndex = 14
        Me.lblLcdSim_UV688_5T.Text = "lblLcdSim_UV688_5T"
        '
        'lblLcdSim_UV688_6
        '
        Me.lblLcdSim_UV688_6.Location = New System.Drawing.Point(12, 165)
        Me.lblLcdSim_UV688_6.Name = "lblLcdSim_UV688_6"
        Me.lblLcdSim_UV688_6.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_6.TabIndex = 15
        Me.lblLcdSim_UV688_6.Tag = "6"
        Me.lblLcdSim_UV688_6.Text = "lblLcdSim_UV688_6"
        '
        'lblLcdSim_UV688_10
        '
        Me.lblLcdSim_UV688_10.Location = New System.Drawing.Point(342, 165)
        Me.lblLcdSim_UV688_10.Name = "lblLcdSim_UV688_10"
        Me.lblLcdSim_UV688_10.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_10.TabIndex = 16
        Me.lblLcdSim_UV688_10.Tag = "10"
        Me.lblLcdSim_UV688_10.Text = "lblLcdSim_UV688_10"
        '
        'lblLcdSim_UV688_11
        '
        Me.lblLcdSim_UV688_11.Location = New System.Drawing.Point(672, 165)
        Me.lblLcdSim_UV688_11.Name = "lblLcdSim_UV688_11"
        Me.lblLcdSim_UV688_11.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_11.TabIndex = 17
        Me.lblLcdSim_UV688_11.Tag = "11"
        Me.lblLcdSim_UV688_11.Text = "lblLcdSim_UV688_11"
        '
        'lblLcdSim_UV688_12
        '
        Me.lblLcdSim_UV688_12.Location = New System.Drawing.Point(12, 195)
        Me.lblLcdSim_UV688_12.Name = "lblLcdSim_UV688_12"
        Me.lblLcdSim_UV688_12.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_12.TabIndex = 18
        Me.lblLcdSim_UV688_12.Tag = "12"
        Me.lblLcdSim_UV688_12.Text = "lblLcdSim_UV688_12"
        '
        'lblLcdSim_UV688_13
        '
        Me.lblLcdSim_UV688_13.Location = New System.Drawing.Point(342, 195)
        Me.lblLcdSim_UV688_13.Name = "lblLcdSim_UV688_13"
        Me.lblLcdSim_UV688_13.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_13.TabIndex = 19
        Me.lblLcdSim_UV688_13.Tag = "13"
        Me.lblLcdSim_UV688_13.Text = "lblLcdSim_UV688_13"
        '
        'lblLcdSim_UV688_14
        '
        Me.lblLcdSim_UV688_14.Location = New System.Drawing.Point(672, 195)
        Me.lblLcdSim_UV688_14.Name = "lblLcdSim_UV688_14"
        Me.lblLcdSim_UV688_14.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_14.TabIndex = 20
        Me.lblLcdSim_UV688_14.Tag = "14"
        Me.lblLcdSim_UV688_14.Text = "lblLcdSim_UV688_14"
        '
        'lblLcdSim_UV688_15
        '
        Me.lblLcdSim_UV688_15.Location = New System.Drawing.Point(12, 225)
        Me.lblLcdSim_UV688_15.Name = "lblLcdSim_UV688_15"
        Me.lblLcdSim_UV688_15.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_15.TabIndex = 21
        Me.lblLcdSim_UV688_15.Tag = "15"
        Me.lblLcdSim_UV688_15.Text = "lblLcdSim_UV688_15"
        '
        'lblLcdSim_UV688_A_Grp_2
        '
        Me.lblLcdSim_UV688_A_Grp_2.Location = New System.Drawing.Point(342, 225)
        Me.lblLcdSim_UV688_A_Grp_2.Name = "lblLcdSim_UV688_A_Grp_2"
        Me.lblLcdSim_UV688_A_Grp_2.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_A_Grp_2.TabIndex = 22
        Me.lblLcdSim_UV688_A_Grp_2.Tag = "2"
        Me.lblLcdSim_UV688_A_Grp_2.Text = "lblLcdSim_UV688_A_Grp_2"
        '
        'lblLcdSim_UV688_A_Grp_5
        '
        Me.lblLcdSim_UV688_A_Grp_5.Location = New System.Drawing.Point(672, 225)
        Me.lblLcdSim_UV688_A_Grp_5.Name = "lblLcdSim_UV688_A_Grp_5"
        Me.lblLcdSim_UV688_A_Grp_5.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_A_Grp_5.TabIndex = 23
        Me.lblLcdSim_UV688_A_Grp_5.Tag = "5"
        Me.lblLcdSim_UV688_A_Grp_5.Text = "lblLcdSim_UV688_A_Grp_5"
        '
        'lblLcdSim_UV688_A_Grp_75
        '
        Me.lblLcdSim_UV688_A_Grp_75.Location = New System.Drawing.Point(12, 255)
        Me.lblLcdSim_UV688_A_Grp_75.Name = "lblLcdSim_UV688_A_Grp_75"
        Me.lblLcdSim_UV688_A_Grp_75.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_A_Grp_75.TabIndex = 24
        Me.lblLcdSim_UV688_A_Grp_75.Tag = "75"
        Me.lblLcdSim_UV688_A_Grp_75.Text = "lblLcdSim_UV688_A_Grp_75"
        '
        'lblLcdSim_UV688_A_Grp_Arr
        '
        Me.lblLcdSim_UV688_A_Grp_Arr.Location = New System.Drawing.Point(342, 255)
        Me.lblLcdSim_UV688_A_Grp_Arr.Name = "lblLcdSim_UV688_A_Grp_Arr"
        Me.lblLcdSim_UV688_A_Grp_Arr.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_A_Grp_Arr.TabIndex = 25
        Me.lblLcdSim_UV688_A_Grp_Arr.Text = "lblLcdSim_UV688_A_Grp_Arr"
        '
        'lblLcdSim_UV688_A_Grp_Channel
        '
        Me.lblLcdSim_UV688_A_Grp_Channel.Location = New System.Drawing.Point(672, 255)
        Me.lblLcdSim_UV688_A_Grp_Channel.Name = "lblLcdSim_UV688_A_Grp_Channel"
        Me.lblLcdSim_UV688_A_Grp_Channel.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_A_Grp_Channel.TabIndex = 26
        Me.lblLcdSim_UV688_A_Grp_Channel.Text = "lblLcdSim_UV688_A_Grp_Channel"
        '
        'lblLcdSim_UV688_A_Grp_Fre
        '
        Me.lblLcdSim_UV688_A_Grp_Fre.Location = New System.Drawing.Point(12, 285)
        Me.lblLcdSim_UV688_A_Grp_Fre.Name = "lblLcdSim_UV688_A_Grp_Fre"
        Me.lblLcdSim_UV688_A_Grp_Fre.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_A_Grp_Fre.TabIndex = 27
        Me.lblLcdSim_UV688_A_Grp_Fre.Text = "lblLcdSim_UV688_A_Grp_Fre"
        '
        'lblLcdSim_UV688_A_Grp_Triangle
        '
        Me.lblLcdSim_UV688_A_Grp_Triangle.Location = New System.Drawing.Point(342, 285)
        Me.lblLcdSim_UV688_A_Grp_Triangle.Name = "lblLcdSim_UV688_A_Grp_Triangle"
        Me.lblLcdSim_UV688_A_Grp_Triangle.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_A_Grp_Triangle.TabIndex = 28
        Me.lblLcdSim_UV688_A_Grp_Triangle.Text = "lblLcdSim_UV688_A_Grp_Triangle"
        '
        'lblLcdSim_UV688_A_Grp_Xing
        '
        Me.lblLcdSim_UV688_A_Grp_Xing.Location = New System.Drawing.Point(672, 285)
        Me.lblLcdSim_UV688_A_Grp_Xing.Name = "lblLcdSim_UV688_A_Grp_Xing"
        Me.lblLcdSim_UV688_A_Grp_Xing.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_A_Grp_Xing.TabIndex = 29
        Me.lblLcdSim_UV688_A_Grp_Xing.Text = "lblLcdSim_UV688_A_Grp_Xing"
        '
        'lblLcdSim_UV688_Add
        '
        Me.lblLcdSim_UV688_Add.Location = New System.Drawing.Point(12, 315)
        Me.lblLcdSim_UV688_Add.Name = "lblLcdSim_UV688_Add"
        Me.lblLcdSim_UV688_Add.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_Add.TabIndex = 30
        Me.lblLcdSim_UV688_Add.Text = "lblLcdSim_UV688_Add"
        '
        'lblLcdSim_UV688_B_Grp_2
        '
        Me.lblLcdSim_UV688_B_Grp_2.Location = New System.Drawing.Point(342, 315)
        Me.lblLcdSim_UV688_B_Grp_2.Name = "lblLcdSim_UV688_B_Grp_2"
        Me.lblLcdSim_UV688_B_Grp_2.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_B_Grp_2.TabIndex = 31
        Me.lblLcdSim_UV688_B_Grp_2.Tag = "2"
        Me.lblLcdSim_UV688_B_Grp_2.Text = "lblLcdSim_UV688_B_Grp_2"
        '
        'lblLcdSim_UV688_B_Grp_5
        '
        Me.lblLcdSim_UV688_B_Grp_5.Location = New System.Drawing.Point(672, 315)
        Me.lblLcdSim_UV688_B_Grp_5.Name = "lblLcdSim_UV688_B_Grp_5"
        Me.lblLcdSim_UV688_B_Grp_5.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_B_Grp_5.TabIndex = 32
        Me.lblLcdSim_UV688_B_Grp_5.Tag = "5"
        Me.lblLcdSim_UV688_B_Grp_5.Text = "lblLcdSim_UV688_B_Grp_5"
        '
        'lblLcdSim_UV688_B_Grp_75
        '
        Me.lblLcdSim_UV688_B_Grp_75.Location = New System.Drawing.Point(12, 345)
        Me.lblLcdSim_UV688_B_Grp_75.Name = "lblLcdSim_UV688_B_Grp_75"
        Me.lblLcdSim_UV688_B_Grp_75.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_B_Grp_75.TabIndex = 33
        Me.lblLcdSim_UV688_B_Grp_75.Tag = "75"
        Me.lblLcdSim_UV688_B_Grp_75.Text = "lblLcdSim_UV688_B_Grp_75"
        '
        'lblLcdSim_UV688_B_Grp_Arr
        '
        Me.lblLcdSim_UV688_B_Grp_Arr.Location = New System.Drawing.Point(342, 345)
        Me.lblLcdSim_UV688_B_Grp_Arr.Name = "lblLcdSim_UV688_B_Grp_Arr"
        Me.lblLcdSim_UV688_B_Grp_Arr.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_B_Grp_Arr.TabIndex = 34
        Me.lblLcdSim_UV688_B_Grp_Arr.Text = "lblLcdSim_UV688_B_Grp_Arr"
        '
        'lblLcdSim_UV688_B_Grp_Channel
        '
        Me.lblLcdSim_UV688_B_Grp_Channel.Location = New System.Drawing.Point(672, 345)
        Me.lblLcdSim_UV688_B_Grp_Channel.Name = "lblLcdSim_UV688_B_Grp_Channel"
        Me.lblLcdSim_UV688_B_Grp_Channel.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_B_Grp_Channel.TabIndex = 35
        Me.lblLcdSim_UV688_B_Grp_Channel.Text = "lblLcdSim_UV688_B_Grp_Channel"
        '
        'lblLcdSim_UV688_B_Grp_Fre
        '
        Me.lblLcdSim_UV688_B_Grp_Fre.Location = New System.Drawing.Point(12, 375)
        Me.lblLcdSim_UV688_B_Grp_Fre.Name = "lblLcdSim_UV688_B_Grp_Fre"
        Me.lblLcdSim_UV688_B_Grp_Fre.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_B_Grp_Fre.TabIndex = 36
        Me.lblLcdSim_UV688_B_Grp_Fre.Text = "lblLcdSim_UV688_B_Grp_Fre"
        '
        'lblLcdSim_UV688_B_Grp_Triangle
        '
        Me.lblLcdSim_UV688_B_Grp_Triangle.Location = New System.Drawing.Point(342, 375)
        Me.lblLcdSim_UV688_B_Grp_Triangle.Name = "lblLcdSim_UV688_B_Grp_Triangle"
        Me.lblLcdSim_UV688_B_Grp_Triangle.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_B_Grp_Triangle.TabIndex = 37
        Me.lblLcdSim_UV688_B_Grp_Triangle.Text = "lblLcdSim_UV688_B_Grp_Triangle"
        '
        'lblLcdSim_UV688_B_Grp_Xing
        '
        Me.lblLcdSim_UV688_B_Grp_Xing.Location = New System.Drawing.Point(672, 375)
        Me.lblLcdSim_UV688_B_Grp_Xing.Name = "lblLcdSim_UV688_B_Grp_Xing"
        Me.lblLcdSim_UV688_B_Grp_Xing.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_B_Grp_Xing.TabIndex = 38
        Me.lblLcdSim_UV688_B_Grp_Xing.Text = "lblLcdSim_UV688_B_Grp_Xing"
        '
        'lblLcdSim_UV688_CT
        '
        Me.lblLcdSim_UV688_CT.Location = New System.Drawing.Point(12, 405)
        Me.lblLcdSim_UV688_CT.Name = "lblLcdSim_UV688_CT"
        Me.lblLcdSim_UV688_CT.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_CT.TabIndex = 39
        Me.lblLcdSim_UV688_CT.Text = "lblLcdSim_UV688_CT"
        '
        'lblLcdSim_UV688_DCS
        '
        Me.lblLcdSim_UV688_DCS.Location = New System.Drawing.Point(342, 405)
        Me.lblLcdSim_UV688_DCS.Name = "lblLcdSim_UV688_DCS"
        Me.lblLcdSim_UV688_DCS.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_DCS.TabIndex = 40
        Me.lblLcdSim_UV688_DCS.Text = "lblLcdSim_UV688_DCS"
        '
        'lblLcdSim_UV688_Dollar
        '
        Me.lblLcdSim_UV688_Dollar.Location = New System.Drawing.Point(672, 405)
        Me.lblLcdSim_UV688_Dollar.Name = "lblLcdSim_UV688_Dollar"
        Me.lblLcdSim_UV688_Dollar.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_Dollar.TabIndex = 41
        Me.lblLcdSim_UV688_Dollar.Text = "lblLcdSim_UV688_Dollar"
        '
        'lblLcdSim_UV688_DTMF
        '
        Me.lblLcdSim_UV688_DTMF.Location = New System.Drawing.Point(12, 435)
        Me.lblLcdSim_UV688_DTMF.Name = "lblLcdSim_UV688_DTMF"
        Me.lblLcdSim_UV688_DTMF.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_DTMF.TabIndex = 42
        Me.lblLcdSim_UV688_DTMF.Text = "lblLcdSim_UV688_DTMF"
        '
        'lblLcdSim_UV688_F
        '
        Me.lblLcdSim_UV688_F.Location = New System.Drawing.Point(342, 435)
        Me.lblLcdSim_UV688_F.Name = "lblLcdSim_UV688_F"
        Me.lblLcdSim_UV688_F.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_F.TabIndex = 43
        Me.lblLcdSim_UV688_F.Text = "lblLcdSim_UV688_F"
        '
        'lblLcdSim_UV688_K
        '
        Me.lblLcdSim_UV688_K.Location = New System.Drawing.Point(672, 435)
        Me.lblLcdSim_UV688_K.Name = "lblLcdSim_UV688_K"
        Me.lblLcdSim_UV688_K.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_K.TabIndex = 44
        Me.lblLcdSim_UV688_K.Text = "lblLcdSim_UV688_K"
        '
        'lblLcdSim_UV688_L
        '
        Me.lblLcdSim_UV688_L.Location = New System.Drawing.Point(12, 465)
        Me.lblLcdSim_UV688_L.Name = "lblLcdSim_UV688_L"
        Me.lblLcdSim_UV688_L.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_L.TabIndex = 45
        Me.lblLcdSim_UV688_L.Text = "lblLcdSim_UV688_L"
        '
        'lblLcdSim_UV688_M
        '
        Me.lblLcdSim_UV688_M.Location = New System.Drawing.Point(342, 465)
        Me.lblLcdSim_UV688_M.Name = "lblLcdSim_UV688_M"
        Me.lblLcdSim_UV688_M.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_M.TabIndex = 46
        Me.lblLcdSim_UV688_M.Text = "lblLcdSim_UV688_M"
        '
        'lblLcdSim_UV688_N
        '
        Me.lblLcdSim_UV688_N.Location = New System.Drawing.Point(672, 465)
        Me.lblLcdSim_UV688_N.Name = "lblLcdSim_UV688_N"
        Me.lblLcdSim_UV688_N.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_N.TabIndex = 47
        Me.lblLcdSim_UV688_N.Text = "lblLcdSim_UV688_N"
        '
        'lblLcdSim_UV688_P
        '
        Me.lblLcdSim_UV688_P.Location = New System.Drawing.Point(12, 495)
        Me.lblLcdSim_UV688_P.Name = "lblLcdSim_UV688_P"
        Me.lblLcdSim_UV688_P.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_P.TabIndex = 48
        Me.lblLcdSim_UV688_P.Text = "lblLcdSim_UV688_P"
        '
        'lblLcdSim_UV688_R
        '
        Me.lblLcdSim_UV688_R.Location = New System.Drawing.Point(342, 495)
        Me.lblLcdSim_UV688_R.Name = "lblLcdSim_UV688_R"
        Me.lblLcdSim_UV688_R.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_R.TabIndex = 49
        Me.lblLcdSim_UV688_R.Text = "lblLcdSim_UV688_R"
        '
        'lblLcdSim_UV688_Radio
        '
        Me.lblLcdSim_UV688_Radio.Location = New System.Drawing.Point(672, 495)
        Me.lblLcdSim_UV688_Radio.Name = "lblLcdSim_UV688_Radio"
        Me.lblLcdSim_UV688_Radio.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_Radio.TabIndex = 50
        Me.lblLcdSim_UV688_Radio.Text = "lblLcdSim_UV688_Radio"
        '
        'lblLcdSim_UV688_S
        '
        Me.lblLcdSim_UV688_S.Location = New System.Drawing.Point(12, 525)
        Me.lblLcdSim_UV688_S.Name = "lblLcdSim_UV688_S"
        Me.lblLcdSim_UV688_S.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_S.TabIndex = 51
        Me.lblLcdSim_UV688_S.Text = "lblLcdSim_UV688_S"
        '
        'lblLcdSim_UV688_Sub
        '
        Me.lblLcdSim_UV688_Sub.Location = New System.Drawing.Point(342, 525)
        Me.lblLcdSim_UV688_Sub.Name = "lblLcdSim_UV688_Sub"
        Me.lblLcdSim_UV688_Sub.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_Sub.TabIndex = 52
        Me.lblLcdSim_UV688_Sub.Text = "lblLcdSim_UV688_Sub"
        '
        'lblLcdSim_UV688_Vox
        '
        Me.lblLcdSim_UV688_Vox.Location = New System.Drawing.Point(672, 525)
        Me.lblLcdSim_UV688_Vox.Name = "lblLcdSim_UV688_Vox"
        Me.lblLcdSim_UV688_Vox.Size = New System.Drawing.Size(310, 20)
        Me.lblLcdSim_UV688_Vox.TabIndex = 53
        Me.lblLcdSim_UV688_Vox.Text = "lblLcdSim_UV688_Vox"
        '
        'chkDatVisual_1
        '
        Me.chkDatVisual_1.Location = New System.Drawing.Point(12, 555)
        Me.chkDatVisual_1.Name = "chkDatVisual_1"
        Me.chkDatVisual_1.Size = New System.Drawing.Size(310, 20)
        Me.chkDatVisual_1.TabIndex = 54
        Me.chkDatVisual_1.Tag = "1"
        Me.chkDatVisual_1.Text = "chkDatVisual_1"
        Me.chkDatVisual_1.UseVisualStyleBackColor = True
        '
        'btnDatVisual_0
        '
        Me.btnDatVisual_0.Location = New System.Drawing.Point(12, 582)
        Me.btnDatVisual_0.Name = "btnDatVisual_0"
        Me.btnDatVisual_0.Size = New System.Drawing.Size(150, 28)
        Me.btnDatVisual_0.TabIndex = 55
        Me.btnDatVisual_0.Tag = "0"
        Me.btnDatVisual_0.Text = "btnDatVisual_0"
        Me.btnDatVisual_0.UseVisualStyleBackColor = True
        '
        'btnDatVisual_100
        '
        Me.btnDatVisual_100.Location = New System.Drawing.Point(342, 582)
        Me.btnDatVisual_100.Name = "btnDatVisual_100"
        Me.btnDatVisual_100.Size = New System.Drawing.Size(150, 28)
        Me.btnDatVisual_100.TabIndex = 56
        Me.btnDatVisual_100.Tag = "100"
        Me.btnDatVisual_100.Text = "btnDatVisual_100"
        Me.btnDatVisual_100.UseVisualStyleBackColor = True
        '
        'listboxDatVisual_0
        '
        Me.listboxDatVisual_0.FormattingEnabled = True
        Me.listboxDatVisual_0.ItemHeight = 12
        Me.listboxDatVisual_0.Location = New System.Drawing.Point(12, 618)
        Me.listboxDatVisual_0.Name = "listboxDatVisual_0"
        Me.listboxDatVisual_0.Size = New System.Drawing.Size(460, 160)
        Me.listboxDatVisual_0.TabIndex = 57
        Me.listboxDatVisual_0.Tag = "0"
        '
        'tmrDatVisual_0
        '
        Me.tmrDatVisual_0.Tag = "0"
        '
        'frmDatVisual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1004, 720)
        Me.Controls.Add(Me.listboxDatVisual_0)
        Me.Controls.Add(Me.btnDatVisual_100)
        Me.Controls.Add(Me.btnDatVisual_0)
        Me.Controls.Add(Me.chkDatVisual_1)
        Me.Controls.Add(Me.lblLcdSim_UV688_Vox)
        Me.Controls.Add(Me.lblLcdSim_UV688_Sub)
        Me.Controls.Add(Me.lblLcdSim_UV688_S)
        Me.Controls.Add(Me.lblLcdSim_UV688_Radio)
        Me.Controls.Add(Me.lblLcdSim_UV688_R)
        Me.Controls.Add(Me.lblLcdSim_UV688_P)
        Me.Controls.Add(Me.lblLcdSim_UV688_N)
        Me.Controls.Add(Me.lblLcdSim_UV688_M)
        Me.Controls.Add(Me.lblLcdSim_UV688_L)
        Me.Controls.Add(Me.lblLcdSim_UV688_K)
        Me.Controls.Add(Me.lblLcdSim_UV688_F)
        Me.Controls.Add(Me.lblLcdSim_UV688_DTMF)
        Me.Controls.Add(Me.lblLcdSim_UV688_Dollar)
        Me.Controls.Add(Me.lblLcdSim_UV688_DCS)
        Me.Controls.Add(Me.lblLcdSim_UV688_CT)
        Me.Controls.Add(Me.lblLcdSim_UV688_B_Grp_Xing)
        Me.Controls.Add(Me.lblLcdSim_UV688_B_Grp_Triangle)
        Me.Controls.Add(Me.lblLcdSim_UV688_B_Grp_Fre)
        Me.Controls.Add(Me.lblLcdSim_UV688_B_Grp_Channel)
        Me.Controls.Add(Me.lblLcdSim_UV688_B_Grp_Arr)
        Me.Controls.Add(Me.lblLcdSim_UV688_B_Grp_75)
        Me.Controls.Add(Me.lblLcdSim_UV688_B_Grp_5)
        Me.Controls.Add(Me.lblLcdSim_UV688_B_Grp_2)
        Me.Controls.Add(Me.lblLcdSim_UV688_Add)
        Me.Controls.Add(Me.lblLcdSim_UV688_A_Grp_Xing)
        Me.Controls.Add(Me.lblLcdSim_UV688_A_Grp_Triangle)
        Me.Controls.Add(Me.lblLcdSim_UV688_A_Grp_Fre)
        Me.Controls.Add(Me.lblLcdSim_UV688_A_Grp_Channel)
        Me.Controls.Add(Me.lblLcdSim_UV688_A_Grp_Arr)
        Me.Controls.Add(Me.lblLcdSim_UV688_A_Grp_75)
        Me.Controls.Add(Me.lblLcdSim_UV688_A_Grp_5)
        Me.Controls.Add(Me.lblLcdSim_UV688_A_Grp_2)
        Me.Controls.Add(Me.lblLcdSim_UV688_15)
        Me.Controls.Add(Me.lblLcdSim_UV688_14)
        Me.Controls.Add(Me.lblLcdSim_UV688_13)
        Me.Controls.Add(Me.lblLcdSim_UV688_12)
        Me.Controls.Add(Me.lblLcdSim_UV688_11)
        Me.Controls.Add(Me.lblLcdSim_UV688_10)
        Me.Controls.Add(Me.lblLcdSim_UV688_6)
        Me.Controls.Add(Me.lblLcdSim_UV688_5T)
        Me.Controls.Add(Me.lblLcdSim_UV688_5)
        Me.Controls.Add(Me.lblLcdSim_UV688_4)
        Me.Controls.Add(Me.lblLcdSim_UV688_3)
        Me.Controls.Add(Me.lblLcdSim_UV688_2T)
        Me.Controls.Add(Me.lblLcdSim_UV688_2)
        Me.Controls.Add(Me.lblLcdSim_UV688_1)
        Me.Controls.Add(Me.lblLcdSim_UV688_0)
        Me.Controls.Add(Me.lblDatVisual_12)
        Me.Controls.Add(Me.lblDatVisual_11)
        Me.Controls.Add(Me.lblDatVisual_10)
        Me.Controls.Add(Me.lblDatVisual_0)
        Me.Controls.Add(Me.cboDatVisual_UV688_1)
        Me.Controls.Add(Me.cboDatVisual_UV688_0)
        Me.Controls.Add(Me.cboDatVisual_1)
        Me.Name = "frmDatVisual"
        Me.Text = "frmDatVisual"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboDatVisual_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboDatVisual_UV688_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboDatVisual_UV688_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDatVisual_0 As System.Windows.Forms.Label
    Friend WithEvents lblDatVisual_10 As System.Windows.Forms.Label
    Friend WithEvents lblDatVisual_11 As System.Windows.Forms.Label
    Friend WithEvents lblDatVisual_12 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_0 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_1 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_2 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_2T As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_3 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_4 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_5 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_5T As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_6 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_10 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_11 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_12 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_13 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_14 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_15 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_A_Grp_2 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_A_Grp_5 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_A_Grp_75 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_A_Grp_Arr As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_A_Grp_Channel As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_A_Grp_Fre As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_A_Grp_Triangle As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_A_Grp_Xing As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_Add As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_B_Grp_2 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_B_Grp_5 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_B_Grp_75 As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_B_Grp_Arr As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_B_Grp_Channel As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_B_Grp_Fre As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_B_Grp_Triangle As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_B_Grp_Xing As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_CT As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_DCS As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_Dollar As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_DTMF As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_F As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_K As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_L As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_M As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_N As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_P As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_R As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_Radio As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_S As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_Sub As System.Windows.Forms.Label
    Friend WithEvents lblLcdSim_UV688_Vox As System.Windows.Forms.Label
    Friend WithEvents chkDatVisual_1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnDatVisual_0 As System.Windows.Forms.Button
    Friend WithEvents btnDatVisual_100 As System.Windows.Forms.Button
    Friend WithEvents listboxDatVisual_0 As System.Windows.Forms.ListBox
    Friend WithEvents tmrDatVisual_0 As System.Windows.Forms.Timer
End Class
