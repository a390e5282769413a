<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAutoTest
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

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

    ' No piece of this form keeps the designer's layout: the controls the code uses are built here
    ' and laid out plainly, a grid of 160 x 22 cells per tab page. Page 0 runs the test (switches,
    ' buttons, log and result grid), page 1 holds the three power bands, page 2 the squelch items.
    ' The handlers that the code-behind leaves without a Handles clause are attached here.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim iTop As Integer
        Me.components = New System.ComponentModel.Container()
        Me.tcAutoTest_0 = New System.Windows.Forms.TabControl() With {.Name = "tcAutoTest_0"}
        Me.tpAutoTest_0 = New System.Windows.Forms.TabPage() With {.Name = "tpAutoTest_0"}
        Me.tpAutoTest_1 = New System.Windows.Forms.TabPage() With {.Name = "tpAutoTest_1"}
        Me.tpAutoTest_2 = New System.Windows.Forms.TabPage() With {.Name = "tpAutoTest_2"}
        Me.tcAutoTest_1 = New System.Windows.Forms.TabControl() With {.Name = "tcAutoTest_1"}
        Me.tpLowPower = New System.Windows.Forms.TabPage() With {.Name = "tpLowPower"}
        Me.tpMidPower = New System.Windows.Forms.TabPage() With {.Name = "tpMidPower"}
        Me.tpHighPower = New System.Windows.Forms.TabPage() With {.Name = "tpHighPower"}
        Me.chkAutoTest_4 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_4"}
        Me.cboAutoTest_Power_Max_272 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_272"}
        Me.cboAutoTest_Power_Min_272 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_272"}
        Me.chkAutoTest_3 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_3"}
        Me.cboAutoTest_Power_Max_271 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_271"}
        Me.cboAutoTest_Power_Min_271 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_271"}
        Me.chkAutoTest_2 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_2"}
        Me.cboAutoTest_Power_Max_270 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_270"}
        Me.cboAutoTest_Power_Min_270 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_270"}
        Me.chkAutoTest_5 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_5"}
        Me.chkAutoTest_6 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_6"}
        Me.dgvAutoTest_0 = New System.Windows.Forms.DataGridView() With {.Name = "dgvAutoTest_0"}
        Me.chkAutoTest_1 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_1"}
        Me.chkAutoTest_0 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_0"}
        Me.lstAutoTest_0 = New System.Windows.Forms.ListBox() With {.Name = "lstAutoTest_0"}
        Me.btnAutoTest_0 = New System.Windows.Forms.Button() With {.Name = "btnAutoTest_0"}
        Me.txtAutoTest_0 = New System.Windows.Forms.TextBox() With {.Name = "txtAutoTest_0"}
        Me.cboAutoTest_Power_Max_10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_10"}
        Me.chkAutoTest_Power_0 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_0"}
        Me.cboAutoTest_Power_Max_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_0"}
        Me.cboAutoTest_Power_Min_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_0"}
        Me.chkAutoTest_Power_1 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_1"}
        Me.cboAutoTest_Power_Max_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_1"}
        Me.cboAutoTest_Power_Min_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_1"}
        Me.chkAutoTest_Power_2 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_2"}
        Me.cboAutoTest_Power_Max_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_2"}
        Me.cboAutoTest_Power_Min_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_2"}
        Me.chkAutoTest_Power_3 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_3"}
        Me.cboAutoTest_Power_Max_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_3"}
        Me.cboAutoTest_Power_Min_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_3"}
        Me.chkAutoTest_Power_4 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_4"}
        Me.cboAutoTest_Power_Max_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_4"}
        Me.cboAutoTest_Power_Min_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_4"}
        Me.chkAutoTest_Power_5 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_5"}
        Me.cboAutoTest_Power_Max_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_5"}
        Me.cboAutoTest_Power_Min_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_5"}
        Me.chkAutoTest_Power_6 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_6"}
        Me.cboAutoTest_Power_Max_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_6"}
        Me.cboAutoTest_Power_Min_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_6"}
        Me.chkAutoTest_Power_7 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_7"}
        Me.cboAutoTest_Power_Max_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_7"}
        Me.cboAutoTest_Power_Min_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_7"}
        Me.chkAutoTest_Power_8 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_8"}
        Me.cboAutoTest_Power_Max_8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_8"}
        Me.cboAutoTest_Power_Min_8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_8"}
        Me.chkAutoTest_Power_9 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_9"}
        Me.cboAutoTest_Power_Max_9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_9"}
        Me.cboAutoTest_Power_Min_9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_9"}
        Me.chkAutoTest_Power_10 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_10"}
        Me.cboAutoTest_Power_Min_10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_10"}
        Me.chkAutoTest_Power_11 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_11"}
        Me.cboAutoTest_Power_Max_11 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_11"}
        Me.cboAutoTest_Power_Min_11 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_11"}
        Me.chkAutoTest_Power_12 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_12"}
        Me.cboAutoTest_Power_Max_12 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_12"}
        Me.cboAutoTest_Power_Min_12 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_12"}
        Me.chkAutoTest_Power_13 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_13"}
        Me.cboAutoTest_Power_Max_13 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_13"}
        Me.cboAutoTest_Power_Min_13 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_13"}
        Me.chkAutoTest_Power_14 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_14"}
        Me.cboAutoTest_Power_Max_14 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_14"}
        Me.cboAutoTest_Power_Min_14 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_14"}
        Me.chkAutoTest_Power_15 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_15"}
        Me.cboAutoTest_Power_Max_15 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_15"}
        Me.cboAutoTest_Power_Min_15 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_15"}
        Me.chkAutoTest_Power_16 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_16"}
        Me.cboAutoTest_Power_Max_16 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_16"}
        Me.cboAutoTest_Power_Min_16 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_16"}
        Me.chkAutoTest_Power_17 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_17"}
        Me.cboAutoTest_Power_Max_17 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_17"}
        Me.cboAutoTest_Power_Min_17 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_17"}
        Me.chkAutoTest_Power_18 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_18"}
        Me.cboAutoTest_Power_Max_18 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_18"}
        Me.cboAutoTest_Power_Min_18 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_18"}
        Me.chkAutoTest_Power_19 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_19"}
        Me.cboAutoTest_Power_Max_19 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_19"}
        Me.cboAutoTest_Power_Min_19 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_19"}
        Me.chkAutoTest_Power_60 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_60"}
        Me.cboAutoTest_Power_Max_60 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_60"}
        Me.cboAutoTest_Power_Min_60 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_60"}
        Me.chkAutoTest_Power_61 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_61"}
        Me.cboAutoTest_Power_Max_61 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_61"}
        Me.cboAutoTest_Power_Min_61 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_61"}
        Me.chkAutoTest_Power_62 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_62"}
        Me.cboAutoTest_Power_Max_62 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_62"}
        Me.cboAutoTest_Power_Min_62 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_62"}
        Me.chkAutoTest_Power_63 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_63"}
        Me.cboAutoTest_Power_Max_63 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_63"}
        Me.cboAutoTest_Power_Min_63 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_63"}
        Me.chkAutoTest_Power_64 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_64"}
        Me.cboAutoTest_Power_Max_64 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_64"}
        Me.cboAutoTest_Power_Min_64 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_64"}
        Me.chkAutoTest_Power_65 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_65"}
        Me.cboAutoTest_Power_Max_65 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_65"}
        Me.cboAutoTest_Power_Min_65 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_65"}
        Me.chkAutoTest_Power_66 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_66"}
        Me.cboAutoTest_Power_Max_66 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_66"}
        Me.cboAutoTest_Power_Min_66 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_66"}
        Me.chkAutoTest_Power_67 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_67"}
        Me.cboAutoTest_Power_Max_67 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_67"}
        Me.cboAutoTest_Power_Min_67 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_67"}
        Me.chkAutoTest_Power_68 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_68"}
        Me.cboAutoTest_Power_Max_68 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_68"}
        Me.cboAutoTest_Power_Min_68 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_68"}
        Me.chkAutoTest_Power_69 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_69"}
        Me.cboAutoTest_Power_Max_69 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_69"}
        Me.cboAutoTest_Power_Min_69 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_69"}
        Me.cboAutoTest_Power_Max_50 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_50"}
        Me.chkAutoTest_Power_40 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_40"}
        Me.cboAutoTest_Power_Max_40 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_40"}
        Me.cboAutoTest_Power_Min_40 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_40"}
        Me.chkAutoTest_Power_41 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_41"}
        Me.cboAutoTest_Power_Max_41 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_41"}
        Me.cboAutoTest_Power_Min_41 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_41"}
        Me.chkAutoTest_Power_42 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_42"}
        Me.cboAutoTest_Power_Max_42 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_42"}
        Me.cboAutoTest_Power_Min_42 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_42"}
        Me.chkAutoTest_Power_43 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_43"}
        Me.cboAutoTest_Power_Max_43 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_43"}
        Me.cboAutoTest_Power_Min_43 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_43"}
        Me.chkAutoTest_Power_44 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_44"}
        Me.cboAutoTest_Power_Max_44 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_44"}
        Me.cboAutoTest_Power_Min_44 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_44"}
        Me.chkAutoTest_Power_45 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_45"}
        Me.cboAutoTest_Power_Max_45 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_45"}
        Me.cboAutoTest_Power_Min_45 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_45"}
        Me.chkAutoTest_Power_46 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_46"}
        Me.cboAutoTest_Power_Max_46 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_46"}
        Me.cboAutoTest_Power_Min_46 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_46"}
        Me.chkAutoTest_Power_47 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_47"}
        Me.cboAutoTest_Power_Max_47 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_47"}
        Me.cboAutoTest_Power_Min_47 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_47"}
        Me.chkAutoTest_Power_48 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_48"}
        Me.cboAutoTest_Power_Max_48 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_48"}
        Me.cboAutoTest_Power_Min_48 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_48"}
        Me.chkAutoTest_Power_49 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_49"}
        Me.cboAutoTest_Power_Max_49 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_49"}
        Me.cboAutoTest_Power_Min_49 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_49"}
        Me.chkAutoTest_Power_50 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_50"}
        Me.cboAutoTest_Power_Min_50 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_50"}
        Me.chkAutoTest_Power_51 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_51"}
        Me.cboAutoTest_Power_Max_51 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_51"}
        Me.cboAutoTest_Power_Min_51 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_51"}
        Me.chkAutoTest_Power_52 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_52"}
        Me.cboAutoTest_Power_Max_52 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_52"}
        Me.cboAutoTest_Power_Min_52 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_52"}
        Me.chkAutoTest_Power_53 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_53"}
        Me.cboAutoTest_Power_Max_53 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_53"}
        Me.cboAutoTest_Power_Min_53 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_53"}
        Me.chkAutoTest_Power_54 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_54"}
        Me.cboAutoTest_Power_Max_54 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_54"}
        Me.cboAutoTest_Power_Min_54 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_54"}
        Me.chkAutoTest_Power_55 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_55"}
        Me.cboAutoTest_Power_Max_55 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_55"}
        Me.cboAutoTest_Power_Min_55 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_55"}
        Me.chkAutoTest_Power_56 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_56"}
        Me.cboAutoTest_Power_Max_56 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_56"}
        Me.cboAutoTest_Power_Min_56 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_56"}
        Me.chkAutoTest_Power_57 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_57"}
        Me.cboAutoTest_Power_Max_57 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_57"}
        Me.cboAutoTest_Power_Min_57 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_57"}
        Me.chkAutoTest_Power_58 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_58"}
        Me.cboAutoTest_Power_Max_58 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_58"}
        Me.cboAutoTest_Power_Min_58 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_58"}
        Me.chkAutoTest_Power_59 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_59"}
        Me.cboAutoTest_Power_Max_59 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_59"}
        Me.cboAutoTest_Power_Min_59 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_59"}
        Me.cboAutoTest_Power_Max_30 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_30"}
        Me.chkAutoTest_Power_20 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_20"}
        Me.cboAutoTest_Power_Max_20 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_20"}
        Me.cboAutoTest_Power_Min_20 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_20"}
        Me.chkAutoTest_Power_21 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_21"}
        Me.cboAutoTest_Power_Max_21 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_21"}
        Me.cboAutoTest_Power_Min_21 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_21"}
        Me.chkAutoTest_Power_22 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_22"}
        Me.cboAutoTest_Power_Max_22 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_22"}
        Me.cboAutoTest_Power_Min_22 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_22"}
        Me.chkAutoTest_Power_23 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_23"}
        Me.cboAutoTest_Power_Max_23 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_23"}
        Me.cboAutoTest_Power_Min_23 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_23"}
        Me.chkAutoTest_Power_24 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_24"}
        Me.cboAutoTest_Power_Max_24 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_24"}
        Me.cboAutoTest_Power_Min_24 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_24"}
        Me.chkAutoTest_Power_25 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_25"}
        Me.cboAutoTest_Power_Max_25 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_25"}
        Me.cboAutoTest_Power_Min_25 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_25"}
        Me.chkAutoTest_Power_26 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_26"}
        Me.cboAutoTest_Power_Max_26 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_26"}
        Me.cboAutoTest_Power_Min_26 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_26"}
        Me.chkAutoTest_Power_27 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_27"}
        Me.cboAutoTest_Power_Max_27 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_27"}
        Me.cboAutoTest_Power_Min_27 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_27"}
        Me.chkAutoTest_Power_28 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_28"}
        Me.cboAutoTest_Power_Max_28 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_28"}
        Me.cboAutoTest_Power_Min_28 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_28"}
        Me.chkAutoTest_Power_29 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_29"}
        Me.cboAutoTest_Power_Max_29 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_29"}
        Me.cboAutoTest_Power_Min_29 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_29"}
        Me.chkAutoTest_Power_30 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_30"}
        Me.cboAutoTest_Power_Min_30 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_30"}
        Me.chkAutoTest_Power_31 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_31"}
        Me.cboAutoTest_Power_Max_31 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_31"}
        Me.cboAutoTest_Power_Min_31 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_31"}
        Me.chkAutoTest_Power_32 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_32"}
        Me.cboAutoTest_Power_Max_32 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_32"}
        Me.cboAutoTest_Power_Min_32 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_32"}
        Me.chkAutoTest_Power_33 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_33"}
        Me.cboAutoTest_Power_Max_33 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_33"}
        Me.cboAutoTest_Power_Min_33 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_33"}
        Me.chkAutoTest_Power_34 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_34"}
        Me.cboAutoTest_Power_Max_34 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_34"}
        Me.cboAutoTest_Power_Min_34 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_34"}
        Me.chkAutoTest_Power_35 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_35"}
        Me.cboAutoTest_Power_Max_35 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_35"}
        Me.cboAutoTest_Power_Min_35 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_35"}
        Me.chkAutoTest_Power_36 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_36"}
        Me.cboAutoTest_Power_Max_36 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_36"}
        Me.cboAutoTest_Power_Min_36 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_36"}
        Me.chkAutoTest_Power_37 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_37"}
        Me.cboAutoTest_Power_Max_37 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_37"}
        Me.cboAutoTest_Power_Min_37 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_37"}
        Me.chkAutoTest_Power_38 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_38"}
        Me.cboAutoTest_Power_Max_38 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_38"}
        Me.cboAutoTest_Power_Min_38 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_38"}
        Me.chkAutoTest_Power_39 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_39"}
        Me.cboAutoTest_Power_Max_39 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_39"}
        Me.cboAutoTest_Power_Min_39 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_39"}
        Me.cboAutoTest_Power_Max_110 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_110"}
        Me.chkAutoTest_Power_100 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_100"}
        Me.cboAutoTest_Power_Max_100 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_100"}
        Me.cboAutoTest_Power_Min_100 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_100"}
        Me.chkAutoTest_Power_101 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_101"}
        Me.cboAutoTest_Power_Max_101 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_101"}
        Me.cboAutoTest_Power_Min_101 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_101"}
        Me.chkAutoTest_Power_102 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_102"}
        Me.cboAutoTest_Power_Max_102 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_102"}
        Me.cboAutoTest_Power_Min_102 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_102"}
        Me.chkAutoTest_Power_103 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_103"}
        Me.cboAutoTest_Power_Max_103 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_103"}
        Me.cboAutoTest_Power_Min_103 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_103"}
        Me.chkAutoTest_Power_104 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_104"}
        Me.cboAutoTest_Power_Max_104 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_104"}
        Me.cboAutoTest_Power_Min_104 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_104"}
        Me.chkAutoTest_Power_105 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_105"}
        Me.cboAutoTest_Power_Max_105 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_105"}
        Me.cboAutoTest_Power_Min_105 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_105"}
        Me.chkAutoTest_Power_106 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_106"}
        Me.cboAutoTest_Power_Max_106 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_106"}
        Me.cboAutoTest_Power_Min_106 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_106"}
        Me.chkAutoTest_Power_107 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_107"}
        Me.cboAutoTest_Power_Max_107 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_107"}
        Me.cboAutoTest_Power_Min_107 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_107"}
        Me.chkAutoTest_Power_108 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_108"}
        Me.cboAutoTest_Power_Max_108 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_108"}
        Me.cboAutoTest_Power_Min_108 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_108"}
        Me.chkAutoTest_Power_109 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_109"}
        Me.cboAutoTest_Power_Max_109 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_109"}
        Me.cboAutoTest_Power_Min_109 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_109"}
        Me.chkAutoTest_Power_110 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_110"}
        Me.cboAutoTest_Power_Min_110 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_110"}
        Me.chkAutoTest_Power_111 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_111"}
        Me.cboAutoTest_Power_Max_111 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_111"}
        Me.cboAutoTest_Power_Min_111 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_111"}
        Me.chkAutoTest_Power_112 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_112"}
        Me.cboAutoTest_Power_Max_112 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_112"}
        Me.cboAutoTest_Power_Min_112 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_112"}
        Me.chkAutoTest_Power_113 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_113"}
        Me.cboAutoTest_Power_Max_113 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_113"}
        Me.cboAutoTest_Power_Min_113 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_113"}
        Me.chkAutoTest_Power_114 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_114"}
        Me.cboAutoTest_Power_Max_114 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_114"}
        Me.cboAutoTest_Power_Min_114 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_114"}
        Me.chkAutoTest_Power_115 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_115"}
        Me.cboAutoTest_Power_Max_115 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_115"}
        Me.cboAutoTest_Power_Min_115 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_115"}
        Me.chkAutoTest_Power_116 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_116"}
        Me.cboAutoTest_Power_Max_116 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_116"}
        Me.cboAutoTest_Power_Min_116 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_116"}
        Me.chkAutoTest_Power_117 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_117"}
        Me.cboAutoTest_Power_Max_117 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_117"}
        Me.cboAutoTest_Power_Min_117 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_117"}
        Me.chkAutoTest_Power_118 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_118"}
        Me.cboAutoTest_Power_Max_118 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_118"}
        Me.cboAutoTest_Power_Min_118 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_118"}
        Me.chkAutoTest_Power_119 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_119"}
        Me.cboAutoTest_Power_Max_119 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_119"}
        Me.cboAutoTest_Power_Min_119 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_119"}
        Me.cboAutoTest_Power_Max_150 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_150"}
        Me.cboAutoTest_Power_Max_140 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_140"}
        Me.cboAutoTest_Power_Min_140 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_140"}
        Me.cboAutoTest_Power_Max_141 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_141"}
        Me.cboAutoTest_Power_Min_141 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_141"}
        Me.cboAutoTest_Power_Max_142 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_142"}
        Me.cboAutoTest_Power_Min_142 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_142"}
        Me.cboAutoTest_Power_Max_143 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_143"}
        Me.cboAutoTest_Power_Min_143 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_143"}
        Me.cboAutoTest_Power_Max_144 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_144"}
        Me.cboAutoTest_Power_Min_144 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_144"}
        Me.cboAutoTest_Power_Max_145 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_145"}
        Me.cboAutoTest_Power_Min_145 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_145"}
        Me.cboAutoTest_Power_Max_146 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_146"}
        Me.cboAutoTest_Power_Min_146 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_146"}
        Me.cboAutoTest_Power_Max_147 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_147"}
        Me.cboAutoTest_Power_Min_147 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_147"}
        Me.cboAutoTest_Power_Max_148 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_148"}
        Me.cboAutoTest_Power_Min_148 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_148"}
        Me.cboAutoTest_Power_Max_149 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_149"}
        Me.cboAutoTest_Power_Min_149 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_149"}
        Me.cboAutoTest_Power_Min_150 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_150"}
        Me.cboAutoTest_Power_Max_151 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_151"}
        Me.cboAutoTest_Power_Min_151 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_151"}
        Me.cboAutoTest_Power_Max_152 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_152"}
        Me.cboAutoTest_Power_Min_152 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_152"}
        Me.cboAutoTest_Power_Max_153 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_153"}
        Me.cboAutoTest_Power_Min_153 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_153"}
        Me.cboAutoTest_Power_Max_154 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_154"}
        Me.cboAutoTest_Power_Min_154 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_154"}
        Me.cboAutoTest_Power_Max_155 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_155"}
        Me.cboAutoTest_Power_Min_155 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_155"}
        Me.cboAutoTest_Power_Max_156 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_156"}
        Me.cboAutoTest_Power_Min_156 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_156"}
        Me.cboAutoTest_Power_Max_157 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_157"}
        Me.cboAutoTest_Power_Min_157 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_157"}
        Me.cboAutoTest_Power_Max_158 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_158"}
        Me.cboAutoTest_Power_Min_158 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_158"}
        Me.cboAutoTest_Power_Max_159 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_159"}
        Me.cboAutoTest_Power_Min_159 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_159"}
        Me.chkAutoTest_Power_140 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_140"}
        Me.chkAutoTest_Power_141 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_141"}
        Me.chkAutoTest_Power_142 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_142"}
        Me.chkAutoTest_Power_143 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_143"}
        Me.chkAutoTest_Power_144 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_144"}
        Me.chkAutoTest_Power_145 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_145"}
        Me.chkAutoTest_Power_146 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_146"}
        Me.chkAutoTest_Power_147 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_147"}
        Me.chkAutoTest_Power_148 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_148"}
        Me.chkAutoTest_Power_149 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_149"}
        Me.chkAutoTest_Power_150 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_150"}
        Me.chkAutoTest_Power_151 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_151"}
        Me.chkAutoTest_Power_152 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_152"}
        Me.chkAutoTest_Power_153 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_153"}
        Me.chkAutoTest_Power_154 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_154"}
        Me.chkAutoTest_Power_155 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_155"}
        Me.chkAutoTest_Power_156 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_156"}
        Me.chkAutoTest_Power_157 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_157"}
        Me.chkAutoTest_Power_158 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_158"}
        Me.chkAutoTest_Power_159 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_159"}
        Me.cboAutoTest_Power_Max_130 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_130"}
        Me.cboAutoTest_Power_Max_120 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_120"}
        Me.cboAutoTest_Power_Min_120 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_120"}
        Me.cboAutoTest_Power_Max_121 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_121"}
        Me.cboAutoTest_Power_Min_121 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_121"}
        Me.cboAutoTest_Power_Max_122 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_122"}
        Me.cboAutoTest_Power_Min_122 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_122"}
        Me.cboAutoTest_Power_Max_123 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_123"}
        Me.cboAutoTest_Power_Min_123 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_123"}
        Me.cboAutoTest_Power_Max_124 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_124"}
        Me.cboAutoTest_Power_Min_124 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_124"}
        Me.cboAutoTest_Power_Max_125 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_125"}
        Me.cboAutoTest_Power_Min_125 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_125"}
        Me.cboAutoTest_Power_Max_126 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_126"}
        Me.cboAutoTest_Power_Min_126 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_126"}
        Me.cboAutoTest_Power_Max_127 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_127"}
        Me.cboAutoTest_Power_Min_127 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_127"}
        Me.cboAutoTest_Power_Max_128 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_128"}
        Me.cboAutoTest_Power_Min_128 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_128"}
        Me.cboAutoTest_Power_Max_129 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_129"}
        Me.cboAutoTest_Power_Min_129 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_129"}
        Me.cboAutoTest_Power_Min_130 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_130"}
        Me.cboAutoTest_Power_Max_131 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_131"}
        Me.cboAutoTest_Power_Min_131 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_131"}
        Me.cboAutoTest_Power_Max_132 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_132"}
        Me.cboAutoTest_Power_Min_132 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_132"}
        Me.cboAutoTest_Power_Max_133 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_133"}
        Me.cboAutoTest_Power_Min_133 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_133"}
        Me.cboAutoTest_Power_Max_134 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_134"}
        Me.cboAutoTest_Power_Min_134 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_134"}
        Me.cboAutoTest_Power_Max_135 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_135"}
        Me.cboAutoTest_Power_Min_135 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_135"}
        Me.cboAutoTest_Power_Max_136 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_136"}
        Me.cboAutoTest_Power_Min_136 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_136"}
        Me.cboAutoTest_Power_Max_137 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_137"}
        Me.cboAutoTest_Power_Min_137 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_137"}
        Me.cboAutoTest_Power_Max_138 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_138"}
        Me.cboAutoTest_Power_Min_138 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_138"}
        Me.cboAutoTest_Power_Max_139 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_139"}
        Me.cboAutoTest_Power_Min_139 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_139"}
        Me.chkAutoTest_Power_120 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_120"}
        Me.chkAutoTest_Power_121 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_121"}
        Me.chkAutoTest_Power_122 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_122"}
        Me.chkAutoTest_Power_123 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_123"}
        Me.chkAutoTest_Power_124 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_124"}
        Me.chkAutoTest_Power_125 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_125"}
        Me.chkAutoTest_Power_126 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_126"}
        Me.chkAutoTest_Power_127 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_127"}
        Me.chkAutoTest_Power_128 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_128"}
        Me.chkAutoTest_Power_129 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_129"}
        Me.chkAutoTest_Power_130 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_130"}
        Me.chkAutoTest_Power_131 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_131"}
        Me.chkAutoTest_Power_132 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_132"}
        Me.chkAutoTest_Power_133 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_133"}
        Me.chkAutoTest_Power_134 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_134"}
        Me.chkAutoTest_Power_135 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_135"}
        Me.chkAutoTest_Power_136 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_136"}
        Me.chkAutoTest_Power_137 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_137"}
        Me.chkAutoTest_Power_138 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_138"}
        Me.chkAutoTest_Power_139 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_139"}
        Me.chkAutoTest_Power_160 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_160"}
        Me.cboAutoTest_Power_Max_160 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_160"}
        Me.cboAutoTest_Power_Min_160 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_160"}
        Me.chkAutoTest_Power_161 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_161"}
        Me.cboAutoTest_Power_Max_161 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_161"}
        Me.cboAutoTest_Power_Min_161 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_161"}
        Me.chkAutoTest_Power_162 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_162"}
        Me.cboAutoTest_Power_Max_162 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_162"}
        Me.cboAutoTest_Power_Min_162 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_162"}
        Me.chkAutoTest_Power_163 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_163"}
        Me.cboAutoTest_Power_Max_163 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_163"}
        Me.cboAutoTest_Power_Min_163 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_163"}
        Me.chkAutoTest_Power_164 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_164"}
        Me.cboAutoTest_Power_Max_164 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_164"}
        Me.cboAutoTest_Power_Min_164 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_164"}
        Me.chkAutoTest_Power_165 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_165"}
        Me.cboAutoTest_Power_Max_165 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_165"}
        Me.cboAutoTest_Power_Min_165 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_165"}
        Me.chkAutoTest_Power_166 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_166"}
        Me.cboAutoTest_Power_Max_166 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_166"}
        Me.cboAutoTest_Power_Min_166 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_166"}
        Me.chkAutoTest_Power_167 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_167"}
        Me.cboAutoTest_Power_Max_167 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_167"}
        Me.cboAutoTest_Power_Min_167 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_167"}
        Me.chkAutoTest_Power_168 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_168"}
        Me.cboAutoTest_Power_Max_168 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_168"}
        Me.cboAutoTest_Power_Min_168 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_168"}
        Me.chkAutoTest_Power_169 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_169"}
        Me.cboAutoTest_Power_Max_169 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_169"}
        Me.cboAutoTest_Power_Min_169 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_169"}
        Me.chkAutoTest_Power_260 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_260"}
        Me.cboAutoTest_Power_Max_260 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_260"}
        Me.cboAutoTest_Power_Min_260 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_260"}
        Me.chkAutoTest_Power_261 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_261"}
        Me.cboAutoTest_Power_Max_261 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_261"}
        Me.cboAutoTest_Power_Min_261 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_261"}
        Me.chkAutoTest_Power_262 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_262"}
        Me.cboAutoTest_Power_Max_262 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_262"}
        Me.cboAutoTest_Power_Min_262 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_262"}
        Me.chkAutoTest_Power_263 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_263"}
        Me.cboAutoTest_Power_Max_263 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_263"}
        Me.cboAutoTest_Power_Min_263 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_263"}
        Me.chkAutoTest_Power_264 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_264"}
        Me.cboAutoTest_Power_Max_264 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_264"}
        Me.cboAutoTest_Power_Min_264 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_264"}
        Me.chkAutoTest_Power_265 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_265"}
        Me.cboAutoTest_Power_Max_265 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_265"}
        Me.cboAutoTest_Power_Min_265 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_265"}
        Me.chkAutoTest_Power_266 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_266"}
        Me.cboAutoTest_Power_Max_266 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_266"}
        Me.cboAutoTest_Power_Min_266 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_266"}
        Me.chkAutoTest_Power_267 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_267"}
        Me.cboAutoTest_Power_Max_267 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_267"}
        Me.cboAutoTest_Power_Min_267 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_267"}
        Me.chkAutoTest_Power_268 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_268"}
        Me.cboAutoTest_Power_Max_268 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_268"}
        Me.cboAutoTest_Power_Min_268 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_268"}
        Me.chkAutoTest_Power_269 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_269"}
        Me.cboAutoTest_Power_Max_269 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_269"}
        Me.cboAutoTest_Power_Min_269 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_269"}
        Me.cboAutoTest_Power_Max_250 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_250"}
        Me.chkAutoTest_Power_240 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_240"}
        Me.cboAutoTest_Power_Max_240 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_240"}
        Me.cboAutoTest_Power_Min_240 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_240"}
        Me.chkAutoTest_Power_241 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_241"}
        Me.cboAutoTest_Power_Max_241 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_241"}
        Me.cboAutoTest_Power_Min_241 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_241"}
        Me.chkAutoTest_Power_242 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_242"}
        Me.cboAutoTest_Power_Max_242 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_242"}
        Me.cboAutoTest_Power_Min_242 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_242"}
        Me.chkAutoTest_Power_243 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_243"}
        Me.cboAutoTest_Power_Max_243 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_243"}
        Me.cboAutoTest_Power_Min_243 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_243"}
        Me.chkAutoTest_Power_244 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_244"}
        Me.cboAutoTest_Power_Max_244 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_244"}
        Me.cboAutoTest_Power_Min_244 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_244"}
        Me.chkAutoTest_Power_245 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_245"}
        Me.cboAutoTest_Power_Max_245 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_245"}
        Me.cboAutoTest_Power_Min_245 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_245"}
        Me.chkAutoTest_Power_246 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_246"}
        Me.cboAutoTest_Power_Max_246 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_246"}
        Me.cboAutoTest_Power_Min_246 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_246"}
        Me.chkAutoTest_Power_247 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_247"}
        Me.cboAutoTest_Power_Max_247 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_247"}
        Me.cboAutoTest_Power_Min_247 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_247"}
        Me.chkAutoTest_Power_248 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_248"}
        Me.cboAutoTest_Power_Max_248 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_248"}
        Me.cboAutoTest_Power_Min_248 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_248"}
        Me.chkAutoTest_Power_249 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_249"}
        Me.cboAutoTest_Power_Max_249 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_249"}
        Me.cboAutoTest_Power_Min_249 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_249"}
        Me.chkAutoTest_Power_250 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_250"}
        Me.cboAutoTest_Power_Min_250 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_250"}
        Me.chkAutoTest_Power_251 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_251"}
        Me.cboAutoTest_Power_Max_251 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_251"}
        Me.cboAutoTest_Power_Min_251 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_251"}
        Me.chkAutoTest_Power_252 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_252"}
        Me.cboAutoTest_Power_Max_252 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_252"}
        Me.cboAutoTest_Power_Min_252 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_252"}
        Me.chkAutoTest_Power_253 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_253"}
        Me.cboAutoTest_Power_Max_253 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_253"}
        Me.cboAutoTest_Power_Min_253 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_253"}
        Me.chkAutoTest_Power_254 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_254"}
        Me.cboAutoTest_Power_Max_254 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_254"}
        Me.cboAutoTest_Power_Min_254 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_254"}
        Me.chkAutoTest_Power_255 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_255"}
        Me.cboAutoTest_Power_Max_255 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_255"}
        Me.cboAutoTest_Power_Min_255 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_255"}
        Me.chkAutoTest_Power_256 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_256"}
        Me.cboAutoTest_Power_Max_256 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_256"}
        Me.cboAutoTest_Power_Min_256 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_256"}
        Me.chkAutoTest_Power_257 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_257"}
        Me.cboAutoTest_Power_Max_257 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_257"}
        Me.cboAutoTest_Power_Min_257 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_257"}
        Me.chkAutoTest_Power_258 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_258"}
        Me.cboAutoTest_Power_Max_258 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_258"}
        Me.cboAutoTest_Power_Min_258 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_258"}
        Me.chkAutoTest_Power_259 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_259"}
        Me.cboAutoTest_Power_Max_259 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_259"}
        Me.cboAutoTest_Power_Min_259 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_259"}
        Me.cboAutoTest_Power_Max_230 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_230"}
        Me.chkAutoTest_Power_220 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_220"}
        Me.cboAutoTest_Power_Max_220 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_220"}
        Me.cboAutoTest_Power_Min_220 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_220"}
        Me.chkAutoTest_Power_221 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_221"}
        Me.cboAutoTest_Power_Max_221 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_221"}
        Me.cboAutoTest_Power_Min_221 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_221"}
        Me.chkAutoTest_Power_222 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_222"}
        Me.cboAutoTest_Power_Max_222 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_222"}
        Me.cboAutoTest_Power_Min_222 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_222"}
        Me.chkAutoTest_Power_223 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_223"}
        Me.cboAutoTest_Power_Max_223 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_223"}
        Me.cboAutoTest_Power_Min_223 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_223"}
        Me.chkAutoTest_Power_224 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_224"}
        Me.cboAutoTest_Power_Max_224 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_224"}
        Me.cboAutoTest_Power_Min_224 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_224"}
        Me.chkAutoTest_Power_225 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_225"}
        Me.cboAutoTest_Power_Max_225 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_225"}
        Me.cboAutoTest_Power_Min_225 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_225"}
        Me.chkAutoTest_Power_226 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_226"}
        Me.cboAutoTest_Power_Max_226 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_226"}
        Me.cboAutoTest_Power_Min_226 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_226"}
        Me.chkAutoTest_Power_227 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_227"}
        Me.cboAutoTest_Power_Max_227 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_227"}
        Me.cboAutoTest_Power_Min_227 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_227"}
        Me.chkAutoTest_Power_228 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_228"}
        Me.cboAutoTest_Power_Max_228 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_228"}
        Me.cboAutoTest_Power_Min_228 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_228"}
        Me.chkAutoTest_Power_229 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_229"}
        Me.cboAutoTest_Power_Max_229 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_229"}
        Me.cboAutoTest_Power_Min_229 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_229"}
        Me.chkAutoTest_Power_230 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_230"}
        Me.cboAutoTest_Power_Min_230 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_230"}
        Me.chkAutoTest_Power_231 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_231"}
        Me.cboAutoTest_Power_Max_231 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_231"}
        Me.cboAutoTest_Power_Min_231 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_231"}
        Me.chkAutoTest_Power_232 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_232"}
        Me.cboAutoTest_Power_Max_232 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_232"}
        Me.cboAutoTest_Power_Min_232 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_232"}
        Me.chkAutoTest_Power_233 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_233"}
        Me.cboAutoTest_Power_Max_233 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_233"}
        Me.cboAutoTest_Power_Min_233 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_233"}
        Me.chkAutoTest_Power_234 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_234"}
        Me.cboAutoTest_Power_Max_234 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_234"}
        Me.cboAutoTest_Power_Min_234 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_234"}
        Me.chkAutoTest_Power_235 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_235"}
        Me.cboAutoTest_Power_Max_235 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_235"}
        Me.cboAutoTest_Power_Min_235 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_235"}
        Me.chkAutoTest_Power_236 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_236"}
        Me.cboAutoTest_Power_Max_236 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_236"}
        Me.cboAutoTest_Power_Min_236 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_236"}
        Me.chkAutoTest_Power_237 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_237"}
        Me.cboAutoTest_Power_Max_237 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_237"}
        Me.cboAutoTest_Power_Min_237 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_237"}
        Me.chkAutoTest_Power_238 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_238"}
        Me.cboAutoTest_Power_Max_238 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_238"}
        Me.cboAutoTest_Power_Min_238 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_238"}
        Me.chkAutoTest_Power_239 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_239"}
        Me.cboAutoTest_Power_Max_239 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_239"}
        Me.cboAutoTest_Power_Min_239 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_239"}
        Me.cboAutoTest_Power_Max_210 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_210"}
        Me.chkAutoTest_Power_200 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_200"}
        Me.cboAutoTest_Power_Max_200 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_200"}
        Me.cboAutoTest_Power_Min_200 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_200"}
        Me.chkAutoTest_Power_201 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_201"}
        Me.cboAutoTest_Power_Max_201 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_201"}
        Me.cboAutoTest_Power_Min_201 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_201"}
        Me.chkAutoTest_Power_202 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_202"}
        Me.cboAutoTest_Power_Max_202 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_202"}
        Me.cboAutoTest_Power_Min_202 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_202"}
        Me.chkAutoTest_Power_203 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_203"}
        Me.cboAutoTest_Power_Max_203 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_203"}
        Me.cboAutoTest_Power_Min_203 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_203"}
        Me.chkAutoTest_Power_204 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_204"}
        Me.cboAutoTest_Power_Max_204 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_204"}
        Me.cboAutoTest_Power_Min_204 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_204"}
        Me.chkAutoTest_Power_205 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_205"}
        Me.cboAutoTest_Power_Max_205 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_205"}
        Me.cboAutoTest_Power_Min_205 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_205"}
        Me.chkAutoTest_Power_206 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_206"}
        Me.cboAutoTest_Power_Max_206 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_206"}
        Me.cboAutoTest_Power_Min_206 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_206"}
        Me.chkAutoTest_Power_207 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_207"}
        Me.cboAutoTest_Power_Max_207 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_207"}
        Me.cboAutoTest_Power_Min_207 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_207"}
        Me.chkAutoTest_Power_208 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_208"}
        Me.cboAutoTest_Power_Max_208 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_208"}
        Me.cboAutoTest_Power_Min_208 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_208"}
        Me.chkAutoTest_Power_209 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_209"}
        Me.cboAutoTest_Power_Max_209 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_209"}
        Me.cboAutoTest_Power_Min_209 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_209"}
        Me.chkAutoTest_Power_210 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_210"}
        Me.cboAutoTest_Power_Min_210 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_210"}
        Me.chkAutoTest_Power_211 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_211"}
        Me.cboAutoTest_Power_Max_211 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_211"}
        Me.cboAutoTest_Power_Min_211 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_211"}
        Me.chkAutoTest_Power_212 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_212"}
        Me.cboAutoTest_Power_Max_212 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_212"}
        Me.cboAutoTest_Power_Min_212 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_212"}
        Me.chkAutoTest_Power_213 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_213"}
        Me.cboAutoTest_Power_Max_213 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_213"}
        Me.cboAutoTest_Power_Min_213 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_213"}
        Me.chkAutoTest_Power_214 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_214"}
        Me.cboAutoTest_Power_Max_214 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_214"}
        Me.cboAutoTest_Power_Min_214 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_214"}
        Me.chkAutoTest_Power_215 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_215"}
        Me.cboAutoTest_Power_Max_215 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_215"}
        Me.cboAutoTest_Power_Min_215 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_215"}
        Me.chkAutoTest_Power_216 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_216"}
        Me.cboAutoTest_Power_Max_216 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_216"}
        Me.cboAutoTest_Power_Min_216 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_216"}
        Me.chkAutoTest_Power_217 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_217"}
        Me.cboAutoTest_Power_Max_217 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_217"}
        Me.cboAutoTest_Power_Min_217 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_217"}
        Me.chkAutoTest_Power_218 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_218"}
        Me.cboAutoTest_Power_Max_218 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_218"}
        Me.cboAutoTest_Power_Min_218 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_218"}
        Me.chkAutoTest_Power_219 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Power_219"}
        Me.cboAutoTest_Power_Max_219 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Max_219"}
        Me.cboAutoTest_Power_Min_219 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Power_Min_219"}
        Me.lblAutoTest_0 = New System.Windows.Forms.Label() With {.Name = "lblAutoTest_0"}
        Me.chkAutoTest_Sql_Fre_60 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_60"}
        Me.chkAutoTest_Sql_Fre_19 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_19"}
        Me.chkAutoTest_Sql_Fre_61 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_61"}
        Me.chkAutoTest_Sql_Fre_18 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_18"}
        Me.chkAutoTest_Sql_Fre_62 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_62"}
        Me.chkAutoTest_Sql_Fre_17 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_17"}
        Me.chkAutoTest_Sql_Fre_63 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_63"}
        Me.chkAutoTest_Sql_Fre_16 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_16"}
        Me.chkAutoTest_Sql_Fre_64 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_64"}
        Me.chkAutoTest_Sql_Fre_15 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_15"}
        Me.chkAutoTest_Sql_Fre_65 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_65"}
        Me.chkAutoTest_Sql_Fre_14 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_14"}
        Me.chkAutoTest_Sql_Fre_66 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_66"}
        Me.chkAutoTest_Sql_Fre_13 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_13"}
        Me.chkAutoTest_Sql_Fre_67 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_67"}
        Me.chkAutoTest_Sql_Fre_12 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_12"}
        Me.chkAutoTest_Sql_Fre_68 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_68"}
        Me.chkAutoTest_Sql_Fre_11 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_11"}
        Me.chkAutoTest_Sql_Fre_69 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_69"}
        Me.chkAutoTest_Sql_Fre_10 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_10"}
        Me.chkAutoTest_Sql_Fre_40 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_40"}
        Me.chkAutoTest_Sql_Fre_9 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_9"}
        Me.chkAutoTest_Sql_Fre_41 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_41"}
        Me.chkAutoTest_Sql_Fre_8 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_8"}
        Me.chkAutoTest_Sql_Fre_42 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_42"}
        Me.chkAutoTest_Sql_Fre_7 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_7"}
        Me.chkAutoTest_Sql_Fre_43 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_43"}
        Me.chkAutoTest_Sql_Fre_6 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_6"}
        Me.chkAutoTest_Sql_Fre_44 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_44"}
        Me.chkAutoTest_Sql_Fre_5 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_5"}
        Me.chkAutoTest_Sql_Fre_45 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_45"}
        Me.chkAutoTest_Sql_Fre_4 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_4"}
        Me.chkAutoTest_Sql_Fre_46 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_46"}
        Me.chkAutoTest_Sql_Fre_3 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_3"}
        Me.chkAutoTest_Sql_Fre_47 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_47"}
        Me.chkAutoTest_Sql_Fre_2 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_2"}
        Me.chkAutoTest_Sql_Fre_48 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_48"}
        Me.chkAutoTest_Sql_Fre_1 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_1"}
        Me.chkAutoTest_Sql_Fre_49 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_49"}
        Me.chkAutoTest_Sql_Fre_0 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_0"}
        Me.chkAutoTest_Sql_Fre_50 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_50"}
        Me.chkAutoTest_Sql_Fre_39 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_39"}
        Me.chkAutoTest_Sql_Fre_51 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_51"}
        Me.chkAutoTest_Sql_Fre_38 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_38"}
        Me.chkAutoTest_Sql_Fre_52 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_52"}
        Me.chkAutoTest_Sql_Fre_37 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_37"}
        Me.chkAutoTest_Sql_Fre_53 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_53"}
        Me.chkAutoTest_Sql_Fre_36 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_36"}
        Me.chkAutoTest_Sql_Fre_54 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_54"}
        Me.chkAutoTest_Sql_Fre_35 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_35"}
        Me.chkAutoTest_Sql_Fre_55 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_55"}
        Me.chkAutoTest_Sql_Fre_34 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_34"}
        Me.chkAutoTest_Sql_Fre_56 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_56"}
        Me.chkAutoTest_Sql_Fre_33 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_33"}
        Me.chkAutoTest_Sql_Fre_57 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_57"}
        Me.chkAutoTest_Sql_Fre_32 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_32"}
        Me.chkAutoTest_Sql_Fre_58 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_58"}
        Me.chkAutoTest_Sql_Fre_31 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_31"}
        Me.chkAutoTest_Sql_Fre_59 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_59"}
        Me.chkAutoTest_Sql_Fre_30 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_30"}
        Me.chkAutoTest_Sql_Fre_20 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_20"}
        Me.chkAutoTest_Sql_Fre_29 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_29"}
        Me.chkAutoTest_Sql_Fre_21 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_21"}
        Me.chkAutoTest_Sql_Fre_28 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_28"}
        Me.chkAutoTest_Sql_Fre_22 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_22"}
        Me.chkAutoTest_Sql_Fre_27 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_27"}
        Me.chkAutoTest_Sql_Fre_23 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_23"}
        Me.chkAutoTest_Sql_Fre_26 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_26"}
        Me.chkAutoTest_Sql_Fre_24 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_24"}
        Me.chkAutoTest_Sql_Fre_25 = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoTest_Sql_Fre_25"}
        Me.cboAutoTest_Sql_Wide_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Sql_Wide_2"}
        Me.cboAutoTest_Sql_Wide_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Sql_Wide_1"}
        Me.cboAutoTest_Sql_Wide_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Sql_Wide_0"}
        Me.cboAutoTest_Sql_Narrow_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Sql_Narrow_2"}
        Me.cboAutoTest_Sql_Narrow_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Sql_Narrow_1"}
        Me.cboAutoTest_Sql_Narrow_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAutoTest_Sql_Narrow_0"}
        Me.btnAutoTest_2 = New System.Windows.Forms.Button() With {.Name = "btnAutoTest_2"}
        Me.btnAutoTest_1 = New System.Windows.Forms.Button() With {.Name = "btnAutoTest_1"}
        Me.btnAutoTest_3 = New System.Windows.Forms.Button() With {.Name = "btnAutoTest_3"}
        Me.btnAutoTest_4 = New System.Windows.Forms.Button() With {.Name = "btnAutoTest_4"}
        Me.btnAutoTest_5 = New System.Windows.Forms.Button() With {.Name = "btnAutoTest_5"}
        Me.tmrAutoTest_0 = New System.Windows.Forms.Timer(Me.components) With {.Interval = 200, .Tag = "0"}
        Me.btnAutoTest_6 = New System.Windows.Forms.Button() With {.Name = "btnAutoTest_6"}
        Me.lblAutoTest_1 = New System.Windows.Forms.Label() With {.Name = "lblAutoTest_1"}
        Me.tmrAutoTest_1 = New System.Windows.Forms.Timer(Me.components) With {.Interval = 200, .Tag = "1"}
        Me.SuspendLayout()
        Me.tcAutoTest_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcAutoTest_0.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.tpAutoTest_0, Me.tpAutoTest_1, Me.tpAutoTest_2})
        Me.tcAutoTest_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcAutoTest_1.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.tpLowPower, Me.tpMidPower, Me.tpHighPower})
        Me.tpAutoTest_1.Controls.Add(Me.tcAutoTest_1)
        For Each tp As System.Windows.Forms.TabPage In New System.Windows.Forms.TabPage() {Me.tpAutoTest_0, Me.tpAutoTest_1, Me.tpAutoTest_2, Me.tpLowPower, Me.tpMidPower, Me.tpHighPower}
            tp.Text = tp.Name
            tp.AutoScroll = True
        Next
        iTop = AutoTestLayOutGrid(Me.tpAutoTest_0, New System.Windows.Forms.Control() {Me.chkAutoTest_0, Me.chkAutoTest_1, Me.chkAutoTest_2, Me.chkAutoTest_3, Me.chkAutoTest_4, Me.chkAutoTest_5, Me.chkAutoTest_6, Me.btnAutoTest_0, Me.btnAutoTest_1, Me.btnAutoTest_2, Me.btnAutoTest_3, Me.btnAutoTest_4, Me.btnAutoTest_5, Me.btnAutoTest_6, Me.txtAutoTest_0, Me.lblAutoTest_0, Me.lblAutoTest_1})
        Me.lstAutoTest_0.SetBounds(8, iTop, 1000, 200)
        Me.dgvAutoTest_0.SetBounds(8, iTop + 208, 1200, 180)
        Me.tpAutoTest_0.Controls.Add(Me.lstAutoTest_0)
        Me.tpAutoTest_0.Controls.Add(Me.dgvAutoTest_0)
        ' Each band page: its two set-all boxes (270 + band), then item box, minimum and maximum.
        AutoTestLayOutGrid(Me.tcAutoTest_1.TabPages(0), New System.Windows.Forms.Control() {Me.cboAutoTest_Power_Min_270, Me.cboAutoTest_Power_Max_270, Me.chkAutoTest_Power_0, Me.cboAutoTest_Power_Min_0, Me.cboAutoTest_Power_Max_0, Me.chkAutoTest_Power_1, Me.cboAutoTest_Power_Min_1, Me.cboAutoTest_Power_Max_1, Me.chkAutoTest_Power_2, Me.cboAutoTest_Power_Min_2, Me.cboAutoTest_Power_Max_2, Me.chkAutoTest_Power_3, Me.cboAutoTest_Power_Min_3, Me.cboAutoTest_Power_Max_3, Me.chkAutoTest_Power_4, Me.cboAutoTest_Power_Min_4, Me.cboAutoTest_Power_Max_4, Me.chkAutoTest_Power_5, Me.cboAutoTest_Power_Min_5, Me.cboAutoTest_Power_Max_5, Me.chkAutoTest_Power_6, Me.cboAutoTest_Power_Min_6, Me.cboAutoTest_Power_Max_6, Me.chkAutoTest_Power_7, Me.cboAutoTest_Power_Min_7, Me.cboAutoTest_Power_Max_7, Me.chkAutoTest_Power_8, Me.cboAutoTest_Power_Min_8, Me.cboAutoTest_Power_Max_8, Me.chkAutoTest_Power_9, Me.cboAutoTest_Power_Min_9, Me.cboAutoTest_Power_Max_9, Me.chkAutoTest_Power_10, Me.cboAutoTest_Power_Min_10, Me.cboAutoTest_Power_Max_10, Me.chkAutoTest_Power_11, Me.cboAutoTest_Power_Min_11, Me.cboAutoTest_Power_Max_11, Me.chkAutoTest_Power_12, Me.cboAutoTest_Power_Min_12, Me.cboAutoTest_Power_Max_12, Me.chkAutoTest_Power_13, Me.cboAutoTest_Power_Min_13, Me.cboAutoTest_Power_Max_13, Me.chkAutoTest_Power_14, Me.cboAutoTest_Power_Min_14, Me.cboAutoTest_Power_Max_14, Me.chkAutoTest_Power_15, Me.cboAutoTest_Power_Min_15, Me.cboAutoTest_Power_Max_15, Me.chkAutoTest_Power_16, Me.cboAutoTest_Power_Min_16, Me.cboAutoTest_Power_Max_16, Me.chkAutoTest_Power_17, Me.cboAutoTest_Power_Min_17, Me.cboAutoTest_Power_Max_17, Me.chkAutoTest_Power_18, Me.cboAutoTest_Power_Min_18, Me.cboAutoTest_Power_Max_18, Me.chkAutoTest_Power_19, Me.cboAutoTest_Power_Min_19, Me.cboAutoTest_Power_Max_19, Me.chkAutoTest_Power_20, Me.cboAutoTest_Power_Min_20, Me.cboAutoTest_Power_Max_20, Me.chkAutoTest_Power_21, Me.cboAutoTest_Power_Min_21, Me.cboAutoTest_Power_Max_21, Me.chkAutoTest_Power_22, Me.cboAutoTest_Power_Min_22, Me.cboAutoTest_Power_Max_22, Me.chkAutoTest_Power_23, Me.cboAutoTest_Power_Min_23, Me.cboAutoTest_Power_Max_23, Me.chkAutoTest_Power_24, Me.cboAutoTest_Power_Min_24, Me.cboAutoTest_Power_Max_24, Me.chkAutoTest_Power_25, Me.cboAutoTest_Power_Min_25, Me.cboAutoTest_Power_Max_25, Me.chkAutoTest_Power_26, Me.cboAutoTest_Power_Min_26, Me.cboAutoTest_Power_Max_26, Me.chkAutoTest_Power_27, Me.cboAutoTest_Power_Min_27, Me.cboAutoTest_Power_Max_27, Me.chkAutoTest_Power_28, Me.cboAutoTest_Power_Min_28, Me.cboAutoTest_Power_Max_28, Me.chkAutoTest_Power_29, Me.cboAutoTest_Power_Min_29, Me.cboAutoTest_Power_Max_29, Me.chkAutoTest_Power_30, Me.cboAutoTest_Power_Min_30, Me.cboAutoTest_Power_Max_30, Me.chkAutoTest_Power_31, Me.cboAutoTest_Power_Min_31, Me.cboAutoTest_Power_Max_31, Me.chkAutoTest_Power_32, Me.cboAutoTest_Power_Min_32, Me.cboAutoTest_Power_Max_32, Me.chkAutoTest_Power_33, Me.cboAutoTest_Power_Min_33, Me.cboAutoTest_Power_Max_33, Me.chkAutoTest_Power_34, Me.cboAutoTest_Power_Min_34, Me.cboAutoTest_Power_Max_34, Me.chkAutoTest_Power_35, Me.cboAutoTest_Power_Min_35, Me.cboAutoTest_Power_Max_35, Me.chkAutoTest_Power_36, Me.cboAutoTest_Power_Min_36, Me.cboAutoTest_Power_Max_36, Me.chkAutoTest_Power_37, Me.cboAutoTest_Power_Min_37, Me.cboAutoTest_Power_Max_37, Me.chkAutoTest_Power_38, Me.cboAutoTest_Power_Min_38, Me.cboAutoTest_Power_Max_38, Me.chkAutoTest_Power_39, Me.cboAutoTest_Power_Min_39, Me.cboAutoTest_Power_Max_39, Me.chkAutoTest_Power_40, Me.cboAutoTest_Power_Min_40, Me.cboAutoTest_Power_Max_40, Me.chkAutoTest_Power_41, Me.cboAutoTest_Power_Min_41, Me.cboAutoTest_Power_Max_41, Me.chkAutoTest_Power_42, Me.cboAutoTest_Power_Min_42, Me.cboAutoTest_Power_Max_42, Me.chkAutoTest_Power_43, Me.cboAutoTest_Power_Min_43, Me.cboAutoTest_Power_Max_43, Me.chkAutoTest_Power_44, Me.cboAutoTest_Power_Min_44, Me.cboAutoTest_Power_Max_44, Me.chkAutoTest_Power_45, Me.cboAutoTest_Power_Min_45, Me.cboAutoTest_Power_Max_45, Me.chkAutoTest_Power_46, Me.cboAutoTest_Power_Min_46, Me.cboAutoTest_Power_Max_46, Me.chkAutoTest_Power_47, Me.cboAutoTest_Power_Min_47, Me.cboAutoTest_Power_Max_47, Me.chkAutoTest_Power_48, Me.cboAutoTest_Power_Min_48, Me.cboAutoTest_Power_Max_48, Me.chkAutoTest_Power_49, Me.cboAutoTest_Power_Min_49, Me.cboAutoTest_Power_Max_49, Me.chkAutoTest_Power_50, Me.cboAutoTest_Power_Min_50, Me.cboAutoTest_Power_Max_50, Me.chkAutoTest_Power_51, Me.cboAutoTest_Power_Min_51, Me.cboAutoTest_Power_Max_51, Me.chkAutoTest_Power_52, Me.cboAutoTest_Power_Min_52, Me.cboAutoTest_Power_Max_52, Me.chkAutoTest_Power_53, Me.cboAutoTest_Power_Min_53, Me.cboAutoTest_Power_Max_53, Me.chkAutoTest_Power_54, Me.cboAutoTest_Power_Min_54, Me.cboAutoTest_Power_Max_54, Me.chkAutoTest_Power_55, Me.cboAutoTest_Power_Min_55, Me.cboAutoTest_Power_Max_55, Me.chkAutoTest_Power_56, Me.cboAutoTest_Power_Min_56, Me.cboAutoTest_Power_Max_56, Me.chkAutoTest_Power_57, Me.cboAutoTest_Power_Min_57, Me.cboAutoTest_Power_Max_57, Me.chkAutoTest_Power_58, Me.cboAutoTest_Power_Min_58, Me.cboAutoTest_Power_Max_58, Me.chkAutoTest_Power_59, Me.cboAutoTest_Power_Min_59, Me.cboAutoTest_Power_Max_59, Me.chkAutoTest_Power_60, Me.cboAutoTest_Power_Min_60, Me.cboAutoTest_Power_Max_60, Me.chkAutoTest_Power_61, Me.cboAutoTest_Power_Min_61, Me.cboAutoTest_Power_Max_61, Me.chkAutoTest_Power_62, Me.cboAutoTest_Power_Min_62, Me.cboAutoTest_Power_Max_62, Me.chkAutoTest_Power_63, Me.cboAutoTest_Power_Min_63, Me.cboAutoTest_Power_Max_63, Me.chkAutoTest_Power_64, Me.cboAutoTest_Power_Min_64, Me.cboAutoTest_Power_Max_64, Me.chkAutoTest_Power_65, Me.cboAutoTest_Power_Min_65, Me.cboAutoTest_Power_Max_65, Me.chkAutoTest_Power_66, Me.cboAutoTest_Power_Min_66, Me.cboAutoTest_Power_Max_66, Me.chkAutoTest_Power_67, Me.cboAutoTest_Power_Min_67, Me.cboAutoTest_Power_Max_67, Me.chkAutoTest_Power_68, Me.cboAutoTest_Power_Min_68, Me.cboAutoTest_Power_Max_68, Me.chkAutoTest_Power_69, Me.cboAutoTest_Power_Min_69, Me.cboAutoTest_Power_Max_69})
        AutoTestLayOutGrid(Me.tcAutoTest_1.TabPages(1), New System.Windows.Forms.Control() {Me.cboAutoTest_Power_Min_271, Me.cboAutoTest_Power_Max_271, Me.chkAutoTest_Power_100, Me.cboAutoTest_Power_Min_100, Me.cboAutoTest_Power_Max_100, Me.chkAutoTest_Power_101, Me.cboAutoTest_Power_Min_101, Me.cboAutoTest_Power_Max_101, Me.chkAutoTest_Power_102, Me.cboAutoTest_Power_Min_102, Me.cboAutoTest_Power_Max_102, Me.chkAutoTest_Power_103, Me.cboAutoTest_Power_Min_103, Me.cboAutoTest_Power_Max_103, Me.chkAutoTest_Power_104, Me.cboAutoTest_Power_Min_104, Me.cboAutoTest_Power_Max_104, Me.chkAutoTest_Power_105, Me.cboAutoTest_Power_Min_105, Me.cboAutoTest_Power_Max_105, Me.chkAutoTest_Power_106, Me.cboAutoTest_Power_Min_106, Me.cboAutoTest_Power_Max_106, Me.chkAutoTest_Power_107, Me.cboAutoTest_Power_Min_107, Me.cboAutoTest_Power_Max_107, Me.chkAutoTest_Power_108, Me.cboAutoTest_Power_Min_108, Me.cboAutoTest_Power_Max_108, Me.chkAutoTest_Power_109, Me.cboAutoTest_Power_Min_109, Me.cboAutoTest_Power_Max_109, Me.chkAutoTest_Power_110, Me.cboAutoTest_Power_Min_110, Me.cboAutoTest_Power_Max_110, Me.chkAutoTest_Power_111, Me.cboAutoTest_Power_Min_111, Me.cboAutoTest_Power_Max_111, Me.chkAutoTest_Power_112, Me.cboAutoTest_Power_Min_112, Me.cboAutoTest_Power_Max_112, Me.chkAutoTest_Power_113, Me.cboAutoTest_Power_Min_113, Me.cboAutoTest_Power_Max_113, Me.chkAutoTest_Power_114, Me.cboAutoTest_Power_Min_114, Me.cboAutoTest_Power_Max_114, Me.chkAutoTest_Power_115, Me.cboAutoTest_Power_Min_115, Me.cboAutoTest_Power_Max_115, Me.chkAutoTest_Power_116, Me.cboAutoTest_Power_Min_116, Me.cboAutoTest_Power_Max_116, Me.chkAutoTest_Power_117, Me.cboAutoTest_Power_Min_117, Me.cboAutoTest_Power_Max_117, Me.chkAutoTest_Power_118, Me.cboAutoTest_Power_Min_118, Me.cboAutoTest_Power_Max_118, Me.chkAutoTest_Power_119, Me.cboAutoTest_Power_Min_119, Me.cboAutoTest_Power_Max_119, Me.chkAutoTest_Power_120, Me.cboAutoTest_Power_Min_120, Me.cboAutoTest_Power_Max_120, Me.chkAutoTest_Power_121, Me.cboAutoTest_Power_Min_121, Me.cboAutoTest_Power_Max_121, Me.chkAutoTest_Power_122, Me.cboAutoTest_Power_Min_122, Me.cboAutoTest_Power_Max_122, Me.chkAutoTest_Power_123, Me.cboAutoTest_Power_Min_123, Me.cboAutoTest_Power_Max_123, Me.chkAutoTest_Power_124, Me.cboAutoTest_Power_Min_124, Me.cboAutoTest_Power_Max_124, Me.chkAutoTest_Power_125, Me.cboAutoTest_Power_Min_125, Me.cboAutoTest_Power_Max_125, Me.chkAutoTest_Power_126, Me.cboAutoTest_Power_Min_126, Me.cboAutoTest_Power_Max_126, Me.chkAutoTest_Power_127, Me.cboAutoTest_Power_Min_127, Me.cboAutoTest_Power_Max_127, Me.chkAutoTest_Power_128, Me.cboAutoTest_Power_Min_128, Me.cboAutoTest_Power_Max_128, Me.chkAutoTest_Power_129, Me.cboAutoTest_Power_Min_129, Me.cboAutoTest_Power_Max_129, Me.chkAutoTest_Power_130, Me.cboAutoTest_Power_Min_130, Me.cboAutoTest_Power_Max_130, Me.chkAutoTest_Power_131, Me.cboAutoTest_Power_Min_131, Me.cboAutoTest_Power_Max_131, Me.chkAutoTest_Power_132, Me.cboAutoTest_Power_Min_132, Me.cboAutoTest_Power_Max_132, Me.chkAutoTest_Power_133, Me.cboAutoTest_Power_Min_133, Me.cboAutoTest_Power_Max_133, Me.chkAutoTest_Power_134, Me.cboAutoTest_Power_Min_134, Me.cboAutoTest_Power_Max_134, Me.chkAutoTest_Power_135, Me.cboAutoTest_Power_Min_135, Me.cboAutoTest_Power_Max_135, Me.chkAutoTest_Power_136, Me.cboAutoTest_Power_Min_136, Me.cboAutoTest_Power_Max_136, Me.chkAutoTest_Power_137, Me.cboAutoTest_Power_Min_137, Me.cboAutoTest_Power_Max_137, Me.chkAutoTest_Power_138, Me.cboAutoTest_Power_Min_138, Me.cboAutoTest_Power_Max_138, Me.chkAutoTest_Power_139, Me.cboAutoTest_Power_Min_139, Me.cboAutoTest_Power_Max_139, Me.chkAutoTest_Power_140, Me.cboAutoTest_Power_Min_140, Me.cboAutoTest_Power_Max_140, Me.chkAutoTest_Power_141, Me.cboAutoTest_Power_Min_141, Me.cboAutoTest_Power_Max_141, Me.chkAutoTest_Power_142, Me.cboAutoTest_Power_Min_142, Me.cboAutoTest_Power_Max_142, Me.chkAutoTest_Power_143, Me.cboAutoTest_Power_Min_143, Me.cboAutoTest_Power_Max_143, Me.chkAutoTest_Power_144, Me.cboAutoTest_Power_Min_144, Me.cboAutoTest_Power_Max_144, Me.chkAutoTest_Power_145, Me.cboAutoTest_Power_Min_145, Me.cboAutoTest_Power_Max_145, Me.chkAutoTest_Power_146, Me.cboAutoTest_Power_Min_146, Me.cboAutoTest_Power_Max_146, Me.chkAutoTest_Power_147, Me.cboAutoTest_Power_Min_147, Me.cboAutoTest_Power_Max_147, Me.chkAutoTest_Power_148, Me.cboAutoTest_Power_Min_148, Me.cboAutoTest_Power_Max_148, Me.chkAutoTest_Power_149, Me.cboAutoTest_Power_Min_149, Me.cboAutoTest_Power_Max_149, Me.chkAutoTest_Power_150, Me.cboAutoTest_Power_Min_150, Me.cboAutoTest_Power_Max_150, Me.chkAutoTest_Power_151, Me.cboAutoTest_Power_Min_151, Me.cboAutoTest_Power_Max_151, Me.chkAutoTest_Power_152, Me.cboAutoTest_Power_Min_152, Me.cboAutoTest_Power_Max_152, Me.chkAutoTest_Power_153, Me.cboAutoTest_Power_Min_153, Me.cboAutoTest_Power_Max_153, Me.chkAutoTest_Power_154, Me.cboAutoTest_Power_Min_154, Me.cboAutoTest_Power_Max_154, Me.chkAutoTest_Power_155, Me.cboAutoTest_Power_Min_155, Me.cboAutoTest_Power_Max_155, Me.chkAutoTest_Power_156, Me.cboAutoTest_Power_Min_156, Me.cboAutoTest_Power_Max_156, Me.chkAutoTest_Power_157, Me.cboAutoTest_Power_Min_157, Me.cboAutoTest_Power_Max_157, Me.chkAutoTest_Power_158, Me.cboAutoTest_Power_Min_158, Me.cboAutoTest_Power_Max_158, Me.chkAutoTest_Power_159, Me.cboAutoTest_Power_Min_159, Me.cboAutoTest_Power_Max_159, Me.chkAutoTest_Power_160, Me.cboAutoTest_Power_Min_160, Me.cboAutoTest_Power_Max_160, Me.chkAutoTest_Power_161, Me.cboAutoTest_Power_Min_161, Me.cboAutoTest_Power_Max_161, Me.chkAutoTest_Power_162, Me.cboAutoTest_Power_Min_162, Me.cboAutoTest_Power_Max_162, Me.chkAutoTest_Power_163, Me.cboAutoTest_Power_Min_163, Me.cboAutoTest_Power_Max_163, Me.chkAutoTest_Power_164, Me.cboAutoTest_Power_Min_164, Me.cboAutoTest_Power_Max_164, Me.chkAutoTest_Power_165, Me.cboAutoTest_Power_Min_165, Me.cboAutoTest_Power_Max_165, Me.chkAutoTest_Power_166, Me.cboAutoTest_Power_Min_166, Me.cboAutoTest_Power_Max_166, Me.chkAutoTest_Power_167, Me.cboAutoTest_Power_Min_167, Me.cboAutoTest_Power_Max_167, Me.chkAutoTest_Power_168, Me.cboAutoTest_Power_Min_168, Me.cboAutoTest_Power_Max_168, Me.chkAutoTest_Power_169, Me.cboAutoTest_Power_Min_169, Me.cboAutoTest_Power_Max_169})
        AutoTestLayOutGrid(Me.tcAutoTest_1.TabPages(2), New System.Windows.Forms.Control() {Me.cboAutoTest_Power_Min_272, Me.cboAutoTest_Power_Max_272, Me.chkAutoTest_Power_200, Me.cboAutoTest_Power_Min_200, Me.cboAutoTest_Power_Max_200, Me.chkAutoTest_Power_201, Me.cboAutoTest_Power_Min_201, Me.cboAutoTest_Power_Max_201, Me.chkAutoTest_Power_202, Me.cboAutoTest_Power_Min_202, Me.cboAutoTest_Power_Max_202, Me.chkAutoTest_Power_203, Me.cboAutoTest_Power_Min_203, Me.cboAutoTest_Power_Max_203, Me.chkAutoTest_Power_204, Me.cboAutoTest_Power_Min_204, Me.cboAutoTest_Power_Max_204, Me.chkAutoTest_Power_205, Me.cboAutoTest_Power_Min_205, Me.cboAutoTest_Power_Max_205, Me.chkAutoTest_Power_206, Me.cboAutoTest_Power_Min_206, Me.cboAutoTest_Power_Max_206, Me.chkAutoTest_Power_207, Me.cboAutoTest_Power_Min_207, Me.cboAutoTest_Power_Max_207, Me.chkAutoTest_Power_208, Me.cboAutoTest_Power_Min_208, Me.cboAutoTest_Power_Max_208, Me.chkAutoTest_Power_209, Me.cboAutoTest_Power_Min_209, Me.cboAutoTest_Power_Max_209, Me.chkAutoTest_Power_210, Me.cboAutoTest_Power_Min_210, Me.cboAutoTest_Power_Max_210, Me.chkAutoTest_Power_211, Me.cboAutoTest_Power_Min_211, Me.cboAutoTest_Power_Max_211, Me.chkAutoTest_Power_212, Me.cboAutoTest_Power_Min_212, Me.cboAutoTest_Power_Max_212, Me.chkAutoTest_Power_213, Me.cboAutoTest_Power_Min_213, Me.cboAutoTest_Power_Max_213, Me.chkAutoTest_Power_214, Me.cboAutoTest_Power_Min_214, Me.cboAutoTest_Power_Max_214, Me.chkAutoTest_Power_215, Me.cboAutoTest_Power_Min_215, Me.cboAutoTest_Power_Max_215, Me.chkAutoTest_Power_216, Me.cboAutoTest_Power_Min_216, Me.cboAutoTest_Power_Max_216, Me.chkAutoTest_Power_217, Me.cboAutoTest_Power_Min_217, Me.cboAutoTest_Power_Max_217, Me.chkAutoTest_Power_218, Me.cboAutoTest_Power_Min_218, Me.cboAutoTest_Power_Max_218, Me.chkAutoTest_Power_219, Me.cboAutoTest_Power_Min_219, Me.cboAutoTest_Power_Max_219, Me.chkAutoTest_Power_220, Me.cboAutoTest_Power_Min_220, Me.cboAutoTest_Power_Max_220, Me.chkAutoTest_Power_221, Me.cboAutoTest_Power_Min_221, Me.cboAutoTest_Power_Max_221, Me.chkAutoTest_Power_222, Me.cboAutoTest_Power_Min_222, Me.cboAutoTest_Power_Max_222, Me.chkAutoTest_Power_223, Me.cboAutoTest_Power_Min_223, Me.cboAutoTest_Power_Max_223, Me.chkAutoTest_Power_224, Me.cboAutoTest_Power_Min_224, Me.cboAutoTest_Power_Max_224, Me.chkAutoTest_Power_225, Me.cboAutoTest_Power_Min_225, Me.cboAutoTest_Power_Max_225, Me.chkAutoTest_Power_226, Me.cboAutoTest_Power_Min_226, Me.cboAutoTest_Power_Max_226, Me.chkAutoTest_Power_227, Me.cboAutoTest_Power_Min_227, Me.cboAutoTest_Power_Max_227, Me.chkAutoTest_Power_228, Me.cboAutoTest_Power_Min_228, Me.cboAutoTest_Power_Max_228, Me.chkAutoTest_Power_229, Me.cboAutoTest_Power_Min_229, Me.cboAutoTest_Power_Max_229, Me.chkAutoTest_Power_230, Me.cboAutoTest_Power_Min_230, Me.cboAutoTest_Power_Max_230, Me.chkAutoTest_Power_231, Me.cboAutoTest_Power_Min_231, Me.cboAutoTest_Power_Max_231, Me.chkAutoTest_Power_232, Me.cboAutoTest_Power_Min_232, Me.cboAutoTest_Power_Max_232, Me.chkAutoTest_Power_233, Me.cboAutoTest_Power_Min_233, Me.cboAutoTest_Power_Max_233, Me.chkAutoTest_Power_234, Me.cboAutoTest_Power_Min_234, Me.cboAutoTest_Power_Max_234, Me.chkAutoTest_Power_235, Me.cboAutoTest_Power_Min_235, Me.cboAutoTest_Power_Max_235, Me.chkAutoTest_Power_236, Me.cboAutoTest_Power_Min_236, Me.cboAutoTest_Power_Max_236, Me.chkAutoTest_Power_237, Me.cboAutoTest_Power_Min_237, Me.cboAutoTest_Power_Max_237, Me.chkAutoTest_Power_238, Me.cboAutoTest_Power_Min_238, Me.cboAutoTest_Power_Max_238, Me.chkAutoTest_Power_239, Me.cboAutoTest_Power_Min_239, Me.cboAutoTest_Power_Max_239, Me.chkAutoTest_Power_240, Me.cboAutoTest_Power_Min_240, Me.cboAutoTest_Power_Max_240, Me.chkAutoTest_Power_241, Me.cboAutoTest_Power_Min_241, Me.cboAutoTest_Power_Max_241, Me.chkAutoTest_Power_242, Me.cboAutoTest_Power_Min_242, Me.cboAutoTest_Power_Max_242, Me.chkAutoTest_Power_243, Me.cboAutoTest_Power_Min_243, Me.cboAutoTest_Power_Max_243, Me.chkAutoTest_Power_244, Me.cboAutoTest_Power_Min_244, Me.cboAutoTest_Power_Max_244, Me.chkAutoTest_Power_245, Me.cboAutoTest_Power_Min_245, Me.cboAutoTest_Power_Max_245, Me.chkAutoTest_Power_246, Me.cboAutoTest_Power_Min_246, Me.cboAutoTest_Power_Max_246, Me.chkAutoTest_Power_247, Me.cboAutoTest_Power_Min_247, Me.cboAutoTest_Power_Max_247, Me.chkAutoTest_Power_248, Me.cboAutoTest_Power_Min_248, Me.cboAutoTest_Power_Max_248, Me.chkAutoTest_Power_249, Me.cboAutoTest_Power_Min_249, Me.cboAutoTest_Power_Max_249, Me.chkAutoTest_Power_250, Me.cboAutoTest_Power_Min_250, Me.cboAutoTest_Power_Max_250, Me.chkAutoTest_Power_251, Me.cboAutoTest_Power_Min_251, Me.cboAutoTest_Power_Max_251, Me.chkAutoTest_Power_252, Me.cboAutoTest_Power_Min_252, Me.cboAutoTest_Power_Max_252, Me.chkAutoTest_Power_253, Me.cboAutoTest_Power_Min_253, Me.cboAutoTest_Power_Max_253, Me.chkAutoTest_Power_254, Me.cboAutoTest_Power_Min_254, Me.cboAutoTest_Power_Max_254, Me.chkAutoTest_Power_255, Me.cboAutoTest_Power_Min_255, Me.cboAutoTest_Power_Max_255, Me.chkAutoTest_Power_256, Me.cboAutoTest_Power_Min_256, Me.cboAutoTest_Power_Max_256, Me.chkAutoTest_Power_257, Me.cboAutoTest_Power_Min_257, Me.cboAutoTest_Power_Max_257, Me.chkAutoTest_Power_258, Me.cboAutoTest_Power_Min_258, Me.cboAutoTest_Power_Max_258, Me.chkAutoTest_Power_259, Me.cboAutoTest_Power_Min_259, Me.cboAutoTest_Power_Max_259, Me.chkAutoTest_Power_260, Me.cboAutoTest_Power_Min_260, Me.cboAutoTest_Power_Max_260, Me.chkAutoTest_Power_261, Me.cboAutoTest_Power_Min_261, Me.cboAutoTest_Power_Max_261, Me.chkAutoTest_Power_262, Me.cboAutoTest_Power_Min_262, Me.cboAutoTest_Power_Max_262, Me.chkAutoTest_Power_263, Me.cboAutoTest_Power_Min_263, Me.cboAutoTest_Power_Max_263, Me.chkAutoTest_Power_264, Me.cboAutoTest_Power_Min_264, Me.cboAutoTest_Power_Max_264, Me.chkAutoTest_Power_265, Me.cboAutoTest_Power_Min_265, Me.cboAutoTest_Power_Max_265, Me.chkAutoTest_Power_266, Me.cboAutoTest_Power_Min_266, Me.cboAutoTest_Power_Max_266, Me.chkAutoTest_Power_267, Me.cboAutoTest_Power_Min_267, Me.cboAutoTest_Power_Max_267, Me.chkAutoTest_Power_268, Me.cboAutoTest_Power_Min_268, Me.cboAutoTest_Power_Max_268, Me.chkAutoTest_Power_269, Me.cboAutoTest_Power_Min_269, Me.cboAutoTest_Power_Max_269})
        AutoTestLayOutGrid(Me.tpAutoTest_2, New System.Windows.Forms.Control() {Me.cboAutoTest_Sql_Narrow_0, Me.cboAutoTest_Sql_Narrow_1, Me.cboAutoTest_Sql_Narrow_2, Me.cboAutoTest_Sql_Wide_0, Me.cboAutoTest_Sql_Wide_1, Me.cboAutoTest_Sql_Wide_2, Me.chkAutoTest_Sql_Fre_0, Me.chkAutoTest_Sql_Fre_1, Me.chkAutoTest_Sql_Fre_2, Me.chkAutoTest_Sql_Fre_3, Me.chkAutoTest_Sql_Fre_4, Me.chkAutoTest_Sql_Fre_5, Me.chkAutoTest_Sql_Fre_6, Me.chkAutoTest_Sql_Fre_7, Me.chkAutoTest_Sql_Fre_8, Me.chkAutoTest_Sql_Fre_9, Me.chkAutoTest_Sql_Fre_10, Me.chkAutoTest_Sql_Fre_11, Me.chkAutoTest_Sql_Fre_12, Me.chkAutoTest_Sql_Fre_13, Me.chkAutoTest_Sql_Fre_14, Me.chkAutoTest_Sql_Fre_15, Me.chkAutoTest_Sql_Fre_16, Me.chkAutoTest_Sql_Fre_17, Me.chkAutoTest_Sql_Fre_18, Me.chkAutoTest_Sql_Fre_19, Me.chkAutoTest_Sql_Fre_20, Me.chkAutoTest_Sql_Fre_21, Me.chkAutoTest_Sql_Fre_22, Me.chkAutoTest_Sql_Fre_23, Me.chkAutoTest_Sql_Fre_24, Me.chkAutoTest_Sql_Fre_25, Me.chkAutoTest_Sql_Fre_26, Me.chkAutoTest_Sql_Fre_27, Me.chkAutoTest_Sql_Fre_28, Me.chkAutoTest_Sql_Fre_29, Me.chkAutoTest_Sql_Fre_30, Me.chkAutoTest_Sql_Fre_31, Me.chkAutoTest_Sql_Fre_32, Me.chkAutoTest_Sql_Fre_33, Me.chkAutoTest_Sql_Fre_34, Me.chkAutoTest_Sql_Fre_35, Me.chkAutoTest_Sql_Fre_36, Me.chkAutoTest_Sql_Fre_37, Me.chkAutoTest_Sql_Fre_38, Me.chkAutoTest_Sql_Fre_39, Me.chkAutoTest_Sql_Fre_40, Me.chkAutoTest_Sql_Fre_41, Me.chkAutoTest_Sql_Fre_42, Me.chkAutoTest_Sql_Fre_43, Me.chkAutoTest_Sql_Fre_44, Me.chkAutoTest_Sql_Fre_45, Me.chkAutoTest_Sql_Fre_46, Me.chkAutoTest_Sql_Fre_47, Me.chkAutoTest_Sql_Fre_48, Me.chkAutoTest_Sql_Fre_49, Me.chkAutoTest_Sql_Fre_50, Me.chkAutoTest_Sql_Fre_51, Me.chkAutoTest_Sql_Fre_52, Me.chkAutoTest_Sql_Fre_53, Me.chkAutoTest_Sql_Fre_54, Me.chkAutoTest_Sql_Fre_55, Me.chkAutoTest_Sql_Fre_56, Me.chkAutoTest_Sql_Fre_57, Me.chkAutoTest_Sql_Fre_58, Me.chkAutoTest_Sql_Fre_59, Me.chkAutoTest_Sql_Fre_60, Me.chkAutoTest_Sql_Fre_61, Me.chkAutoTest_Sql_Fre_62, Me.chkAutoTest_Sql_Fre_63, Me.chkAutoTest_Sql_Fre_64, Me.chkAutoTest_Sql_Fre_65, Me.chkAutoTest_Sql_Fre_66, Me.chkAutoTest_Sql_Fre_67, Me.chkAutoTest_Sql_Fre_68, Me.chkAutoTest_Sql_Fre_69})
        ' The squelch level boxes carry 1000 + n (narrow) and 1010 + n (wide): the tags their
        ' shared handler reads.
        Me.cboAutoTest_Sql_Narrow_0.Tag = "1000"
        Me.cboAutoTest_Sql_Narrow_1.Tag = "1001"
        Me.cboAutoTest_Sql_Narrow_2.Tag = "1002"
        Me.cboAutoTest_Sql_Wide_0.Tag = "1010"
        Me.cboAutoTest_Sql_Wide_1.Tag = "1011"
        Me.cboAutoTest_Sql_Wide_2.Tag = "1012"
        Me.Controls.Add(Me.tcAutoTest_0)
        AddHandler Me.Load, AddressOf frmAutoTest_Load
        For Each chk As System.Windows.Forms.CheckBox In New System.Windows.Forms.CheckBox() {Me.chkAutoTest_0, Me.chkAutoTest_1, Me.chkAutoTest_2, Me.chkAutoTest_3, Me.chkAutoTest_4, Me.chkAutoTest_5, Me.chkAutoTest_6}
            AddHandler chk.CheckedChanged, AddressOf chkAutoTest_CheckedChanged
        Next
        ' The members of the shared handlers that their Handles lists leave out.
        AddHandler Me.btnAutoTest_0.Click, AddressOf btnAutoTest_Click
        For Each chk As System.Windows.Forms.CheckBox In New System.Windows.Forms.CheckBox() {Me.chkAutoTest_Power_0, Me.chkAutoTest_Power_1, Me.chkAutoTest_Power_2, Me.chkAutoTest_Power_3, Me.chkAutoTest_Power_4}
            AddHandler chk.CheckedChanged, AddressOf chkAutoTest_Power_CheckedChanged
        Next
        For Each cbo As System.Windows.Forms.ComboBox In New System.Windows.Forms.ComboBox() {Me.cboAutoTest_Power_Min_0, Me.cboAutoTest_Power_Min_1, Me.cboAutoTest_Power_Min_2, Me.cboAutoTest_Power_Min_3, Me.cboAutoTest_Power_Min_4, Me.cboAutoTest_Power_Min_270, Me.cboAutoTest_Power_Min_271, Me.cboAutoTest_Power_Min_272}
            AddHandler cbo.TextChanged, AddressOf cboAutoTest_Power_Min_SelectedIndexChanged
        Next
        For Each cbo As System.Windows.Forms.ComboBox In New System.Windows.Forms.ComboBox() {Me.cboAutoTest_Power_Max_0, Me.cboAutoTest_Power_Max_1, Me.cboAutoTest_Power_Max_2, Me.cboAutoTest_Power_Max_3, Me.cboAutoTest_Power_Max_4, Me.cboAutoTest_Power_Max_10, Me.cboAutoTest_Power_Max_270, Me.cboAutoTest_Power_Max_271, Me.cboAutoTest_Power_Max_272}
            AddHandler cbo.TextChanged, AddressOf cboAutoTest_Power_Max_SelectedIndexChanged
        Next
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1280, 800)
        Me.Name = "frmAutoTest"
        Me.Text = "frmAutoTest"
        Me.ResumeLayout(False)
    End Sub

    ' Places the controls of one page row by row, six to a row, and returns the y below them.
    ' A name ending in _n gives the Tag n; texts show the control name. The squelch level boxes
    ' list the byte values 0 to 255; the power range boxes take the watts typed in.
    Private Function AutoTestLayOutGrid(ByVal host As System.Windows.Forms.Control, ByVal ctls() As System.Windows.Forms.Control) As Integer
        Dim i As Integer
        Dim j As Integer
        Dim ctl As System.Windows.Forms.Control
        For i = 0 To ctls.Length - 1
            ctl = ctls(i)
            ctl.Location = New System.Drawing.Point(8 + (i Mod 6) * 170, 8 + (i \ 6) * 28)
            ctl.Size = New System.Drawing.Size(160, 22)
            ctl.Tag = Mid(ctl.Name, InStrRev(ctl.Name, "_") + 1)
            If TypeOf ctl Is System.Windows.Forms.ComboBox Then
                If InStr(ctl.Name, "_Sql_") > 0 Then
                    CType(ctl, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
                    For j = 0 To 255
                        CType(ctl, System.Windows.Forms.ComboBox).Items.Add(CStr(j))
                    Next
                End If
            ElseIf Not TypeOf ctl Is System.Windows.Forms.TextBox Then
                ctl.Text = ctl.Name
            End If
            host.Controls.Add(ctl)
        Next
        Return 8 + ((ctls.Length + 5) \ 6) * 28
    End Function


    Friend WithEvents tcAutoTest_0 As System.Windows.Forms.TabControl
    Friend WithEvents tpAutoTest_0 As System.Windows.Forms.TabPage
    Friend WithEvents tpAutoTest_1 As System.Windows.Forms.TabPage
    Friend WithEvents tpAutoTest_2 As System.Windows.Forms.TabPage
    Friend WithEvents tcAutoTest_1 As System.Windows.Forms.TabControl
    Friend WithEvents tpLowPower As System.Windows.Forms.TabPage
    Friend WithEvents tpMidPower As System.Windows.Forms.TabPage
    Friend WithEvents tpHighPower As System.Windows.Forms.TabPage
    Friend WithEvents chkAutoTest_4 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_272 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_272 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_3 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_271 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_271 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_2 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_270 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_270 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkAutoTest_6 As System.Windows.Forms.CheckBox
    Friend WithEvents dgvAutoTest_0 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAutoTest_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_0 As System.Windows.Forms.CheckBox
    Friend WithEvents lstAutoTest_0 As System.Windows.Forms.ListBox
    Friend WithEvents btnAutoTest_0 As System.Windows.Forms.Button
    Friend WithEvents txtAutoTest_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboAutoTest_Power_Max_10 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_0 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_0 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_1 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_1 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_2 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_2 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_3 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_3 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_4 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_4 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_5 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_5 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_6 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_6 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_7 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_7 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_8 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_8 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_9 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_9 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_10 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Min_10 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_11 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_11 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_11 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_12 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_12 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_12 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_13 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_13 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_14 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_14 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_15 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_15 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_15 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_16 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_16 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_16 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_17 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_17 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_17 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_18 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_18 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_18 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_19 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_19 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_19 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents chkAutoTest_Power_60 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_60 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_60 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_61 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_61 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_61 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_62 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_62 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_62 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_63 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_63 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_63 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_64 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_64 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_64 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_65 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_65 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_65 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_66 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_66 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_66 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_67 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_67 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_67 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_68 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_68 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_68 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_69 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_69 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_69 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cboAutoTest_Power_Max_50 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_40 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_40 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_40 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_41 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_41 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_41 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_42 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_42 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_42 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_43 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_43 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_43 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_44 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_44 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_44 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_45 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_45 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_45 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_46 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_46 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_46 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_47 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_47 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_47 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_48 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_48 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_48 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_49 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_49 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_49 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_50 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Min_50 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_51 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_51 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_51 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_52 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_52 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_52 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_53 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_53 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_53 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_54 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_54 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_54 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_55 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_55 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_55 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_56 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_56 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_56 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_57 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_57 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_57 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_58 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_58 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_58 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_59 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_59 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_59 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboAutoTest_Power_Max_30 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_20 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_20 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_20 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_21 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_21 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_21 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_22 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_22 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_22 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_23 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_23 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_23 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_24 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_24 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_25 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_25 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_25 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_26 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_26 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_26 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_27 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_27 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_27 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_28 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_28 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_28 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_29 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_29 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_29 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_30 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Min_30 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_31 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_31 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_31 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_32 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_32 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_32 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_33 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_33 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_33 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_34 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_34 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_34 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_35 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_35 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_35 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_36 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_36 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_36 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_37 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_37 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_37 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_38 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_38 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_38 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_39 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_39 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_39 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents cboAutoTest_Power_Max_110 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_100 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_100 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_100 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_101 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_101 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_101 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_102 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_102 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_102 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_103 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_103 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_103 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_104 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_104 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_104 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_105 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_105 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_105 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_106 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_106 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_106 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_107 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_107 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_107 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_108 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_108 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_108 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_109 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_109 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_109 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_110 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Min_110 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_111 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_111 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_111 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_112 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_112 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_112 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_113 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_113 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_113 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_114 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_114 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_114 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_115 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_115 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_115 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_116 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_116 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_116 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_117 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_117 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_117 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_118 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_118 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_118 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_119 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_119 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_119 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cboAutoTest_Power_Max_150 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_140 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_140 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_141 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_141 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_142 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_142 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_143 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_143 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_144 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_144 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_145 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_145 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_146 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_146 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_147 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_147 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_148 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_148 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_149 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_149 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_150 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_151 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_151 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_152 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_152 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_153 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_153 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_154 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_154 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_155 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_155 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_156 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_156 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_157 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_157 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_158 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_158 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_159 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_159 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_140 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_141 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_142 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_143 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_144 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_145 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_146 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_147 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_148 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_149 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_150 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_151 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_152 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_153 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_154 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_155 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_156 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_157 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_158 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_159 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cboAutoTest_Power_Max_130 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_120 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_120 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_121 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_121 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_122 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_122 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_123 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_123 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_124 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_124 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_125 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_125 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_126 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_126 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_127 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_127 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_128 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_128 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_129 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_129 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_130 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_131 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_131 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_132 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_132 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_133 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_133 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_134 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_134 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_135 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_135 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_136 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_136 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_137 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_137 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_138 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_138 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Max_139 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_139 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_120 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_121 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_122 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_123 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_124 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_125 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_126 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_127 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_128 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_129 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_130 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_131 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_132 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_133 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_134 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_135 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_136 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_137 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_138 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Power_139 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkAutoTest_Power_160 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_160 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_160 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_161 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_161 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_161 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_162 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_162 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_162 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_163 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_163 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_163 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_164 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_164 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_164 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_165 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_165 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_165 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_166 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_166 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_166 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_167 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_167 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_167 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_168 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_168 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_168 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_169 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_169 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_169 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkAutoTest_Power_260 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_260 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_260 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_261 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_261 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_261 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_262 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_262 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_262 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_263 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_263 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_263 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_264 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_264 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_264 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_265 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_265 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_265 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_266 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_266 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_266 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_267 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_267 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_267 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_268 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_268 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_268 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_269 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_269 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_269 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents cboAutoTest_Power_Max_250 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_240 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_240 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_240 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_241 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_241 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_241 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_242 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_242 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_242 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_243 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_243 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_243 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_244 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_244 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_244 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_245 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_245 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_245 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_246 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_246 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_246 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_247 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_247 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_247 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_248 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_248 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_248 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_249 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_249 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_249 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_250 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Min_250 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_251 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_251 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_251 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_252 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_252 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_252 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_253 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_253 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_253 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_254 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_254 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_254 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_255 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_255 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_255 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_256 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_256 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_256 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_257 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_257 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_257 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_258 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_258 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_258 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_259 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_259 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_259 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents cboAutoTest_Power_Max_230 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_220 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_220 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_220 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_221 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_221 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_221 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_222 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_222 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_222 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_223 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_223 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_223 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_224 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_224 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_224 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_225 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_225 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_225 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_226 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_226 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_226 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_227 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_227 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_227 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_228 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_228 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_228 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_229 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_229 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_229 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_230 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Min_230 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_231 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_231 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_231 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_232 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_232 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_232 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_233 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_233 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_233 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_234 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_234 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_234 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_235 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_235 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_235 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_236 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_236 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_236 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_237 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_237 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_237 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_238 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_238 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_238 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_239 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_239 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_239 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cboAutoTest_Power_Max_210 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_200 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_200 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_200 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_201 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_201 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_201 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_202 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_202 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_202 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_203 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_203 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_203 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_204 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_204 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_204 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_205 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_205 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_205 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_206 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_206 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_206 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_207 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_207 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_207 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_208 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_208 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_208 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_209 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_209 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_209 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_210 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Min_210 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_211 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_211 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_211 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_212 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_212 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_212 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_213 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_213 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_213 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_214 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_214 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_214 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_215 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_215 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_215 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_216 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_216 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_216 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_217 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_217 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_217 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_218 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_218 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_218 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoTest_Power_219 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAutoTest_Power_Max_219 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoTest_Power_Min_219 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAutoTest_0 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAutoTest_Sql_Fre_60 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_19 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_61 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_18 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_62 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_17 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_63 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_16 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_64 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_15 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_65 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_14 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_66 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_13 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_67 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_68 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_69 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_40 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_41 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_42 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_43 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_44 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_45 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_46 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_47 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_48 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_49 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_50 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_39 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_51 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_38 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_52 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_37 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_53 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_36 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_54 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_35 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_55 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_34 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_56 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_33 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_57 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_32 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_58 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_31 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_59 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_30 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_20 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_29 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_21 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_28 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_22 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_27 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_23 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_26 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_24 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTest_Sql_Fre_25 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboAutoTest_Sql_Wide_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboAutoTest_Sql_Wide_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboAutoTest_Sql_Wide_0 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboAutoTest_Sql_Narrow_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboAutoTest_Sql_Narrow_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboAutoTest_Sql_Narrow_0 As System.Windows.Forms.ComboBox
    Friend WithEvents btnAutoTest_2 As System.Windows.Forms.Button
    Friend WithEvents btnAutoTest_1 As System.Windows.Forms.Button
    Friend WithEvents btnAutoTest_3 As System.Windows.Forms.Button
    Friend WithEvents btnAutoTest_4 As System.Windows.Forms.Button
    Friend WithEvents btnAutoTest_5 As System.Windows.Forms.Button
    Friend WithEvents tmrAutoTest_0 As System.Windows.Forms.Timer
    Friend WithEvents btnAutoTest_6 As System.Windows.Forms.Button
    Friend WithEvents lblAutoTest_1 As System.Windows.Forms.Label
    Friend WithEvents tmrAutoTest_1 As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
End Class
