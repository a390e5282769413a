<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSoftAdj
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
        Me.lblSoftAdj_4 = New System.Windows.Forms.Label()
        Me.cboSoftAdj_4 = New System.Windows.Forms.ComboBox()
        Me.lblSoftAdj_6 = New System.Windows.Forms.Label()
        Me.txtSoftAdj_6 = New System.Windows.Forms.TextBox()
        Me.lblSoftAdj_7 = New System.Windows.Forms.Label()
        Me.cboSoftAdj_7 = New System.Windows.Forms.ComboBox()
        Me.lblSoftAdj_18 = New System.Windows.Forms.Label()
        Me.txtSoftAdj_18 = New System.Windows.Forms.TextBox()
        Me.lblSoftAdj_19 = New System.Windows.Forms.Label()
        Me.txtSoftAdj_19 = New System.Windows.Forms.TextBox()
        Me.txtShow_0 = New System.Windows.Forms.TextBox()
        Me.txtShow_1 = New System.Windows.Forms.TextBox()
        Me.txtShow_2 = New System.Windows.Forms.TextBox()
        Me.txtShow_3 = New System.Windows.Forms.TextBox()
        Me.cboSoftAdj_0 = New System.Windows.Forms.ComboBox()
        Me.txtSoftAdj_0 = New System.Windows.Forms.TextBox()
        Me.cboSoftAdj_1 = New System.Windows.Forms.ComboBox()
        Me.txtSoftAdj_1 = New System.Windows.Forms.TextBox()
        Me.cboSoftAdj_2 = New System.Windows.Forms.ComboBox()
        Me.txtSoftAdj_2 = New System.Windows.Forms.TextBox()
        Me.cboSoftAdj_3 = New System.Windows.Forms.ComboBox()
        Me.txtSoftAdj_3 = New System.Windows.Forms.TextBox()
        Me.txtSoftAdj_4 = New System.Windows.Forms.TextBox()
        Me.txtSoftAdj_5 = New System.Windows.Forms.TextBox()
        Me.txtSoftAdj_7 = New System.Windows.Forms.TextBox()
        Me.cboSoftAdj_8 = New System.Windows.Forms.ComboBox()
        Me.txtSoftAdj_8 = New System.Windows.Forms.TextBox()
        Me.cboSoftAdj_9 = New System.Windows.Forms.ComboBox()
        Me.txtSoftAdj_9 = New System.Windows.Forms.TextBox()
        Me.txtSoftAdj_10 = New System.Windows.Forms.TextBox()
        Me.txtSoftAdj_17 = New System.Windows.Forms.TextBox()
        Me.txtSoftAdj_20 = New System.Windows.Forms.TextBox()
        Me.txtSoftAdj_21 = New System.Windows.Forms.TextBox()
        Me.txtSoftAdj_22 = New System.Windows.Forms.TextBox()
        Me.txtSoftAdj_23 = New System.Windows.Forms.TextBox()
        Me.cboSoftAdj_25 = New System.Windows.Forms.ComboBox()
        Me.txtSoftAdj_25 = New System.Windows.Forms.TextBox()
        Me.txtSoftAdj_26 = New System.Windows.Forms.TextBox()
        Me.txtSoftAdj_27 = New System.Windows.Forms.TextBox()
        Me.txtSoftAdj_28 = New System.Windows.Forms.TextBox()
        Me.lblSoftAdj_13 = New System.Windows.Forms.Label()
        Me.lblSoftAdj_16 = New System.Windows.Forms.Label()
        Me.chkSoftAdj_0 = New System.Windows.Forms.CheckBox()
        Me.chkSoftAdj_2 = New System.Windows.Forms.CheckBox()
        Me.chkSoftAdj_9 = New System.Windows.Forms.CheckBox()
        Me.chkSoftAdj_12 = New System.Windows.Forms.CheckBox()
        Me.chkSoftAdj_18 = New System.Windows.Forms.CheckBox()
        Me.chkSoftAdj_19 = New System.Windows.Forms.CheckBox()
        Me.chkSoftAdj_20 = New System.Windows.Forms.CheckBox()
        Me.chkSoftAdj_22 = New System.Windows.Forms.CheckBox()
        Me.rbSoftAdj_0 = New System.Windows.Forms.RadioButton()
        Me.tabctlSoftAdj_1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.tblFlashDat_0 = New System.Windows.Forms.TabControl()
        Me.tpFlash_0 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_0 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_1 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_1 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_2 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_2 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_3 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_3 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_4 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_4 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_5 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_5 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_6 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_6 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_7 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_7 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_8 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_8 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_9 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_9 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_10 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_10 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_11 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_11 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_12 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_12 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_13 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_13 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_14 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_14 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_15 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_15 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_16 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_16 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_17 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_17 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_18 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_18 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_19 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_19 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_20 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_20 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_21 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_21 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_22 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_22 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_23 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_23 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_24 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_24 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_25 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_25 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_26 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_26 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_27 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_27 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_28 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_28 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_29 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_29 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_30 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_30 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_31 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_31 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_32 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_32 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_33 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_33 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_34 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_34 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_35 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_35 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_36 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_36 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_37 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_37 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_38 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_38 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_39 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_39 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_40 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_40 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_41 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_41 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_42 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_42 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_43 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_43 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_44 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_44 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_45 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_45 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_46 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_46 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_47 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_47 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_48 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_48 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_49 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_49 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_50 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_50 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_51 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_51 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_52 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_52 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_53 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_53 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_54 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_54 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_55 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_55 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_56 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_56 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_57 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_57 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_58 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_58 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_59 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_59 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_60 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_60 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_61 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_61 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_62 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_62 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_63 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_63 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_64 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_64 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_65 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_65 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_66 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_66 = New System.Windows.Forms.DataGridView()
        Me.tpFlash_67 = New System.Windows.Forms.TabPage()
        Me.dgvFlashDat_67 = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.tabctlSoftAdj_3 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.dgvRamDat_0 = New System.Windows.Forms.DataGridView()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.dgvRamDat_1 = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.tabctlSoftAdj_4 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.dgvArrayDat_0 = New System.Windows.Forms.DataGridView()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.dgvArrayDat_1 = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.listSoftAdj_1 = New System.Windows.Forms.ListBox()
        Me.listSoftAdj_2 = New System.Windows.Forms.ListBox()
        Me.listSoftAdj_3 = New System.Windows.Forms.ListBox()
        Me.tmrShowAutoRxDat = New System.Windows.Forms.Timer(Me.components)
        Me.tabctlSoftAdj_1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.tblFlashDat_0.SuspendLayout()
        Me.tpFlash_0.SuspendLayout()
        Me.tpFlash_1.SuspendLayout()
        Me.tpFlash_2.SuspendLayout()
        Me.tpFlash_3.SuspendLayout()
        Me.tpFlash_4.SuspendLayout()
        Me.tpFlash_5.SuspendLayout()
        Me.tpFlash_6.SuspendLayout()
        Me.tpFlash_7.SuspendLayout()
        Me.tpFlash_8.SuspendLayout()
        Me.tpFlash_9.SuspendLayout()
        Me.tpFlash_10.SuspendLayout()
        Me.tpFlash_11.SuspendLayout()
        Me.tpFlash_12.SuspendLayout()
        Me.tpFlash_13.SuspendLayout()
        Me.tpFlash_14.SuspendLayout()
        Me.tpFlash_15.SuspendLayout()
        Me.tpFlash_16.SuspendLayout()
        Me.tpFlash_17.SuspendLayout()
        Me.tpFlash_18.SuspendLayout()
        Me.tpFlash_19.SuspendLayout()
        Me.tpFlash_20.SuspendLayout()
        Me.tpFlash_21.SuspendLayout()
        Me.tpFlash_22.SuspendLayout()
        Me.tpFlash_23.SuspendLayout()
        Me.tpFlash_24.SuspendLayout()
        Me.tpFlash_25.SuspendLayout()
        Me.tpFlash_26.SuspendLayout()
        Me.tpFlash_27.SuspendLayout()
        Me.tpFlash_28.SuspendLayout()
        Me.tpFlash_29.SuspendLayout()
        Me.tpFlash_30.SuspendLayout()
        Me.tpFlash_31.SuspendLayout()
        Me.tpFlash_32.SuspendLayout()
        Me.tpFlash_33.SuspendLayout()
        Me.tpFlash_34.SuspendLayout()
        Me.tpFlash_35.SuspendLayout()
        Me.tpFlash_36.SuspendLayout()
        Me.tpFlash_37.SuspendLayout()
        Me.tpFlash_38.SuspendLayout()
        Me.tpFlash_39.SuspendLayout()
        Me.tpFlash_40.SuspendLayout()
        Me.tpFlash_41.SuspendLayout()
        Me.tpFlash_42.SuspendLayout()
        Me.tpFlash_43.SuspendLayout()
        Me.tpFlash_44.SuspendLayout()
        Me.tpFlash_45.SuspendLayout()
        Me.tpFlash_46.SuspendLayout()
        Me.tpFlash_47.SuspendLayout()
        Me.tpFlash_48.SuspendLayout()
        Me.tpFlash_49.SuspendLayout()
        Me.tpFlash_50.SuspendLayout()
        Me.tpFlash_51.SuspendLayout()
        Me.tpFlash_52.SuspendLayout()
        Me.tpFlash_53.SuspendLayout()
        Me.tpFlash_54.SuspendLayout()
        Me.tpFlash_55.SuspendLayout()
        Me.tpFlash_56.SuspendLayout()
        Me.tpFlash_57.SuspendLayout()
        Me.tpFlash_58.SuspendLayout()
        Me.tpFlash_59.SuspendLayout()
        Me.tpFlash_60.SuspendLayout()
        Me.tpFlash_61.SuspendLayout()
        Me.tpFlash_62.SuspendLayout()
        Me.tpFlash_63.SuspendLayout()
        Me.tpFlash_64.SuspendLayout()
        Me.tpFlash_65.SuspendLayout()
        Me.tpFlash_66.SuspendLayout()
        Me.tpFlash_67.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tabctlSoftAdj_3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.tabctlSoftAdj_4.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        CType(Me.dgvFlashDat_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlashDat_67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRamDat_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRamDat_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvArrayDat_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvArrayDat_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSoftAdj_4
        '
        Me.lblSoftAdj_4.Location = New System.Drawing.Point(12, 15)
        Me.lblSoftAdj_4.Name = "lblSoftAdj_4"
        Me.lblSoftAdj_4.Size = New System.Drawing.Size(150, 20)
        Me.lblSoftAdj_4.TabIndex = 0
        Me.lblSoftAdj_4.Tag = "4"
        Me.lblSoftAdj_4.Text = "lblSoftAdj_4"
        '
        'cboSoftAdj_4
        '
        Me.cboSoftAdj_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSoftAdj_4.FormattingEnabled = True
        Me.cboSoftAdj_4.Location = New System.Drawing.Point(168, 12)
        Me.cboSoftAdj_4.Name = "cboSoftAdj_4"
        Me.cboSoftAdj_4.Size = New System.Drawing.Size(160, 20)
        Me.cboSoftAdj_4.TabIndex = 1
        Me.cboSoftAdj_4.Tag = "4"
        '
        'lblSoftAdj_6
        '
        Me.lblSoftAdj_6.Location = New System.Drawing.Point(342, 15)
        Me.lblSoftAdj_6.Name = "lblSoftAdj_6"
        Me.lblSoftAdj_6.Size = New System.Drawing.Size(150, 20)
        Me.lblSoftAdj_6.TabIndex = 2
        Me.lblSoftAdj_6.Tag = "6"
        Me.lblSoftAdj_6.Text = "lblSoftAdj_6"
        '
        'txtSoftAdj_6
        '
        Me.txtSoftAdj_6.Location = New System.Drawing.Point(498, 12)
        Me.txtSoftAdj_6.Name = "txtSoftAdj_6"
        Me.txtSoftAdj_6.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_6.TabIndex = 3
        Me.txtSoftAdj_6.Tag = "6"
        '
        'lblSoftAdj_7
        '
        Me.lblSoftAdj_7.Location = New System.Drawing.Point(672, 15)
        Me.lblSoftAdj_7.Name = "lblSoftAdj_7"
        Me.lblSoftAdj_7.Size = New System.Drawing.Size(150, 20)
        Me.lblSoftAdj_7.TabIndex = 4
        Me.lblSoftAdj_7.Tag = "7"
        Me.lblSoftAdj_7.Text = "lblSoftAdj_7"
        '
        'cboSoftAdj_7
        '
        Me.cboSoftAdj_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSoftAdj_7.FormattingEnabled = True
        Me.cboSoftAdj_7.Location = New System.Drawing.Point(828, 12)
        Me.cboSoftAdj_7.Name = "cboSoftAdj_7"
        Me.cboSoftAdj_7.Size = New System.Drawing.Size(160, 20)
        Me.cboSoftAdj_7.TabIndex = 5
        Me.cboSoftAdj_7.Tag = "7"
        '
        'lblSoftAdj_18
        '
        Me.lblSoftAdj_18.Location = New System.Drawing.Point(12, 45)
        Me.lblSoftAdj_18.Name = "lblSoftAdj_18"
        Me.lblSoftAdj_18.Size = New System.Drawing.Size(150, 20)
        Me.lblSoftAdj_18.TabIndex = 6
        Me.lblSoftAdj_18.Tag = "18"
        Me.lblSoftAdj_18.Text = "lblSoftAdj_18"
        '
        'txtSoftAdj_18
        '
        Me.txtSoftAdj_18.Location = New System.Drawing.Point(168, 42)
        Me.txtSoftAdj_18.Name = "txtSoftAdj_18"
        Me.txtSoftAdj_18.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_18.TabIndex = 7
        Me.txtSoftAdj_18.Tag = "18"
        '
        'lblSoftAdj_19
        '
        Me.lblSoftAdj_19.Location = New System.Drawing.Point(342, 45)
        Me.lblSoftAdj_19.Name = "lblSoftAdj_19"
        Me.lblSoftAdj_19.Size = New System.Drawing.Size(150, 20)
        Me.lblSoftAdj_19.TabIndex = 8
        Me.lblSoftAdj_19.Tag = "19"
        Me.lblSoftAdj_19.Text = "lblSoftAdj_19"
        '
        'txtSoftAdj_19
        '
        Me.txtSoftAdj_19.Location = New System.Drawing.Point(498, 42)
        Me.txtSoftAdj_19.Name = "txtSoftAdj_19"
        Me.txtSoftAdj_19.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_19.TabIndex = 9
        Me.txtSoftAdj_19.Tag = "19"
        '
        'txtShow_0
        '
        Me.txtShow_0.Location = New System.Drawing.Point(12, 72)
        Me.txtShow_0.Name = "txtShow_0"
        Me.txtShow_0.Size = New System.Drawing.Size(160, 21)
        Me.txtShow_0.TabIndex = 10
        Me.txtShow_0.Tag = "0"
        '
        'txtShow_1
        '
        Me.txtShow_1.Location = New System.Drawing.Point(342, 72)
        Me.txtShow_1.Name = "txtShow_1"
        Me.txtShow_1.Size = New System.Drawing.Size(160, 21)
        Me.txtShow_1.TabIndex = 11
        Me.txtShow_1.Tag = "1"
        '
        'txtShow_2
        '
        Me.txtShow_2.Location = New System.Drawing.Point(672, 72)
        Me.txtShow_2.Name = "txtShow_2"
        Me.txtShow_2.Size = New System.Drawing.Size(160, 21)
        Me.txtShow_2.TabIndex = 12
        Me.txtShow_2.Tag = "2"
        '
        'txtShow_3
        '
        Me.txtShow_3.Location = New System.Drawing.Point(12, 102)
        Me.txtShow_3.Name = "txtShow_3"
        Me.txtShow_3.Size = New System.Drawing.Size(160, 21)
        Me.txtShow_3.TabIndex = 13
        Me.txtShow_3.Tag = "3"
        '
        'cboSoftAdj_0
        '
        Me.cboSoftAdj_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSoftAdj_0.FormattingEnabled = True
        Me.cboSoftAdj_0.Location = New System.Drawing.Point(342, 102)
        Me.cboSoftAdj_0.Name = "cboSoftAdj_0"
        Me.cboSoftAdj_0.Size = New System.Drawing.Size(160, 20)
        Me.cboSoftAdj_0.TabIndex = 14
        Me.cboSoftAdj_0.Tag = "0"
        '
        'txtSoftAdj_0
        '
        Me.txtSoftAdj_0.Location = New System.Drawing.Point(672, 102)
        Me.txtSoftAdj_0.Name = "txtSoftAdj_0"
        Me.txtSoftAdj_0.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_0.TabIndex = 15
        Me.txtSoftAdj_0.Tag = "0"
        '
        'cboSoftAdj_1
        '
        Me.cboSoftAdj_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSoftAdj_1.FormattingEnabled = True
        Me.cboSoftAdj_1.Location = New System.Drawing.Point(12, 132)
        Me.cboSoftAdj_1.Name = "cboSoftAdj_1"
        Me.cboSoftAdj_1.Size = New System.Drawing.Size(160, 20)
        Me.cboSoftAdj_1.TabIndex = 16
        Me.cboSoftAdj_1.Tag = "1"
        '
        'txtSoftAdj_1
        '
        Me.txtSoftAdj_1.Location = New System.Drawing.Point(342, 132)
        Me.txtSoftAdj_1.Name = "txtSoftAdj_1"
        Me.txtSoftAdj_1.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_1.TabIndex = 17
        Me.txtSoftAdj_1.Tag = "1"
        '
        'cboSoftAdj_2
        '
        Me.cboSoftAdj_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSoftAdj_2.FormattingEnabled = True
        Me.cboSoftAdj_2.Location = New System.Drawing.Point(672, 132)
        Me.cboSoftAdj_2.Name = "cboSoftAdj_2"
        Me.cboSoftAdj_2.Size = New System.Drawing.Size(160, 20)
        Me.cboSoftAdj_2.TabIndex = 18
        Me.cboSoftAdj_2.Tag = "2"
        '
        'txtSoftAdj_2
        '
        Me.txtSoftAdj_2.Location = New System.Drawing.Point(12, 162)
        Me.txtSoftAdj_2.Name = "txtSoftAdj_2"
        Me.txtSoftAdj_2.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_2.TabIndex = 19
        Me.txtSoftAdj_2.Tag = "2"
        '
        'cboSoftAdj_3
        '
        Me.cboSoftAdj_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSoftAdj_3.FormattingEnabled = True
        Me.cboSoftAdj_3.Location = New System.Drawing.Point(342, 162)
        Me.cboSoftAdj_3.Name = "cboSoftAdj_3"
        Me.cboSoftAdj_3.Size = New System.Drawing.Size(160, 20)
        Me.cboSoftAdj_3.TabIndex = 20
        Me.cboSoftAdj_3.Tag = "3"
        '
        'txtSoftAdj_3
        '
        Me.txtSoftAdj_3.Location = New System.Drawing.Point(672, 162)
        Me.txtSoftAdj_3.Name = "txtSoftAdj_3"
        Me.txtSoftAdj_3.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_3.TabIndex = 21
        Me.txtSoftAdj_3.Tag = "3"
        '
        'txtSoftAdj_4
        '
        Me.txtSoftAdj_4.Location = New System.Drawing.Point(12, 192)
        Me.txtSoftAdj_4.Name = "txtSoftAdj_4"
        Me.txtSoftAdj_4.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_4.TabIndex = 22
        Me.txtSoftAdj_4.Tag = "4"
        '
        'txtSoftAdj_5
        '
        Me.txtSoftAdj_5.Location = New System.Drawing.Point(342, 192)
        Me.txtSoftAdj_5.Name = "txtSoftAdj_5"
        Me.txtSoftAdj_5.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_5.TabIndex = 23
        Me.txtSoftAdj_5.Tag = "5"
        '
        'txtSoftAdj_7
        '
        Me.txtSoftAdj_7.Location = New System.Drawing.Point(672, 192)
        Me.txtSoftAdj_7.Name = "txtSoftAdj_7"
        Me.txtSoftAdj_7.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_7.TabIndex = 24
        Me.txtSoftAdj_7.Tag = "7"
        '
        'cboSoftAdj_8
        '
        Me.cboSoftAdj_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSoftAdj_8.FormattingEnabled = True
        Me.cboSoftAdj_8.Location = New System.Drawing.Point(12, 222)
        Me.cboSoftAdj_8.Name = "cboSoftAdj_8"
        Me.cboSoftAdj_8.Size = New System.Drawing.Size(160, 20)
        Me.cboSoftAdj_8.TabIndex = 25
        Me.cboSoftAdj_8.Tag = "8"
        '
        'txtSoftAdj_8
        '
        Me.txtSoftAdj_8.Location = New System.Drawing.Point(342, 222)
        Me.txtSoftAdj_8.Name = "txtSoftAdj_8"
        Me.txtSoftAdj_8.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_8.TabIndex = 26
        Me.txtSoftAdj_8.Tag = "8"
        '
        'cboSoftAdj_9
        '
        Me.cboSoftAdj_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSoftAdj_9.FormattingEnabled = True
        Me.cboSoftAdj_9.Location = New System.Drawing.Point(672, 222)
        Me.cboSoftAdj_9.Name = "cboSoftAdj_9"
        Me.cboSoftAdj_9.Size = New System.Drawing.Size(160, 20)
        Me.cboSoftAdj_9.TabIndex = 27
        Me.cboSoftAdj_9.Tag = "9"
        '
        'txtSoftAdj_9
        '
        Me.txtSoftAdj_9.Location = New System.Drawing.Point(12, 252)
        Me.txtSoftAdj_9.Name = "txtSoftAdj_9"
        Me.txtSoftAdj_9.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_9.TabIndex = 28
        Me.txtSoftAdj_9.Tag = "9"
        '
        'txtSoftAdj_10
        '
        Me.txtSoftAdj_10.Location = New System.Drawing.Point(342, 252)
        Me.txtSoftAdj_10.Name = "txtSoftAdj_10"
        Me.txtSoftAdj_10.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_10.TabIndex = 29
        Me.txtSoftAdj_10.Tag = "10"
        '
        'txtSoftAdj_17
        '
        Me.txtSoftAdj_17.Location = New System.Drawing.Point(672, 252)
        Me.txtSoftAdj_17.Name = "txtSoftAdj_17"
        Me.txtSoftAdj_17.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_17.TabIndex = 30
        Me.txtSoftAdj_17.Tag = "17"
        '
        'txtSoftAdj_20
        '
        Me.txtSoftAdj_20.Location = New System.Drawing.Point(12, 282)
        Me.txtSoftAdj_20.Name = "txtSoftAdj_20"
        Me.txtSoftAdj_20.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_20.TabIndex = 31
        Me.txtSoftAdj_20.Tag = "20"
        '
        'txtSoftAdj_21
        '
        Me.txtSoftAdj_21.Location = New System.Drawing.Point(342, 282)
        Me.txtSoftAdj_21.Name = "txtSoftAdj_21"
        Me.txtSoftAdj_21.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_21.TabIndex = 32
        Me.txtSoftAdj_21.Tag = "21"
        '
        'txtSoftAdj_22
        '
        Me.txtSoftAdj_22.Location = New System.Drawing.Point(672, 282)
        Me.txtSoftAdj_22.Name = "txtSoftAdj_22"
        Me.txtSoftAdj_22.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_22.TabIndex = 33
        Me.txtSoftAdj_22.Tag = "22"
        '
        'txtSoftAdj_23
        '
        Me.txtSoftAdj_23.Location = New System.Drawing.Point(12, 312)
        Me.txtSoftAdj_23.Name = "txtSoftAdj_23"
        Me.txtSoftAdj_23.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_23.TabIndex = 34
        Me.txtSoftAdj_23.Tag = "23"
        '
        'cboSoftAdj_25
        '
        Me.cboSoftAdj_25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSoftAdj_25.FormattingEnabled = True
        Me.cboSoftAdj_25.Location = New System.Drawing.Point(342, 312)
        Me.cboSoftAdj_25.Name = "cboSoftAdj_25"
        Me.cboSoftAdj_25.Size = New System.Drawing.Size(160, 20)
        Me.cboSoftAdj_25.TabIndex = 35
        Me.cboSoftAdj_25.Tag = "25"
        '
        'txtSoftAdj_25
        '
        Me.txtSoftAdj_25.Location = New System.Drawing.Point(672, 312)
        Me.txtSoftAdj_25.Name = "txtSoftAdj_25"
        Me.txtSoftAdj_25.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_25.TabIndex = 36
        Me.txtSoftAdj_25.Tag = "25"
        '
        'txtSoftAdj_26
        '
        Me.txtSoftAdj_26.Location = New System.Drawing.Point(12, 342)
        Me.txtSoftAdj_26.Name = "txtSoftAdj_26"
        Me.txtSoftAdj_26.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_26.TabIndex = 37
        Me.txtSoftAdj_26.Tag = "26"
        '
        'txtSoftAdj_27
        '
        Me.txtSoftAdj_27.Location = New System.Drawing.Point(342, 342)
        Me.txtSoftAdj_27.Name = "txtSoftAdj_27"
        Me.txtSoftAdj_27.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_27.TabIndex = 38
        Me.txtSoftAdj_27.Tag = "27"
        '
        'txtSoftAdj_28
        '
        Me.txtSoftAdj_28.Location = New System.Drawing.Point(672, 342)
        Me.txtSoftAdj_28.Name = "txtSoftAdj_28"
        Me.txtSoftAdj_28.Size = New System.Drawing.Size(160, 21)
        Me.txtSoftAdj_28.TabIndex = 39
        Me.txtSoftAdj_28.Tag = "28"
        '
        'lblSoftAdj_13
        '
        Me.lblSoftAdj_13.Location = New System.Drawing.Point(12, 375)
        Me.lblSoftAdj_13.Name = "lblSoftAdj_13"
        Me.lblSoftAdj_13.Size = New System.Drawing.Size(310, 20)
        Me.lblSoftAdj_13.TabIndex = 40
        Me.lblSoftAdj_13.Tag = "13"
        Me.lblSoftAdj_13.Text = "lblSoftAdj_13"
        '
        'lblSoftAdj_16
        '
        Me.lblSoftAdj_16.Location = New System.Drawing.Point(342, 375)
        Me.lblSoftAdj_16.Name = "lblSoftAdj_16"
        Me.lblSoftAdj_16.Size = New System.Drawing.Size(310, 20)
        Me.lblSoftAdj_16.TabIndex = 41
        Me.lblSoftAdj_16.Tag = "16"
        Me.lblSoftAdj_16.Text = "lblSoftAdj_16"
        '
        'chkSoftAdj_0
        '
        Me.chkSoftAdj_0.Location = New System.Drawing.Point(12, 405)
        Me.chkSoftAdj_0.Name = "chkSoftAdj_0"
        Me.chkSoftAdj_0.Size = New System.Drawing.Size(310, 20)
        Me.chkSoftAdj_0.TabIndex = 42
        Me.chkSoftAdj_0.Tag = "0"
        Me.chkSoftAdj_0.Text = "chkSoftAdj_0"
        Me.chkSoftAdj_0.UseVisualStyleBackColor = True
        '
        'chkSoftAdj_2
        '
        Me.chkSoftAdj_2.Location = New System.Drawing.Point(342, 405)
        Me.chkSoftAdj_2.Name = "chkSoftAdj_2"
        Me.chkSoftAdj_2.Size = New System.Drawing.Size(310, 20)
        Me.chkSoftAdj_2.TabIndex = 43
        Me.chkSoftAdj_2.Tag = "2"
        Me.chkSoftAdj_2.Text = "chkSoftAdj_2"
        Me.chkSoftAdj_2.UseVisualStyleBackColor = True
        '
        'chkSoftAdj_9
        '
        Me.chkSoftAdj_9.Location = New System.Drawing.Point(672, 405)
        Me.chkSoftAdj_9.Name = "chkSoftAdj_9"
        Me.chkSoftAdj_9.Size = New System.Drawing.Size(310, 20)
        Me.chkSoftAdj_9.TabIndex = 44
        Me.chkSoftAdj_9.Tag = "9"
        Me.chkSoftAdj_9.Text = "chkSoftAdj_9"
        Me.chkSoftAdj_9.UseVisualStyleBackColor = True
        '
        'chkSoftAdj_12
        '
        Me.chkSoftAdj_12.Location = New System.Drawing.Point(12, 435)
        Me.chkSoftAdj_12.Name = "chkSoftAdj_12"
        Me.chkSoftAdj_12.Size = New System.Drawing.Size(310, 20)
        Me.chkSoftAdj_12.TabIndex = 45
        Me.chkSoftAdj_12.Tag = "12"
        Me.chkSoftAdj_12.Text = "chkSoftAdj_12"
        Me.chkSoftAdj_12.UseVisualStyleBackColor = True
        '
        'chkSoftAdj_18
        '
        Me.chkSoftAdj_18.Location = New System.Drawing.Point(342, 435)
        Me.chkSoftAdj_18.Name = "chkSoftAdj_18"
        Me.chkSoftAdj_18.Size = New System.Drawing.Size(310, 20)
        Me.chkSoftAdj_18.TabIndex = 46
        Me.chkSoftAdj_18.Tag = "18"
        Me.chkSoftAdj_18.Text = "chkSoftAdj_18"
        Me.chkSoftAdj_18.UseVisualStyleBackColor = True
        '
        'chkSoftAdj_19
        '
        Me.chkSoftAdj_19.Location = New System.Drawing.Point(672, 435)
        Me.chkSoftAdj_19.Name = "chkSoftAdj_19"
        Me.chkSoftAdj_19.Size = New System.Drawing.Size(310, 20)
        Me.chkSoftAdj_19.TabIndex = 47
        Me.chkSoftAdj_19.Tag = "19"
        Me.chkSoftAdj_19.Text = "chkSoftAdj_19"
        Me.chkSoftAdj_19.UseVisualStyleBackColor = True
        '
        'chkSoftAdj_20
        '
        Me.chkSoftAdj_20.Location = New System.Drawing.Point(12, 465)
        Me.chkSoftAdj_20.Name = "chkSoftAdj_20"
        Me.chkSoftAdj_20.Size = New System.Drawing.Size(310, 20)
        Me.chkSoftAdj_20.TabIndex = 48
        Me.chkSoftAdj_20.Tag = "20"
        Me.chkSoftAdj_20.Text = "chkSoftAdj_20"
        Me.chkSoftAdj_20.UseVisualStyleBackColor = True
        '
        'chkSoftAdj_22
        '
        Me.chkSoftAdj_22.Location = New System.Drawing.Point(342, 465)
        Me.chkSoftAdj_22.Name = "chkSoftAdj_22"
        Me.chkSoftAdj_22.Size = New System.Drawing.Size(310, 20)
        Me.chkSoftAdj_22.TabIndex = 49
        Me.chkSoftAdj_22.Tag = "22"
        Me.chkSoftAdj_22.Text = "chkSoftAdj_22"
        Me.chkSoftAdj_22.UseVisualStyleBackColor = True
        '
        'rbSoftAdj_0
        '
        Me.rbSoftAdj_0.Location = New System.Drawing.Point(12, 495)
        Me.rbSoftAdj_0.Name = "rbSoftAdj_0"
        Me.rbSoftAdj_0.Size = New System.Drawing.Size(310, 20)
        Me.rbSoftAdj_0.TabIndex = 50
        Me.rbSoftAdj_0.TabStop = True
        Me.rbSoftAdj_0.Tag = "0"
        Me.rbSoftAdj_0.Text = "rbSoftAdj_0"
        Me.rbSoftAdj_0.UseVisualStyleBackColor = True
        '
        'tabctlSoftAdj_1
        '
        Me.tabctlSoftAdj_1.Controls.Add(Me.TabPage1)
        Me.tabctlSoftAdj_1.Controls.Add(Me.TabPage2)
        Me.tabctlSoftAdj_1.Controls.Add(Me.TabPage3)
        Me.tabctlSoftAdj_1.Controls.Add(Me.TabPage4)
        Me.tabctlSoftAdj_1.Location = New System.Drawing.Point(12, 528)
        Me.tabctlSoftAdj_1.Name = "tabctlSoftAdj_1"
        Me.tabctlSoftAdj_1.SelectedIndex = 0
        Me.tabctlSoftAdj_1.Size = New System.Drawing.Size(720, 460)
        Me.tabctlSoftAdj_1.TabIndex = 51
        Me.tabctlSoftAdj_1.Tag = "1"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.tblFlashDat_0)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(712, 434)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'tblFlashDat_0
        '
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_0)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_1)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_2)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_3)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_4)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_5)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_6)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_7)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_8)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_9)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_10)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_11)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_12)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_13)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_14)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_15)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_16)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_17)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_18)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_19)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_20)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_21)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_22)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_23)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_24)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_25)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_26)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_27)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_28)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_29)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_30)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_31)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_32)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_33)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_34)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_35)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_36)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_37)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_38)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_39)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_40)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_41)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_42)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_43)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_44)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_45)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_46)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_47)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_48)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_49)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_50)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_51)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_52)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_53)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_54)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_55)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_56)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_57)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_58)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_59)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_60)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_61)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_62)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_63)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_64)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_65)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_66)
        Me.tblFlashDat_0.Controls.Add(Me.tpFlash_67)
        Me.tblFlashDat_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblFlashDat_0.Location = New System.Drawing.Point(3, 3)
        Me.tblFlashDat_0.Name = "tblFlashDat_0"
        Me.tblFlashDat_0.SelectedIndex = 0
        Me.tblFlashDat_0.Size = New System.Drawing.Size(706, 428)
        Me.tblFlashDat_0.TabIndex = 0
        Me.tblFlashDat_0.Tag = "0"
        '
        'tpFlash_0
        '
        Me.tpFlash_0.Controls.Add(Me.dgvFlashDat_0)
        Me.tpFlash_0.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_0.Name = "tpFlash_0"
        Me.tpFlash_0.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_0.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_0.TabIndex = 0
        Me.tpFlash_0.Tag = "0"
        Me.tpFlash_0.Text = "tpFlash_0"
        Me.tpFlash_0.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_0
        '
        Me.dgvFlashDat_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_0.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_0.Name = "dgvFlashDat_0"
        Me.dgvFlashDat_0.RowTemplate.Height = 23
        Me.dgvFlashDat_0.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_0.TabIndex = 0
        Me.dgvFlashDat_0.Tag = "0"
        '
        'tpFlash_1
        '
        Me.tpFlash_1.Controls.Add(Me.dgvFlashDat_1)
        Me.tpFlash_1.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_1.Name = "tpFlash_1"
        Me.tpFlash_1.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_1.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_1.TabIndex = 1
        Me.tpFlash_1.Tag = "1"
        Me.tpFlash_1.Text = "tpFlash_1"
        Me.tpFlash_1.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_1
        '
        Me.dgvFlashDat_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_1.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_1.Name = "dgvFlashDat_1"
        Me.dgvFlashDat_1.RowTemplate.Height = 23
        Me.dgvFlashDat_1.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_1.TabIndex = 0
        Me.dgvFlashDat_1.Tag = "1"
        '
        'tpFlash_2
        '
        Me.tpFlash_2.Controls.Add(Me.dgvFlashDat_2)
        Me.tpFlash_2.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_2.Name = "tpFlash_2"
        Me.tpFlash_2.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_2.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_2.TabIndex = 2
        Me.tpFlash_2.Tag = "2"
        Me.tpFlash_2.Text = "tpFlash_2"
        Me.tpFlash_2.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_2
        '
        Me.dgvFlashDat_2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_2.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_2.Name = "dgvFlashDat_2"
        Me.dgvFlashDat_2.RowTemplate.Height = 23
        Me.dgvFlashDat_2.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_2.TabIndex = 0
        Me.dgvFlashDat_2.Tag = "2"
        '
        'tpFlash_3
        '
        Me.tpFlash_3.Controls.Add(Me.dgvFlashDat_3)
        Me.tpFlash_3.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_3.Name = "tpFlash_3"
        Me.tpFlash_3.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_3.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_3.TabIndex = 3
        Me.tpFlash_3.Tag = "3"
        Me.tpFlash_3.Text = "tpFlash_3"
        Me.tpFlash_3.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_3
        '
        Me.dgvFlashDat_3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_3.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_3.Name = "dgvFlashDat_3"
        Me.dgvFlashDat_3.RowTemplate.Height = 23
        Me.dgvFlashDat_3.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_3.TabIndex = 0
        Me.dgvFlashDat_3.Tag = "3"
        '
        'tpFlash_4
        '
        Me.tpFlash_4.Controls.Add(Me.dgvFlashDat_4)
        Me.tpFlash_4.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_4.Name = "tpFlash_4"
        Me.tpFlash_4.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_4.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_4.TabIndex = 4
        Me.tpFlash_4.Tag = "4"
        Me.tpFlash_4.Text = "tpFlash_4"
        Me.tpFlash_4.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_4
        '
        Me.dgvFlashDat_4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_4.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_4.Name = "dgvFlashDat_4"
        Me.dgvFlashDat_4.RowTemplate.Height = 23
        Me.dgvFlashDat_4.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_4.TabIndex = 0
        Me.dgvFlashDat_4.Tag = "4"
        '
        'tpFlash_5
        '
        Me.tpFlash_5.Controls.Add(Me.dgvFlashDat_5)
        Me.tpFlash_5.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_5.Name = "tpFlash_5"
        Me.tpFlash_5.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_5.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_5.TabIndex = 5
        Me.tpFlash_5.Tag = "5"
        Me.tpFlash_5.Text = "tpFlash_5"
        Me.tpFlash_5.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_5
        '
        Me.dgvFlashDat_5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_5.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_5.Name = "dgvFlashDat_5"
        Me.dgvFlashDat_5.RowTemplate.Height = 23
        Me.dgvFlashDat_5.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_5.TabIndex = 0
        Me.dgvFlashDat_5.Tag = "5"
        '
        'tpFlash_6
        '
        Me.tpFlash_6.Controls.Add(Me.dgvFlashDat_6)
        Me.tpFlash_6.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_6.Name = "tpFlash_6"
        Me.tpFlash_6.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_6.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_6.TabIndex = 6
        Me.tpFlash_6.Tag = "6"
        Me.tpFlash_6.Text = "tpFlash_6"
        Me.tpFlash_6.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_6
        '
        Me.dgvFlashDat_6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_6.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_6.Name = "dgvFlashDat_6"
        Me.dgvFlashDat_6.RowTemplate.Height = 23
        Me.dgvFlashDat_6.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_6.TabIndex = 0
        Me.dgvFlashDat_6.Tag = "6"
        '
        'tpFlash_7
        '
        Me.tpFlash_7.Controls.Add(Me.dgvFlashDat_7)
        Me.tpFlash_7.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_7.Name = "tpFlash_7"
        Me.tpFlash_7.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_7.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_7.TabIndex = 7
        Me.tpFlash_7.Tag = "7"
        Me.tpFlash_7.Text = "tpFlash_7"
        Me.tpFlash_7.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_7
        '
        Me.dgvFlashDat_7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_7.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_7.Name = "dgvFlashDat_7"
        Me.dgvFlashDat_7.RowTemplate.Height = 23
        Me.dgvFlashDat_7.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_7.TabIndex = 0
        Me.dgvFlashDat_7.Tag = "7"
        '
        'tpFlash_8
        '
        Me.tpFlash_8.Controls.Add(Me.dgvFlashDat_8)
        Me.tpFlash_8.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_8.Name = "tpFlash_8"
        Me.tpFlash_8.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_8.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_8.TabIndex = 8
        Me.tpFlash_8.Tag = "8"
        Me.tpFlash_8.Text = "tpFlash_8"
        Me.tpFlash_8.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_8
        '
        Me.dgvFlashDat_8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_8.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_8.Name = "dgvFlashDat_8"
        Me.dgvFlashDat_8.RowTemplate.Height = 23
        Me.dgvFlashDat_8.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_8.TabIndex = 0
        Me.dgvFlashDat_8.Tag = "8"
        '
        'tpFlash_9
        '
        Me.tpFlash_9.Controls.Add(Me.dgvFlashDat_9)
        Me.tpFlash_9.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_9.Name = "tpFlash_9"
        Me.tpFlash_9.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_9.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_9.TabIndex = 9
        Me.tpFlash_9.Tag = "9"
        Me.tpFlash_9.Text = "tpFlash_9"
        Me.tpFlash_9.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_9
        '
        Me.dgvFlashDat_9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_9.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_9.Name = "dgvFlashDat_9"
        Me.dgvFlashDat_9.RowTemplate.Height = 23
        Me.dgvFlashDat_9.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_9.TabIndex = 0
        Me.dgvFlashDat_9.Tag = "9"
        '
        'tpFlash_10
        '
        Me.tpFlash_10.Controls.Add(Me.dgvFlashDat_10)
        Me.tpFlash_10.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_10.Name = "tpFlash_10"
        Me.tpFlash_10.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_10.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_10.TabIndex = 10
        Me.tpFlash_10.Tag = "10"
        Me.tpFlash_10.Text = "tpFlash_10"
        Me.tpFlash_10.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_10
        '
        Me.dgvFlashDat_10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_10.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_10.Name = "dgvFlashDat_10"
        Me.dgvFlashDat_10.RowTemplate.Height = 23
        Me.dgvFlashDat_10.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_10.TabIndex = 0
        Me.dgvFlashDat_10.Tag = "10"
        '
        'tpFlash_11
        '
        Me.tpFlash_11.Controls.Add(Me.dgvFlashDat_11)
        Me.tpFlash_11.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_11.Name = "tpFlash_11"
        Me.tpFlash_11.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_11.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_11.TabIndex = 11
        Me.tpFlash_11.Tag = "11"
        Me.tpFlash_11.Text = "tpFlash_11"
        Me.tpFlash_11.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_11
        '
        Me.dgvFlashDat_11.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_11.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_11.Name = "dgvFlashDat_11"
        Me.dgvFlashDat_11.RowTemplate.Height = 23
        Me.dgvFlashDat_11.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_11.TabIndex = 0
        Me.dgvFlashDat_11.Tag = "11"
        '
        'tpFlash_12
        '
        Me.tpFlash_12.Controls.Add(Me.dgvFlashDat_12)
        Me.tpFlash_12.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_12.Name = "tpFlash_12"
        Me.tpFlash_12.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_12.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_12.TabIndex = 12
        Me.tpFlash_12.Tag = "12"
        Me.tpFlash_12.Text = "tpFlash_12"
        Me.tpFlash_12.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_12
        '
        Me.dgvFlashDat_12.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_12.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_12.Name = "dgvFlashDat_12"
        Me.dgvFlashDat_12.RowTemplate.Height = 23
        Me.dgvFlashDat_12.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_12.TabIndex = 0
        Me.dgvFlashDat_12.Tag = "12"
        '
        'tpFlash_13
        '
        Me.tpFlash_13.Controls.Add(Me.dgvFlashDat_13)
        Me.tpFlash_13.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_13.Name = "tpFlash_13"
        Me.tpFlash_13.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_13.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_13.TabIndex = 13
        Me.tpFlash_13.Tag = "13"
        Me.tpFlash_13.Text = "tpFlash_13"
        Me.tpFlash_13.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_13
        '
        Me.dgvFlashDat_13.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_13.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_13.Name = "dgvFlashDat_13"
        Me.dgvFlashDat_13.RowTemplate.Height = 23
        Me.dgvFlashDat_13.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_13.TabIndex = 0
        Me.dgvFlashDat_13.Tag = "13"
        '
        'tpFlash_14
        '
        Me.tpFlash_14.Controls.Add(Me.dgvFlashDat_14)
        Me.tpFlash_14.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_14.Name = "tpFlash_14"
        Me.tpFlash_14.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_14.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_14.TabIndex = 14
        Me.tpFlash_14.Tag = "14"
        Me.tpFlash_14.Text = "tpFlash_14"
        Me.tpFlash_14.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_14
        '
        Me.dgvFlashDat_14.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_14.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_14.Name = "dgvFlashDat_14"
        Me.dgvFlashDat_14.RowTemplate.Height = 23
        Me.dgvFlashDat_14.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_14.TabIndex = 0
        Me.dgvFlashDat_14.Tag = "14"
        '
        'tpFlash_15
        '
        Me.tpFlash_15.Controls.Add(Me.dgvFlashDat_15)
        Me.tpFlash_15.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_15.Name = "tpFlash_15"
        Me.tpFlash_15.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_15.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_15.TabIndex = 15
        Me.tpFlash_15.Tag = "15"
        Me.tpFlash_15.Text = "tpFlash_15"
        Me.tpFlash_15.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_15
        '
        Me.dgvFlashDat_15.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_15.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_15.Name = "dgvFlashDat_15"
        Me.dgvFlashDat_15.RowTemplate.Height = 23
        Me.dgvFlashDat_15.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_15.TabIndex = 0
        Me.dgvFlashDat_15.Tag = "15"
        '
        'tpFlash_16
        '
        Me.tpFlash_16.Controls.Add(Me.dgvFlashDat_16)
        Me.tpFlash_16.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_16.Name = "tpFlash_16"
        Me.tpFlash_16.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_16.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_16.TabIndex = 16
        Me.tpFlash_16.Tag = "16"
        Me.tpFlash_16.Text = "tpFlash_16"
        Me.tpFlash_16.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_16
        '
        Me.dgvFlashDat_16.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_16.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_16.Name = "dgvFlashDat_16"
        Me.dgvFlashDat_16.RowTemplate.Height = 23
        Me.dgvFlashDat_16.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_16.TabIndex = 0
        Me.dgvFlashDat_16.Tag = "16"
        '
        'tpFlash_17
        '
        Me.tpFlash_17.Controls.Add(Me.dgvFlashDat_17)
        Me.tpFlash_17.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_17.Name = "tpFlash_17"
        Me.tpFlash_17.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_17.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_17.TabIndex = 17
        Me.tpFlash_17.Tag = "17"
        Me.tpFlash_17.Text = "tpFlash_17"
        Me.tpFlash_17.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_17
        '
        Me.dgvFlashDat_17.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_17.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_17.Name = "dgvFlashDat_17"
        Me.dgvFlashDat_17.RowTemplate.Height = 23
        Me.dgvFlashDat_17.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_17.TabIndex = 0
        Me.dgvFlashDat_17.Tag = "17"
        '
        'tpFlash_18
        '
        Me.tpFlash_18.Controls.Add(Me.dgvFlashDat_18)
        Me.tpFlash_18.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_18.Name = "tpFlash_18"
        Me.tpFlash_18.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_18.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_18.TabIndex = 18
        Me.tpFlash_18.Tag = "18"
        Me.tpFlash_18.Text = "tpFlash_18"
        Me.tpFlash_18.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_18
        '
        Me.dgvFlashDat_18.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_18.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_18.Name = "dgvFlashDat_18"
        Me.dgvFlashDat_18.RowTemplate.Height = 23
        Me.dgvFlashDat_18.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_18.TabIndex = 0
        Me.dgvFlashDat_18.Tag = "18"
        '
        'tpFlash_19
        '
        Me.tpFlash_19.Controls.Add(Me.dgvFlashDat_19)
        Me.tpFlash_19.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_19.Name = "tpFlash_19"
        Me.tpFlash_19.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_19.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_19.TabIndex = 19
        Me.tpFlash_19.Tag = "19"
        Me.tpFlash_19.Text = "tpFlash_19"
        Me.tpFlash_19.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_19
        '
        Me.dgvFlashDat_19.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_19.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_19.Name = "dgvFlashDat_19"
        Me.dgvFlashDat_19.RowTemplate.Height = 23
        Me.dgvFlashDat_19.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_19.TabIndex = 0
        Me.dgvFlashDat_19.Tag = "19"
        '
        'tpFlash_20
        '
        Me.tpFlash_20.Controls.Add(Me.dgvFlashDat_20)
        Me.tpFlash_20.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_20.Name = "tpFlash_20"
        Me.tpFlash_20.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_20.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_20.TabIndex = 20
        Me.tpFlash_20.Tag = "20"
        Me.tpFlash_20.Text = "tpFlash_20"
        Me.tpFlash_20.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_20
        '
        Me.dgvFlashDat_20.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_20.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_20.Name = "dgvFlashDat_20"
        Me.dgvFlashDat_20.RowTemplate.Height = 23
        Me.dgvFlashDat_20.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_20.TabIndex = 0
        Me.dgvFlashDat_20.Tag = "20"
        '
        'tpFlash_21
        '
        Me.tpFlash_21.Controls.Add(Me.dgvFlashDat_21)
        Me.tpFlash_21.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_21.Name = "tpFlash_21"
        Me.tpFlash_21.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_21.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_21.TabIndex = 21
        Me.tpFlash_21.Tag = "21"
        Me.tpFlash_21.Text = "tpFlash_21"
        Me.tpFlash_21.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_21
        '
        Me.dgvFlashDat_21.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_21.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_21.Name = "dgvFlashDat_21"
        Me.dgvFlashDat_21.RowTemplate.Height = 23
        Me.dgvFlashDat_21.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_21.TabIndex = 0
        Me.dgvFlashDat_21.Tag = "21"
        '
        'tpFlash_22
        '
        Me.tpFlash_22.Controls.Add(Me.dgvFlashDat_22)
        Me.tpFlash_22.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_22.Name = "tpFlash_22"
        Me.tpFlash_22.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_22.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_22.TabIndex = 22
        Me.tpFlash_22.Tag = "22"
        Me.tpFlash_22.Text = "tpFlash_22"
        Me.tpFlash_22.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_22
        '
        Me.dgvFlashDat_22.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_22.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_22.Name = "dgvFlashDat_22"
        Me.dgvFlashDat_22.RowTemplate.Height = 23
        Me.dgvFlashDat_22.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_22.TabIndex = 0
        Me.dgvFlashDat_22.Tag = "22"
        '
        'tpFlash_23
        '
        Me.tpFlash_23.Controls.Add(Me.dgvFlashDat_23)
        Me.tpFlash_23.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_23.Name = "tpFlash_23"
        Me.tpFlash_23.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_23.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_23.TabIndex = 23
        Me.tpFlash_23.Tag = "23"
        Me.tpFlash_23.Text = "tpFlash_23"
        Me.tpFlash_23.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_23
        '
        Me.dgvFlashDat_23.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_23.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_23.Name = "dgvFlashDat_23"
        Me.dgvFlashDat_23.RowTemplate.Height = 23
        Me.dgvFlashDat_23.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_23.TabIndex = 0
        Me.dgvFlashDat_23.Tag = "23"
        '
        'tpFlash_24
        '
        Me.tpFlash_24.Controls.Add(Me.dgvFlashDat_24)
        Me.tpFlash_24.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_24.Name = "tpFlash_24"
        Me.tpFlash_24.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_24.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_24.TabIndex = 24
        Me.tpFlash_24.Tag = "24"
        Me.tpFlash_24.Text = "tpFlash_24"
        Me.tpFlash_24.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_24
        '
        Me.dgvFlashDat_24.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_24.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_24.Name = "dgvFlashDat_24"
        Me.dgvFlashDat_24.RowTemplate.Height = 23
        Me.dgvFlashDat_24.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_24.TabIndex = 0
        Me.dgvFlashDat_24.Tag = "24"
        '
        'tpFlash_25
        '
        Me.tpFlash_25.Controls.Add(Me.dgvFlashDat_25)
        Me.tpFlash_25.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_25.Name = "tpFlash_25"
        Me.tpFlash_25.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_25.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_25.TabIndex = 25
        Me.tpFlash_25.Tag = "25"
        Me.tpFlash_25.Text = "tpFlash_25"
        Me.tpFlash_25.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_25
        '
        Me.dgvFlashDat_25.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_25.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_25.Name = "dgvFlashDat_25"
        Me.dgvFlashDat_25.RowTemplate.Height = 23
        Me.dgvFlashDat_25.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_25.TabIndex = 0
        Me.dgvFlashDat_25.Tag = "25"
        '
        'tpFlash_26
        '
        Me.tpFlash_26.Controls.Add(Me.dgvFlashDat_26)
        Me.tpFlash_26.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_26.Name = "tpFlash_26"
        Me.tpFlash_26.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_26.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_26.TabIndex = 26
        Me.tpFlash_26.Tag = "26"
        Me.tpFlash_26.Text = "tpFlash_26"
        Me.tpFlash_26.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_26
        '
        Me.dgvFlashDat_26.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_26.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_26.Name = "dgvFlashDat_26"
        Me.dgvFlashDat_26.RowTemplate.Height = 23
        Me.dgvFlashDat_26.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_26.TabIndex = 0
        Me.dgvFlashDat_26.Tag = "26"
        '
        'tpFlash_27
        '
        Me.tpFlash_27.Controls.Add(Me.dgvFlashDat_27)
        Me.tpFlash_27.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_27.Name = "tpFlash_27"
        Me.tpFlash_27.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_27.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_27.TabIndex = 27
        Me.tpFlash_27.Tag = "27"
        Me.tpFlash_27.Text = "tpFlash_27"
        Me.tpFlash_27.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_27
        '
        Me.dgvFlashDat_27.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_27.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_27.Name = "dgvFlashDat_27"
        Me.dgvFlashDat_27.RowTemplate.Height = 23
        Me.dgvFlashDat_27.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_27.TabIndex = 0
        Me.dgvFlashDat_27.Tag = "27"
        '
        'tpFlash_28
        '
        Me.tpFlash_28.Controls.Add(Me.dgvFlashDat_28)
        Me.tpFlash_28.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_28.Name = "tpFlash_28"
        Me.tpFlash_28.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_28.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_28.TabIndex = 28
        Me.tpFlash_28.Tag = "28"
        Me.tpFlash_28.Text = "tpFlash_28"
        Me.tpFlash_28.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_28
        '
        Me.dgvFlashDat_28.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_28.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_28.Name = "dgvFlashDat_28"
        Me.dgvFlashDat_28.RowTemplate.Height = 23
        Me.dgvFlashDat_28.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_28.TabIndex = 0
        Me.dgvFlashDat_28.Tag = "28"
        '
        'tpFlash_29
        '
        Me.tpFlash_29.Controls.Add(Me.dgvFlashDat_29)
        Me.tpFlash_29.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_29.Name = "tpFlash_29"
        Me.tpFlash_29.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_29.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_29.TabIndex = 29
        Me.tpFlash_29.Tag = "29"
        Me.tpFlash_29.Text = "tpFlash_29"
        Me.tpFlash_29.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_29
        '
        Me.dgvFlashDat_29.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_29.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_29.Name = "dgvFlashDat_29"
        Me.dgvFlashDat_29.RowTemplate.Height = 23
        Me.dgvFlashDat_29.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_29.TabIndex = 0
        Me.dgvFlashDat_29.Tag = "29"
        '
        'tpFlash_30
        '
        Me.tpFlash_30.Controls.Add(Me.dgvFlashDat_30)
        Me.tpFlash_30.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_30.Name = "tpFlash_30"
        Me.tpFlash_30.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_30.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_30.TabIndex = 30
        Me.tpFlash_30.Tag = "30"
        Me.tpFlash_30.Text = "tpFlash_30"
        Me.tpFlash_30.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_30
        '
        Me.dgvFlashDat_30.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_30.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_30.Name = "dgvFlashDat_30"
        Me.dgvFlashDat_30.RowTemplate.Height = 23
        Me.dgvFlashDat_30.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_30.TabIndex = 0
        Me.dgvFlashDat_30.Tag = "30"
        '
        'tpFlash_31
        '
        Me.tpFlash_31.Controls.Add(Me.dgvFlashDat_31)
        Me.tpFlash_31.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_31.Name = "tpFlash_31"
        Me.tpFlash_31.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_31.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_31.TabIndex = 31
        Me.tpFlash_31.Tag = "31"
        Me.tpFlash_31.Text = "tpFlash_31"
        Me.tpFlash_31.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_31
        '
        Me.dgvFlashDat_31.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_31.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_31.Name = "dgvFlashDat_31"
        Me.dgvFlashDat_31.RowTemplate.Height = 23
        Me.dgvFlashDat_31.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_31.TabIndex = 0
        Me.dgvFlashDat_31.Tag = "31"
        '
        'tpFlash_32
        '
        Me.tpFlash_32.Controls.Add(Me.dgvFlashDat_32)
        Me.tpFlash_32.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_32.Name = "tpFlash_32"
        Me.tpFlash_32.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_32.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_32.TabIndex = 32
        Me.tpFlash_32.Tag = "32"
        Me.tpFlash_32.Text = "tpFlash_32"
        Me.tpFlash_32.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_32
        '
        Me.dgvFlashDat_32.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_32.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_32.Name = "dgvFlashDat_32"
        Me.dgvFlashDat_32.RowTemplate.Height = 23
        Me.dgvFlashDat_32.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_32.TabIndex = 0
        Me.dgvFlashDat_32.Tag = "32"
        '
        'tpFlash_33
        '
        Me.tpFlash_33.Controls.Add(Me.dgvFlashDat_33)
        Me.tpFlash_33.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_33.Name = "tpFlash_33"
        Me.tpFlash_33.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_33.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_33.TabIndex = 33
        Me.tpFlash_33.Tag = "33"
        Me.tpFlash_33.Text = "tpFlash_33"
        Me.tpFlash_33.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_33
        '
        Me.dgvFlashDat_33.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_33.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_33.Name = "dgvFlashDat_33"
        Me.dgvFlashDat_33.RowTemplate.Height = 23
        Me.dgvFlashDat_33.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_33.TabIndex = 0
        Me.dgvFlashDat_33.Tag = "33"
        '
        'tpFlash_34
        '
        Me.tpFlash_34.Controls.Add(Me.dgvFlashDat_34)
        Me.tpFlash_34.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_34.Name = "tpFlash_34"
        Me.tpFlash_34.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_34.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_34.TabIndex = 34
        Me.tpFlash_34.Tag = "34"
        Me.tpFlash_34.Text = "tpFlash_34"
        Me.tpFlash_34.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_34
        '
        Me.dgvFlashDat_34.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_34.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_34.Name = "dgvFlashDat_34"
        Me.dgvFlashDat_34.RowTemplate.Height = 23
        Me.dgvFlashDat_34.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_34.TabIndex = 0
        Me.dgvFlashDat_34.Tag = "34"
        '
        'tpFlash_35
        '
        Me.tpFlash_35.Controls.Add(Me.dgvFlashDat_35)
        Me.tpFlash_35.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_35.Name = "tpFlash_35"
        Me.tpFlash_35.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_35.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_35.TabIndex = 35
        Me.tpFlash_35.Tag = "35"
        Me.tpFlash_35.Text = "tpFlash_35"
        Me.tpFlash_35.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_35
        '
        Me.dgvFlashDat_35.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_35.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_35.Name = "dgvFlashDat_35"
        Me.dgvFlashDat_35.RowTemplate.Height = 23
        Me.dgvFlashDat_35.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_35.TabIndex = 0
        Me.dgvFlashDat_35.Tag = "35"
        '
        'tpFlash_36
        '
        Me.tpFlash_36.Controls.Add(Me.dgvFlashDat_36)
        Me.tpFlash_36.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_36.Name = "tpFlash_36"
        Me.tpFlash_36.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_36.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_36.TabIndex = 36
        Me.tpFlash_36.Tag = "36"
        Me.tpFlash_36.Text = "tpFlash_36"
        Me.tpFlash_36.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_36
        '
        Me.dgvFlashDat_36.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_36.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_36.Name = "dgvFlashDat_36"
        Me.dgvFlashDat_36.RowTemplate.Height = 23
        Me.dgvFlashDat_36.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_36.TabIndex = 0
        Me.dgvFlashDat_36.Tag = "36"
        '
        'tpFlash_37
        '
        Me.tpFlash_37.Controls.Add(Me.dgvFlashDat_37)
        Me.tpFlash_37.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_37.Name = "tpFlash_37"
        Me.tpFlash_37.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_37.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_37.TabIndex = 37
        Me.tpFlash_37.Tag = "37"
        Me.tpFlash_37.Text = "tpFlash_37"
        Me.tpFlash_37.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_37
        '
        Me.dgvFlashDat_37.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_37.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_37.Name = "dgvFlashDat_37"
        Me.dgvFlashDat_37.RowTemplate.Height = 23
        Me.dgvFlashDat_37.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_37.TabIndex = 0
        Me.dgvFlashDat_37.Tag = "37"
        '
        'tpFlash_38
        '
        Me.tpFlash_38.Controls.Add(Me.dgvFlashDat_38)
        Me.tpFlash_38.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_38.Name = "tpFlash_38"
        Me.tpFlash_38.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_38.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_38.TabIndex = 38
        Me.tpFlash_38.Tag = "38"
        Me.tpFlash_38.Text = "tpFlash_38"
        Me.tpFlash_38.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_38
        '
        Me.dgvFlashDat_38.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_38.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_38.Name = "dgvFlashDat_38"
        Me.dgvFlashDat_38.RowTemplate.Height = 23
        Me.dgvFlashDat_38.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_38.TabIndex = 0
        Me.dgvFlashDat_38.Tag = "38"
        '
        'tpFlash_39
        '
        Me.tpFlash_39.Controls.Add(Me.dgvFlashDat_39)
        Me.tpFlash_39.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_39.Name = "tpFlash_39"
        Me.tpFlash_39.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_39.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_39.TabIndex = 39
        Me.tpFlash_39.Tag = "39"
        Me.tpFlash_39.Text = "tpFlash_39"
        Me.tpFlash_39.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_39
        '
        Me.dgvFlashDat_39.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_39.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_39.Name = "dgvFlashDat_39"
        Me.dgvFlashDat_39.RowTemplate.Height = 23
        Me.dgvFlashDat_39.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_39.TabIndex = 0
        Me.dgvFlashDat_39.Tag = "39"
        '
        'tpFlash_40
        '
        Me.tpFlash_40.Controls.Add(Me.dgvFlashDat_40)
        Me.tpFlash_40.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_40.Name = "tpFlash_40"
        Me.tpFlash_40.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_40.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_40.TabIndex = 40
        Me.tpFlash_40.Tag = "40"
        Me.tpFlash_40.Text = "tpFlash_40"
        Me.tpFlash_40.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_40
        '
        Me.dgvFlashDat_40.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_40.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_40.Name = "dgvFlashDat_40"
        Me.dgvFlashDat_40.RowTemplate.Height = 23
        Me.dgvFlashDat_40.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_40.TabIndex = 0
        Me.dgvFlashDat_40.Tag = "40"
        '
        'tpFlash_41
        '
        Me.tpFlash_41.Controls.Add(Me.dgvFlashDat_41)
        Me.tpFlash_41.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_41.Name = "tpFlash_41"
        Me.tpFlash_41.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_41.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_41.TabIndex = 41
        Me.tpFlash_41.Tag = "41"
        Me.tpFlash_41.Text = "tpFlash_41"
        Me.tpFlash_41.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_41
        '
        Me.dgvFlashDat_41.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_41.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_41.Name = "dgvFlashDat_41"
        Me.dgvFlashDat_41.RowTemplate.Height = 23
        Me.dgvFlashDat_41.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_41.TabIndex = 0
        Me.dgvFlashDat_41.Tag = "41"
        '
        'tpFlash_42
        '
        Me.tpFlash_42.Controls.Add(Me.dgvFlashDat_42)
        Me.tpFlash_42.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_42.Name = "tpFlash_42"
        Me.tpFlash_42.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_42.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_42.TabIndex = 42
        Me.tpFlash_42.Tag = "42"
        Me.tpFlash_42.Text = "tpFlash_42"
        Me.tpFlash_42.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_42
        '
        Me.dgvFlashDat_42.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_42.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_42.Name = "dgvFlashDat_42"
        Me.dgvFlashDat_42.RowTemplate.Height = 23
        Me.dgvFlashDat_42.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_42.TabIndex = 0
        Me.dgvFlashDat_42.Tag = "42"
        '
        'tpFlash_43
        '
        Me.tpFlash_43.Controls.Add(Me.dgvFlashDat_43)
        Me.tpFlash_43.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_43.Name = "tpFlash_43"
        Me.tpFlash_43.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_43.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_43.TabIndex = 43
        Me.tpFlash_43.Tag = "43"
        Me.tpFlash_43.Text = "tpFlash_43"
        Me.tpFlash_43.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_43
        '
        Me.dgvFlashDat_43.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_43.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_43.Name = "dgvFlashDat_43"
        Me.dgvFlashDat_43.RowTemplate.Height = 23
        Me.dgvFlashDat_43.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_43.TabIndex = 0
        Me.dgvFlashDat_43.Tag = "43"
        '
        'tpFlash_44
        '
        Me.tpFlash_44.Controls.Add(Me.dgvFlashDat_44)
        Me.tpFlash_44.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_44.Name = "tpFlash_44"
        Me.tpFlash_44.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_44.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_44.TabIndex = 44
        Me.tpFlash_44.Tag = "44"
        Me.tpFlash_44.Text = "tpFlash_44"
        Me.tpFlash_44.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_44
        '
        Me.dgvFlashDat_44.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_44.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_44.Name = "dgvFlashDat_44"
        Me.dgvFlashDat_44.RowTemplate.Height = 23
        Me.dgvFlashDat_44.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_44.TabIndex = 0
        Me.dgvFlashDat_44.Tag = "44"
        '
        'tpFlash_45
        '
        Me.tpFlash_45.Controls.Add(Me.dgvFlashDat_45)
        Me.tpFlash_45.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_45.Name = "tpFlash_45"
        Me.tpFlash_45.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_45.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_45.TabIndex = 45
        Me.tpFlash_45.Tag = "45"
        Me.tpFlash_45.Text = "tpFlash_45"
        Me.tpFlash_45.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_45
        '
        Me.dgvFlashDat_45.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_45.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_45.Name = "dgvFlashDat_45"
        Me.dgvFlashDat_45.RowTemplate.Height = 23
        Me.dgvFlashDat_45.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_45.TabIndex = 0
        Me.dgvFlashDat_45.Tag = "45"
        '
        'tpFlash_46
        '
        Me.tpFlash_46.Controls.Add(Me.dgvFlashDat_46)
        Me.tpFlash_46.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_46.Name = "tpFlash_46"
        Me.tpFlash_46.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_46.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_46.TabIndex = 46
        Me.tpFlash_46.Tag = "46"
        Me.tpFlash_46.Text = "tpFlash_46"
        Me.tpFlash_46.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_46
        '
        Me.dgvFlashDat_46.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_46.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_46.Name = "dgvFlashDat_46"
        Me.dgvFlashDat_46.RowTemplate.Height = 23
        Me.dgvFlashDat_46.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_46.TabIndex = 0
        Me.dgvFlashDat_46.Tag = "46"
        '
        'tpFlash_47
        '
        Me.tpFlash_47.Controls.Add(Me.dgvFlashDat_47)
        Me.tpFlash_47.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_47.Name = "tpFlash_47"
        Me.tpFlash_47.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_47.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_47.TabIndex = 47
        Me.tpFlash_47.Tag = "47"
        Me.tpFlash_47.Text = "tpFlash_47"
        Me.tpFlash_47.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_47
        '
        Me.dgvFlashDat_47.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_47.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_47.Name = "dgvFlashDat_47"
        Me.dgvFlashDat_47.RowTemplate.Height = 23
        Me.dgvFlashDat_47.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_47.TabIndex = 0
        Me.dgvFlashDat_47.Tag = "47"
        '
        'tpFlash_48
        '
        Me.tpFlash_48.Controls.Add(Me.dgvFlashDat_48)
        Me.tpFlash_48.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_48.Name = "tpFlash_48"
        Me.tpFlash_48.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_48.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_48.TabIndex = 48
        Me.tpFlash_48.Tag = "48"
        Me.tpFlash_48.Text = "tpFlash_48"
        Me.tpFlash_48.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_48
        '
        Me.dgvFlashDat_48.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_48.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_48.Name = "dgvFlashDat_48"
        Me.dgvFlashDat_48.RowTemplate.Height = 23
        Me.dgvFlashDat_48.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_48.TabIndex = 0
        Me.dgvFlashDat_48.Tag = "48"
        '
        'tpFlash_49
        '
        Me.tpFlash_49.Controls.Add(Me.dgvFlashDat_49)
        Me.tpFlash_49.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_49.Name = "tpFlash_49"
        Me.tpFlash_49.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_49.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_49.TabIndex = 49
        Me.tpFlash_49.Tag = "49"
        Me.tpFlash_49.Text = "tpFlash_49"
        Me.tpFlash_49.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_49
        '
        Me.dgvFlashDat_49.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_49.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_49.Name = "dgvFlashDat_49"
        Me.dgvFlashDat_49.RowTemplate.Height = 23
        Me.dgvFlashDat_49.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_49.TabIndex = 0
        Me.dgvFlashDat_49.Tag = "49"
        '
        'tpFlash_50
        '
        Me.tpFlash_50.Controls.Add(Me.dgvFlashDat_50)
        Me.tpFlash_50.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_50.Name = "tpFlash_50"
        Me.tpFlash_50.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_50.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_50.TabIndex = 50
        Me.tpFlash_50.Tag = "50"
        Me.tpFlash_50.Text = "tpFlash_50"
        Me.tpFlash_50.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_50
        '
        Me.dgvFlashDat_50.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_50.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_50.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_50.Name = "dgvFlashDat_50"
        Me.dgvFlashDat_50.RowTemplate.Height = 23
        Me.dgvFlashDat_50.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_50.TabIndex = 0
        Me.dgvFlashDat_50.Tag = "50"
        '
        'tpFlash_51
        '
        Me.tpFlash_51.Controls.Add(Me.dgvFlashDat_51)
        Me.tpFlash_51.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_51.Name = "tpFlash_51"
        Me.tpFlash_51.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_51.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_51.TabIndex = 51
        Me.tpFlash_51.Tag = "51"
        Me.tpFlash_51.Text = "tpFlash_51"
        Me.tpFlash_51.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_51
        '
        Me.dgvFlashDat_51.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_51.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_51.Name = "dgvFlashDat_51"
        Me.dgvFlashDat_51.RowTemplate.Height = 23
        Me.dgvFlashDat_51.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_51.TabIndex = 0
        Me.dgvFlashDat_51.Tag = "51"
        '
        'tpFlash_52
        '
        Me.tpFlash_52.Controls.Add(Me.dgvFlashDat_52)
        Me.tpFlash_52.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_52.Name = "tpFlash_52"
        Me.tpFlash_52.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_52.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_52.TabIndex = 52
        Me.tpFlash_52.Tag = "52"
        Me.tpFlash_52.Text = "tpFlash_52"
        Me.tpFlash_52.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_52
        '
        Me.dgvFlashDat_52.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_52.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_52.Name = "dgvFlashDat_52"
        Me.dgvFlashDat_52.RowTemplate.Height = 23
        Me.dgvFlashDat_52.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_52.TabIndex = 0
        Me.dgvFlashDat_52.Tag = "52"
        '
        'tpFlash_53
        '
        Me.tpFlash_53.Controls.Add(Me.dgvFlashDat_53)
        Me.tpFlash_53.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_53.Name = "tpFlash_53"
        Me.tpFlash_53.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_53.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_53.TabIndex = 53
        Me.tpFlash_53.Tag = "53"
        Me.tpFlash_53.Text = "tpFlash_53"
        Me.tpFlash_53.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_53
        '
        Me.dgvFlashDat_53.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_53.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_53.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_53.Name = "dgvFlashDat_53"
        Me.dgvFlashDat_53.RowTemplate.Height = 23
        Me.dgvFlashDat_53.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_53.TabIndex = 0
        Me.dgvFlashDat_53.Tag = "53"
        '
        'tpFlash_54
        '
        Me.tpFlash_54.Controls.Add(Me.dgvFlashDat_54)
        Me.tpFlash_54.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_54.Name = "tpFlash_54"
        Me.tpFlash_54.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_54.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_54.TabIndex = 54
        Me.tpFlash_54.Tag = "54"
        Me.tpFlash_54.Text = "tpFlash_54"
        Me.tpFlash_54.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_54
        '
        Me.dgvFlashDat_54.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_54.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_54.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_54.Name = "dgvFlashDat_54"
        Me.dgvFlashDat_54.RowTemplate.Height = 23
        Me.dgvFlashDat_54.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_54.TabIndex = 0
        Me.dgvFlashDat_54.Tag = "54"
        '
        'tpFlash_55
        '
        Me.tpFlash_55.Controls.Add(Me.dgvFlashDat_55)
        Me.tpFlash_55.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_55.Name = "tpFlash_55"
        Me.tpFlash_55.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_55.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_55.TabIndex = 55
        Me.tpFlash_55.Tag = "55"
        Me.tpFlash_55.Text = "tpFlash_55"
        Me.tpFlash_55.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_55
        '
        Me.dgvFlashDat_55.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_55.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_55.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_55.Name = "dgvFlashDat_55"
        Me.dgvFlashDat_55.RowTemplate.Height = 23
        Me.dgvFlashDat_55.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_55.TabIndex = 0
        Me.dgvFlashDat_55.Tag = "55"
        '
        'tpFlash_56
        '
        Me.tpFlash_56.Controls.Add(Me.dgvFlashDat_56)
        Me.tpFlash_56.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_56.Name = "tpFlash_56"
        Me.tpFlash_56.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_56.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_56.TabIndex = 56
        Me.tpFlash_56.Tag = "56"
        Me.tpFlash_56.Text = "tpFlash_56"
        Me.tpFlash_56.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_56
        '
        Me.dgvFlashDat_56.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_56.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_56.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_56.Name = "dgvFlashDat_56"
        Me.dgvFlashDat_56.RowTemplate.Height = 23
        Me.dgvFlashDat_56.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_56.TabIndex = 0
        Me.dgvFlashDat_56.Tag = "56"
        '
        'tpFlash_57
        '
        Me.tpFlash_57.Controls.Add(Me.dgvFlashDat_57)
        Me.tpFlash_57.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_57.Name = "tpFlash_57"
        Me.tpFlash_57.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_57.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_57.TabIndex = 57
        Me.tpFlash_57.Tag = "57"
        Me.tpFlash_57.Text = "tpFlash_57"
        Me.tpFlash_57.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_57
        '
        Me.dgvFlashDat_57.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_57.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_57.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_57.Name = "dgvFlashDat_57"
        Me.dgvFlashDat_57.RowTemplate.Height = 23
        Me.dgvFlashDat_57.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_57.TabIndex = 0
        Me.dgvFlashDat_57.Tag = "57"
        '
        'tpFlash_58
        '
        Me.tpFlash_58.Controls.Add(Me.dgvFlashDat_58)
        Me.tpFlash_58.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_58.Name = "tpFlash_58"
        Me.tpFlash_58.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_58.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_58.TabIndex = 58
        Me.tpFlash_58.Tag = "58"
        Me.tpFlash_58.Text = "tpFlash_58"
        Me.tpFlash_58.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_58
        '
        Me.dgvFlashDat_58.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_58.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_58.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_58.Name = "dgvFlashDat_58"
        Me.dgvFlashDat_58.RowTemplate.Height = 23
        Me.dgvFlashDat_58.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_58.TabIndex = 0
        Me.dgvFlashDat_58.Tag = "58"
        '
        'tpFlash_59
        '
        Me.tpFlash_59.Controls.Add(Me.dgvFlashDat_59)
        Me.tpFlash_59.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_59.Name = "tpFlash_59"
        Me.tpFlash_59.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_59.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_59.TabIndex = 59
        Me.tpFlash_59.Tag = "59"
        Me.tpFlash_59.Text = "tpFlash_59"
        Me.tpFlash_59.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_59
        '
        Me.dgvFlashDat_59.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_59.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_59.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_59.Name = "dgvFlashDat_59"
        Me.dgvFlashDat_59.RowTemplate.Height = 23
        Me.dgvFlashDat_59.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_59.TabIndex = 0
        Me.dgvFlashDat_59.Tag = "59"
        '
        'tpFlash_60
        '
        Me.tpFlash_60.Controls.Add(Me.dgvFlashDat_60)
        Me.tpFlash_60.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_60.Name = "tpFlash_60"
        Me.tpFlash_60.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_60.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_60.TabIndex = 60
        Me.tpFlash_60.Tag = "60"
        Me.tpFlash_60.Text = "tpFlash_60"
        Me.tpFlash_60.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_60
        '
        Me.dgvFlashDat_60.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_60.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_60.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_60.Name = "dgvFlashDat_60"
        Me.dgvFlashDat_60.RowTemplate.Height = 23
        Me.dgvFlashDat_60.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_60.TabIndex = 0
        Me.dgvFlashDat_60.Tag = "60"
        '
        'tpFlash_61
        '
        Me.tpFlash_61.Controls.Add(Me.dgvFlashDat_61)
        Me.tpFlash_61.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_61.Name = "tpFlash_61"
        Me.tpFlash_61.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_61.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_61.TabIndex = 61
        Me.tpFlash_61.Tag = "61"
        Me.tpFlash_61.Text = "tpFlash_61"
        Me.tpFlash_61.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_61
        '
        Me.dgvFlashDat_61.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_61.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_61.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_61.Name = "dgvFlashDat_61"
        Me.dgvFlashDat_61.RowTemplate.Height = 23
        Me.dgvFlashDat_61.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_61.TabIndex = 0
        Me.dgvFlashDat_61.Tag = "61"
        '
        'tpFlash_62
        '
        Me.tpFlash_62.Controls.Add(Me.dgvFlashDat_62)
        Me.tpFlash_62.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_62.Name = "tpFlash_62"
        Me.tpFlash_62.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_62.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_62.TabIndex = 62
        Me.tpFlash_62.Tag = "62"
        Me.tpFlash_62.Text = "tpFlash_62"
        Me.tpFlash_62.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_62
        '
        Me.dgvFlashDat_62.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_62.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_62.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_62.Name = "dgvFlashDat_62"
        Me.dgvFlashDat_62.RowTemplate.Height = 23
        Me.dgvFlashDat_62.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_62.TabIndex = 0
        Me.dgvFlashDat_62.Tag = "62"
        '
        'tpFlash_63
        '
        Me.tpFlash_63.Controls.Add(Me.dgvFlashDat_63)
        Me.tpFlash_63.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_63.Name = "tpFlash_63"
        Me.tpFlash_63.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_63.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_63.TabIndex = 63
        Me.tpFlash_63.Tag = "63"
        Me.tpFlash_63.Text = "tpFlash_63"
        Me.tpFlash_63.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_63
        '
        Me.dgvFlashDat_63.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_63.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_63.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_63.Name = "dgvFlashDat_63"
        Me.dgvFlashDat_63.RowTemplate.Height = 23
        Me.dgvFlashDat_63.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_63.TabIndex = 0
        Me.dgvFlashDat_63.Tag = "63"
        '
        'tpFlash_64
        '
        Me.tpFlash_64.Controls.Add(Me.dgvFlashDat_64)
        Me.tpFlash_64.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_64.Name = "tpFlash_64"
        Me.tpFlash_64.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_64.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_64.TabIndex = 64
        Me.tpFlash_64.Tag = "64"
        Me.tpFlash_64.Text = "tpFlash_64"
        Me.tpFlash_64.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_64
        '
        Me.dgvFlashDat_64.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_64.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_64.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_64.Name = "dgvFlashDat_64"
        Me.dgvFlashDat_64.RowTemplate.Height = 23
        Me.dgvFlashDat_64.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_64.TabIndex = 0
        Me.dgvFlashDat_64.Tag = "64"
        '
        'tpFlash_65
        '
        Me.tpFlash_65.Controls.Add(Me.dgvFlashDat_65)
        Me.tpFlash_65.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_65.Name = "tpFlash_65"
        Me.tpFlash_65.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_65.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_65.TabIndex = 65
        Me.tpFlash_65.Tag = "65"
        Me.tpFlash_65.Text = "tpFlash_65"
        Me.tpFlash_65.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_65
        '
        Me.dgvFlashDat_65.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_65.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_65.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_65.Name = "dgvFlashDat_65"
        Me.dgvFlashDat_65.RowTemplate.Height = 23
        Me.dgvFlashDat_65.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_65.TabIndex = 0
        Me.dgvFlashDat_65.Tag = "65"
        '
        'tpFlash_66
        '
        Me.tpFlash_66.Controls.Add(Me.dgvFlashDat_66)
        Me.tpFlash_66.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_66.Name = "tpFlash_66"
        Me.tpFlash_66.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_66.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_66.TabIndex = 66
        Me.tpFlash_66.Tag = "66"
        Me.tpFlash_66.Text = "tpFlash_66"
        Me.tpFlash_66.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_66
        '
        Me.dgvFlashDat_66.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_66.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_66.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_66.Name = "dgvFlashDat_66"
        Me.dgvFlashDat_66.RowTemplate.Height = 23
        Me.dgvFlashDat_66.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_66.TabIndex = 0
        Me.dgvFlashDat_66.Tag = "66"
        '
        'tpFlash_67
        '
        Me.tpFlash_67.Controls.Add(Me.dgvFlashDat_67)
        Me.tpFlash_67.Location = New System.Drawing.Point(4, 22)
        Me.tpFlash_67.Name = "tpFlash_67"
        Me.tpFlash_67.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFlash_67.Size = New System.Drawing.Size(698, 402)
        Me.tpFlash_67.TabIndex = 67
        Me.tpFlash_67.Tag = "67"
        Me.tpFlash_67.Text = "tpFlash_67"
        Me.tpFlash_67.UseVisualStyleBackColor = True
        '
        'dgvFlashDat_67
        '
        Me.dgvFlashDat_67.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlashDat_67.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFlashDat_67.Location = New System.Drawing.Point(3, 3)
        Me.dgvFlashDat_67.Name = "dgvFlashDat_67"
        Me.dgvFlashDat_67.RowTemplate.Height = 23
        Me.dgvFlashDat_67.Size = New System.Drawing.Size(692, 396)
        Me.dgvFlashDat_67.TabIndex = 0
        Me.dgvFlashDat_67.Tag = "67"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.tabctlSoftAdj_3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(712, 434)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'tabctlSoftAdj_3
        '
        Me.tabctlSoftAdj_3.Controls.Add(Me.TabPage5)
        Me.tabctlSoftAdj_3.Controls.Add(Me.TabPage6)
        Me.tabctlSoftAdj_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabctlSoftAdj_3.Location = New System.Drawing.Point(3, 3)
        Me.tabctlSoftAdj_3.Name = "tabctlSoftAdj_3"
        Me.tabctlSoftAdj_3.SelectedIndex = 0
        Me.tabctlSoftAdj_3.Size = New System.Drawing.Size(706, 428)
        Me.tabctlSoftAdj_3.TabIndex = 0
        Me.tabctlSoftAdj_3.Tag = "3"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.dgvRamDat_0)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(698, 402)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'dgvRamDat_0
        '
        Me.dgvRamDat_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRamDat_0.Location = New System.Drawing.Point(12, 12)
        Me.dgvRamDat_0.Name = "dgvRamDat_0"
        Me.dgvRamDat_0.RowTemplate.Height = 23
        Me.dgvRamDat_0.Size = New System.Drawing.Size(640, 240)
        Me.dgvRamDat_0.TabIndex = 0
        Me.dgvRamDat_0.Tag = "0"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.dgvRamDat_1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(698, 402)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'dgvRamDat_1
        '
        Me.dgvRamDat_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRamDat_1.Location = New System.Drawing.Point(12, 12)
        Me.dgvRamDat_1.Name = "dgvRamDat_1"
        Me.dgvRamDat_1.RowTemplate.Height = 23
        Me.dgvRamDat_1.Size = New System.Drawing.Size(640, 240)
        Me.dgvRamDat_1.TabIndex = 0
        Me.dgvRamDat_1.Tag = "1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.tabctlSoftAdj_4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(712, 434)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'tabctlSoftAdj_4
        '
        Me.tabctlSoftAdj_4.Controls.Add(Me.TabPage7)
        Me.tabctlSoftAdj_4.Controls.Add(Me.TabPage8)
        Me.tabctlSoftAdj_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabctlSoftAdj_4.Location = New System.Drawing.Point(3, 3)
        Me.tabctlSoftAdj_4.Name = "tabctlSoftAdj_4"
        Me.tabctlSoftAdj_4.SelectedIndex = 0
        Me.tabctlSoftAdj_4.Size = New System.Drawing.Size(706, 428)
        Me.tabctlSoftAdj_4.TabIndex = 0
        Me.tabctlSoftAdj_4.Tag = "4"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.dgvArrayDat_0)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(698, 402)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'dgvArrayDat_0
        '
        Me.dgvArrayDat_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArrayDat_0.Location = New System.Drawing.Point(12, 12)
        Me.dgvArrayDat_0.Name = "dgvArrayDat_0"
        Me.dgvArrayDat_0.RowTemplate.Height = 23
        Me.dgvArrayDat_0.Size = New System.Drawing.Size(640, 240)
        Me.dgvArrayDat_0.TabIndex = 0
        Me.dgvArrayDat_0.Tag = "0"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.dgvArrayDat_1)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(698, 402)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'dgvArrayDat_1
        '
        Me.dgvArrayDat_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArrayDat_1.Location = New System.Drawing.Point(12, 12)
        Me.dgvArrayDat_1.Name = "dgvArrayDat_1"
        Me.dgvArrayDat_1.RowTemplate.Height = 23
        Me.dgvArrayDat_1.Size = New System.Drawing.Size(640, 240)
        Me.dgvArrayDat_1.TabIndex = 0
        Me.dgvArrayDat_1.Tag = "1"
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(712, 434)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'listSoftAdj_1
        '
        Me.listSoftAdj_1.FormattingEnabled = True
        Me.listSoftAdj_1.ItemHeight = 12
        Me.listSoftAdj_1.Location = New System.Drawing.Point(12, 996)
        Me.listSoftAdj_1.Name = "listSoftAdj_1"
        Me.listSoftAdj_1.Size = New System.Drawing.Size(460, 160)
        Me.listSoftAdj_1.TabIndex = 52
        Me.listSoftAdj_1.Tag = "1"
        '
        'listSoftAdj_2
        '
        Me.listSoftAdj_2.FormattingEnabled = True
        Me.listSoftAdj_2.ItemHeight = 12
        Me.listSoftAdj_2.Location = New System.Drawing.Point(484, 996)
        Me.listSoftAdj_2.Name = "listSoftAdj_2"
        Me.listSoftAdj_2.Size = New System.Drawing.Size(460, 160)
        Me.listSoftAdj_2.TabIndex = 53
        Me.listSoftAdj_2.Tag = "2"
        '
        'listSoftAdj_3
        '
        Me.listSoftAdj_3.FormattingEnabled = True
        Me.listSoftAdj_3.ItemHeight = 12
        Me.listSoftAdj_3.Location = New System.Drawing.Point(12, 1164)
        Me.listSoftAdj_3.Name = "listSoftAdj_3"
        Me.listSoftAdj_3.Size = New System.Drawing.Size(460, 160)
        Me.listSoftAdj_3.TabIndex = 54
        Me.listSoftAdj_3.Tag = "3"
        '
        'frmSoftAdj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1004, 720)
        Me.Controls.Add(Me.listSoftAdj_3)
        Me.Controls.Add(Me.listSoftAdj_2)
        Me.Controls.Add(Me.listSoftAdj_1)
        Me.Controls.Add(Me.tabctlSoftAdj_1)
        Me.Controls.Add(Me.rbSoftAdj_0)
        Me.Controls.Add(Me.chkSoftAdj_22)
        Me.Controls.Add(Me.chkSoftAdj_20)
        Me.Controls.Add(Me.chkSoftAdj_19)
        Me.Controls.Add(Me.chkSoftAdj_18)
        Me.Controls.Add(Me.chkSoftAdj_12)
        Me.Controls.Add(Me.chkSoftAdj_9)
        Me.Controls.Add(Me.chkSoftAdj_2)
        Me.Controls.Add(Me.chkSoftAdj_0)
        Me.Controls.Add(Me.lblSoftAdj_16)
        Me.Controls.Add(Me.lblSoftAdj_13)
        Me.Controls.Add(Me.txtSoftAdj_28)
        Me.Controls.Add(Me.txtSoftAdj_27)
        Me.Controls.Add(Me.txtSoftAdj_26)
        Me.Controls.Add(Me.txtSoftAdj_25)
        Me.Controls.Add(Me.cboSoftAdj_25)
        Me.Controls.Add(Me.txtSoftAdj_23)
        Me.Controls.Add(Me.txtSoftAdj_22)
        Me.Controls.Add(Me.txtSoftAdj_21)
        Me.Controls.Add(Me.txtSoftAdj_20)
        Me.Controls.Add(Me.txtSoftAdj_17)
        Me.Controls.Add(Me.txtSoftAdj_10)
        Me.Controls.Add(Me.txtSoftAdj_9)
        Me.Controls.Add(Me.cboSoftAdj_9)
        Me.Controls.Add(Me.txtSoftAdj_8)
        Me.Controls.Add(Me.cboSoftAdj_8)
        Me.Controls.Add(Me.txtSoftAdj_7)
        Me.Controls.Add(Me.txtSoftAdj_5)
        Me.Controls.Add(Me.txtSoftAdj_4)
        Me.Controls.Add(Me.txtSoftAdj_3)
        Me.Controls.Add(Me.cboSoftAdj_3)
        Me.Controls.Add(Me.txtSoftAdj_2)
        Me.Controls.Add(Me.cboSoftAdj_2)
        Me.Controls.Add(Me.txtSoftAdj_1)
        Me.Controls.Add(Me.cboSoftAdj_1)
        Me.Controls.Add(Me.txtSoftAdj_0)
        Me.Controls.Add(Me.cboSoftAdj_0)
        Me.Controls.Add(Me.txtShow_3)
        Me.Controls.Add(Me.txtShow_2)
        Me.Controls.Add(Me.txtShow_1)
        Me.Controls.Add(Me.txtShow_0)
        Me.Controls.Add(Me.txtSoftAdj_19)
        Me.Controls.Add(Me.lblSoftAdj_19)
        Me.Controls.Add(Me.txtSoftAdj_18)
        Me.Controls.Add(Me.lblSoftAdj_18)
        Me.Controls.Add(Me.cboSoftAdj_7)
        Me.Controls.Add(Me.lblSoftAdj_7)
        Me.Controls.Add(Me.txtSoftAdj_6)
        Me.Controls.Add(Me.lblSoftAdj_6)
        Me.Controls.Add(Me.cboSoftAdj_4)
        Me.Controls.Add(Me.lblSoftAdj_4)
        Me.Name = "frmSoftAdj"
        Me.Text = "frmSoftAdj"
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.tabctlSoftAdj_4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.tabctlSoftAdj_3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tpFlash_67.ResumeLayout(False)
        Me.tpFlash_67.PerformLayout()
        Me.tpFlash_66.ResumeLayout(False)
        Me.tpFlash_66.PerformLayout()
        Me.tpFlash_65.ResumeLayout(False)
        Me.tpFlash_65.PerformLayout()
        Me.tpFlash_64.ResumeLayout(False)
        Me.tpFlash_64.PerformLayout()
        Me.tpFlash_63.ResumeLayout(False)
        Me.tpFlash_63.PerformLayout()
        Me.tpFlash_62.ResumeLayout(False)
        Me.tpFlash_62.PerformLayout()
        Me.tpFlash_61.ResumeLayout(False)
        Me.tpFlash_61.PerformLayout()
        Me.tpFlash_60.ResumeLayout(False)
        Me.tpFlash_60.PerformLayout()
        Me.tpFlash_59.ResumeLayout(False)
        Me.tpFlash_59.PerformLayout()
        Me.tpFlash_58.ResumeLayout(False)
        Me.tpFlash_58.PerformLayout()
        Me.tpFlash_57.ResumeLayout(False)
        Me.tpFlash_57.PerformLayout()
        Me.tpFlash_56.ResumeLayout(False)
        Me.tpFlash_56.PerformLayout()
        Me.tpFlash_55.ResumeLayout(False)
        Me.tpFlash_55.PerformLayout()
        Me.tpFlash_54.ResumeLayout(False)
        Me.tpFlash_54.PerformLayout()
        Me.tpFlash_53.ResumeLayout(False)
        Me.tpFlash_53.PerformLayout()
        Me.tpFlash_52.ResumeLayout(False)
        Me.tpFlash_52.PerformLayout()
        Me.tpFlash_51.ResumeLayout(False)
        Me.tpFlash_51.PerformLayout()
        Me.tpFlash_50.ResumeLayout(False)
        Me.tpFlash_50.PerformLayout()
        Me.tpFlash_49.ResumeLayout(False)
        Me.tpFlash_49.PerformLayout()
        Me.tpFlash_48.ResumeLayout(False)
        Me.tpFlash_48.PerformLayout()
        Me.tpFlash_47.ResumeLayout(False)
        Me.tpFlash_47.PerformLayout()
        Me.tpFlash_46.ResumeLayout(False)
        Me.tpFlash_46.PerformLayout()
        Me.tpFlash_45.ResumeLayout(False)
        Me.tpFlash_45.PerformLayout()
        Me.tpFlash_44.ResumeLayout(False)
        Me.tpFlash_44.PerformLayout()
        Me.tpFlash_43.ResumeLayout(False)
        Me.tpFlash_43.PerformLayout()
        Me.tpFlash_42.ResumeLayout(False)
        Me.tpFlash_42.PerformLayout()
        Me.tpFlash_41.ResumeLayout(False)
        Me.tpFlash_41.PerformLayout()
        Me.tpFlash_40.ResumeLayout(False)
        Me.tpFlash_40.PerformLayout()
        Me.tpFlash_39.ResumeLayout(False)
        Me.tpFlash_39.PerformLayout()
        Me.tpFlash_38.ResumeLayout(False)
        Me.tpFlash_38.PerformLayout()
        Me.tpFlash_37.ResumeLayout(False)
        Me.tpFlash_37.PerformLayout()
        Me.tpFlash_36.ResumeLayout(False)
        Me.tpFlash_36.PerformLayout()
        Me.tpFlash_35.ResumeLayout(False)
        Me.tpFlash_35.PerformLayout()
        Me.tpFlash_34.ResumeLayout(False)
        Me.tpFlash_34.PerformLayout()
        Me.tpFlash_33.ResumeLayout(False)
        Me.tpFlash_33.PerformLayout()
        Me.tpFlash_32.ResumeLayout(False)
        Me.tpFlash_32.PerformLayout()
        Me.tpFlash_31.ResumeLayout(False)
        Me.tpFlash_31.PerformLayout()
        Me.tpFlash_30.ResumeLayout(False)
        Me.tpFlash_30.PerformLayout()
        Me.tpFlash_29.ResumeLayout(False)
        Me.tpFlash_29.PerformLayout()
        Me.tpFlash_28.ResumeLayout(False)
        Me.tpFlash_28.PerformLayout()
        Me.tpFlash_27.ResumeLayout(False)
        Me.tpFlash_27.PerformLayout()
        Me.tpFlash_26.ResumeLayout(False)
        Me.tpFlash_26.PerformLayout()
        Me.tpFlash_25.ResumeLayout(False)
        Me.tpFlash_25.PerformLayout()
        Me.tpFlash_24.ResumeLayout(False)
        Me.tpFlash_24.PerformLayout()
        Me.tpFlash_23.ResumeLayout(False)
        Me.tpFlash_23.PerformLayout()
        Me.tpFlash_22.ResumeLayout(False)
        Me.tpFlash_22.PerformLayout()
        Me.tpFlash_21.ResumeLayout(False)
        Me.tpFlash_21.PerformLayout()
        Me.tpFlash_20.ResumeLayout(False)
        Me.tpFlash_20.PerformLayout()
        Me.tpFlash_19.ResumeLayout(False)
        Me.tpFlash_19.PerformLayout()
        Me.tpFlash_18.ResumeLayout(False)
        Me.tpFlash_18.PerformLayout()
        Me.tpFlash_17.ResumeLayout(False)
        Me.tpFlash_17.PerformLayout()
        Me.tpFlash_16.ResumeLayout(False)
        Me.tpFlash_16.PerformLayout()
        Me.tpFlash_15.ResumeLayout(False)
        Me.tpFlash_15.PerformLayout()
        Me.tpFlash_14.ResumeLayout(False)
        Me.tpFlash_14.PerformLayout()
        Me.tpFlash_13.ResumeLayout(False)
        Me.tpFlash_13.PerformLayout()
        Me.tpFlash_12.ResumeLayout(False)
        Me.tpFlash_12.PerformLayout()
        Me.tpFlash_11.ResumeLayout(False)
        Me.tpFlash_11.PerformLayout()
        Me.tpFlash_10.ResumeLayout(False)
        Me.tpFlash_10.PerformLayout()
        Me.tpFlash_9.ResumeLayout(False)
        Me.tpFlash_9.PerformLayout()
        Me.tpFlash_8.ResumeLayout(False)
        Me.tpFlash_8.PerformLayout()
        Me.tpFlash_7.ResumeLayout(False)
        Me.tpFlash_7.PerformLayout()
        Me.tpFlash_6.ResumeLayout(False)
        Me.tpFlash_6.PerformLayout()
        Me.tpFlash_5.ResumeLayout(False)
        Me.tpFlash_5.PerformLayout()
        Me.tpFlash_4.ResumeLayout(False)
        Me.tpFlash_4.PerformLayout()
        Me.tpFlash_3.ResumeLayout(False)
        Me.tpFlash_3.PerformLayout()
        Me.tpFlash_2.ResumeLayout(False)
        Me.tpFlash_2.PerformLayout()
        Me.tpFlash_1.ResumeLayout(False)
        Me.tpFlash_1.PerformLayout()
        Me.tpFlash_0.ResumeLayout(False)
        Me.tpFlash_0.PerformLayout()
        Me.tblFlashDat_0.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.tabctlSoftAdj_1.ResumeLayout(False)
        CType(Me.dgvFlashDat_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlashDat_67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRamDat_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRamDat_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvArrayDat_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvArrayDat_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSoftAdj_4 As System.Windows.Forms.Label
    Friend WithEvents cboSoftAdj_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSoftAdj_6 As System.Windows.Forms.Label
    Friend WithEvents txtSoftAdj_6 As System.Windows.Forms.TextBox
    Friend WithEvents lblSoftAdj_7 As System.Windows.Forms.Label
    Friend WithEvents cboSoftAdj_7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSoftAdj_18 As System.Windows.Forms.Label
    Friend WithEvents txtSoftAdj_18 As System.Windows.Forms.TextBox
    Friend WithEvents lblSoftAdj_19 As System.Windows.Forms.Label
    Friend WithEvents txtSoftAdj_19 As System.Windows.Forms.TextBox
    Friend WithEvents txtShow_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtShow_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtShow_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtShow_3 As System.Windows.Forms.TextBox
    Friend WithEvents cboSoftAdj_0 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSoftAdj_0 As System.Windows.Forms.TextBox
    Friend WithEvents cboSoftAdj_1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSoftAdj_1 As System.Windows.Forms.TextBox
    Friend WithEvents cboSoftAdj_2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSoftAdj_2 As System.Windows.Forms.TextBox
    Friend WithEvents cboSoftAdj_3 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSoftAdj_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftAdj_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftAdj_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftAdj_7 As System.Windows.Forms.TextBox
    Friend WithEvents cboSoftAdj_8 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSoftAdj_8 As System.Windows.Forms.TextBox
    Friend WithEvents cboSoftAdj_9 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSoftAdj_9 As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftAdj_10 As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftAdj_17 As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftAdj_20 As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftAdj_21 As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftAdj_22 As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftAdj_23 As System.Windows.Forms.TextBox
    Friend WithEvents cboSoftAdj_25 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSoftAdj_25 As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftAdj_26 As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftAdj_27 As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftAdj_28 As System.Windows.Forms.TextBox
    Friend WithEvents lblSoftAdj_13 As System.Windows.Forms.Label
    Friend WithEvents lblSoftAdj_16 As System.Windows.Forms.Label
    Friend WithEvents chkSoftAdj_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSoftAdj_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSoftAdj_9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSoftAdj_12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSoftAdj_18 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSoftAdj_19 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSoftAdj_20 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSoftAdj_22 As System.Windows.Forms.CheckBox
    Friend WithEvents rbSoftAdj_0 As System.Windows.Forms.RadioButton
    Friend WithEvents tabctlSoftAdj_1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents tblFlashDat_0 As System.Windows.Forms.TabControl
    Friend WithEvents tpFlash_0 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_0 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_1 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_1 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_2 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_2 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_3 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_3 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_4 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_4 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_5 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_5 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_6 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_6 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_7 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_7 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_8 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_8 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_9 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_9 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_10 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_10 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_11 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_11 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_12 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_12 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_13 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_13 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_14 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_14 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_15 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_15 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_16 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_16 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_17 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_17 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_18 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_18 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_19 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_19 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_20 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_20 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_21 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_21 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_22 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_22 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_23 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_23 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_24 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_24 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_25 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_25 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_26 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_26 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_27 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_27 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_28 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_28 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_29 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_29 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_30 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_30 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_31 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_31 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_32 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_32 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_33 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_33 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_34 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_34 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_35 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_35 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_36 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_36 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_37 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_37 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_38 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_38 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_39 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_39 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_40 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_40 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_41 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_41 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_42 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_42 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_43 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_43 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_44 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_44 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_45 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_45 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_46 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_46 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_47 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_47 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_48 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_48 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_49 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_49 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_50 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_50 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_51 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_51 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_52 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_52 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_53 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_53 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_54 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_54 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_55 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_55 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_56 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_56 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_57 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_57 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_58 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_58 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_59 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_59 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_60 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_60 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_61 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_61 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_62 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_62 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_63 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_63 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_64 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_64 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_65 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_65 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_66 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_66 As System.Windows.Forms.DataGridView
    Friend WithEvents tpFlash_67 As System.Windows.Forms.TabPage
    Friend WithEvents dgvFlashDat_67 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents tabctlSoftAdj_3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents dgvRamDat_0 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents dgvRamDat_1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents tabctlSoftAdj_4 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents dgvArrayDat_0 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents dgvArrayDat_1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents listSoftAdj_1 As System.Windows.Forms.ListBox
    Friend WithEvents listSoftAdj_2 As System.Windows.Forms.ListBox
    Friend WithEvents listSoftAdj_3 As System.Windows.Forms.ListBox
    Friend WithEvents tmrShowAutoRxDat As System.Windows.Forms.Timer
End Class
