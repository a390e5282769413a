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
End Class
