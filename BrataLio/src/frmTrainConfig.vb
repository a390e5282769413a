' Declares the controls of a Windows Forms dialog: group boxes, two tab controls with their pages,
' labels paired with combo boxes by a shared index, check boxes and text boxes. Each control is a
' Friend WithEvents field. Friend lets other code in the same assembly reach the control.
' WithEvents lets any method with a Handles clause on these fields receive its events. As a
' Partial class, these fields merge with every other Partial declaration of frmTrainConfig into
' one form type, so a rename here must be matched wherever the field is used.
Imports System.Speech.Synthesis

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTrainConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as IContainer. Nothing in this declaration creates it or adds to it, so any code that
    ''' uses it must check that it has been assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' A field's place in this list says nothing about where its control sits on screen. A control
    ''' belongs to a group box, tab page or the form only once it is added to that parent's Controls
    ''' collection.
    ''' </summary>
    Friend WithEvents grbTrainConfig_1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Labels and combo boxes share their numeric suffix: lblTrainConfig_6 goes with
    ''' cboTrainConfig_6. Keep that pairing when adding or renumbering controls, so code that pairs
    ''' them by number still works.
    ''' </summary>
    Friend WithEvents lblTrainConfig_6 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_5 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_20 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_20 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Tab pages are tied to their tab control only by name prefix (tc0_ with tcTrainConfig_0, tc1_
    ''' with tcTrainConfig_1). A page is shown only after it is added to that control's TabPages
    ''' collection.
    ''' </summary>
    Friend WithEvents tcTrainConfig_0 As System.Windows.Forms.TabControl
    Friend WithEvents tc0_tp_0 As System.Windows.Forms.TabPage
    Friend WithEvents tc0_tp_1 As System.Windows.Forms.TabPage
    Friend WithEvents tcTrainConfig_1 As System.Windows.Forms.TabControl
    Friend WithEvents tc1_tp_0 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Because these are WithEvents fields, assigning a different object rewires its Handles
    ''' clauses. The old instance's handlers are detached and the new one's are attached, and
    ''' assigning Nothing detaches them all.
    ''' </summary>
    Friend WithEvents grbTrainConfig_8 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTrainConfig_1 As System.Windows.Forms.CheckBox
    Friend WithEvents grbTrainConfig_9 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTrainConfig_2 As System.Windows.Forms.CheckBox
    Friend WithEvents grbTrainConfig_7 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainConfig_14 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_16 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_16 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_15 As System.Windows.Forms.ComboBox
    Friend WithEvents chkTrainConfig_0 As System.Windows.Forms.CheckBox
    Friend WithEvents lblTrainConfig_15 As System.Windows.Forms.Label
    Friend WithEvents tc1_tp_1 As System.Windows.Forms.TabPage
    Friend WithEvents tc1_tp_2 As System.Windows.Forms.TabPage
    Friend WithEvents tc1_tp_3 As System.Windows.Forms.TabPage
    Friend WithEvents lblTrainConfig_7 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_7 As System.Windows.Forms.ComboBox
    Friend WithEvents grbTrainConfig_0 As System.Windows.Forms.GroupBox
    Friend WithEvents grbTrainConfig_2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainConfig_8 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_4 As System.Windows.Forms.Label
    Friend WithEvents grbTrainConfig_3 As System.Windows.Forms.GroupBox
    Friend WithEvents grbTrainConfig_5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainConfig_13 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_9 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_9 As System.Windows.Forms.Label
    Friend WithEvents grbTrainConfig_4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainConfig_12 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_12 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_11 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_11 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_10 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_10 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The text boxes follow the same suffix pairing as the combo boxes: txtTrainConfig_0 goes with
    ''' lblTrainConfig_0, and so on up to 3.
    ''' </summary>
    Friend WithEvents txtTrainConfig_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTrainConfig_1 As System.Windows.Forms.Label
    Friend WithEvents txtTrainConfig_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblTrainConfig_0 As System.Windows.Forms.Label
    Friend WithEvents txtTrainConfig_3 As System.Windows.Forms.TextBox
    Friend WithEvents lblTrainConfig_3 As System.Windows.Forms.Label
    Friend WithEvents txtTrainConfig_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblTrainConfig_2 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_73 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_75 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_75 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_74 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_74 As System.Windows.Forms.Label
    Friend WithEvents chkTrainConfig_21 As System.Windows.Forms.CheckBox
    Friend WithEvents lblTrainConfig_72 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_72 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' This block repeats the pattern seen earlier, with three numbered combo boxes, their labels
    ''' and one check box per group. Here that means 66 to 68 with chkTrainConfig_17, 58 to 60 with
    ''' 15, 62 to 64 with 16, and 55 to 57 with 14.
    ''' </summary>
    Friend WithEvents grbTrainConfig_27 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainConfig_66 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_66 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_68 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_68 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_67 As System.Windows.Forms.ComboBox
    Friend WithEvents chkTrainConfig_17 As System.Windows.Forms.CheckBox
    Friend WithEvents lblTrainConfig_67 As System.Windows.Forms.Label
    Friend WithEvents grbTrainConfig_22 As System.Windows.Forms.GroupBox
    Friend WithEvents grbTrainConfig_24 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainConfig_58 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_58 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_60 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_60 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_59 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_59 As System.Windows.Forms.Label
    Friend WithEvents chkTrainConfig_15 As System.Windows.Forms.CheckBox
    Friend WithEvents grbTrainConfig_25 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainConfig_62 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_62 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_64 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_64 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_63 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_63 As System.Windows.Forms.Label
    Friend WithEvents chkTrainConfig_16 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Index 61 sits beside the 62 to 64 set rather than in a group of its own, so renumbering that
    ''' set must leave 61 alone.
    ''' </summary>
    Friend WithEvents lblTrainConfig_61 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_61 As System.Windows.Forms.ComboBox
    Friend WithEvents grbTrainConfig_23 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainConfig_55 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_55 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrainConfig_57 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainConfig_57 As System.Windows.Forms.Label
    Friend WithEvents cboTrainConfig_56 As System.Windows.Forms.ComboBox
    Friend WithEvents chkTrainConfig_14 As System.Windows.Forms.CheckBox
    Friend WithEvents lblTrainConfig_56 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox1 is declared under the default designer name instead of the grbTrainConfig_N
    ''' scheme. Search for it by this exact name when tracing its use.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

End Class
