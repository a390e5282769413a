Imports System.Windows.Forms
Imports System.Math
Imports NationalInstruments.NI4882
Imports System.Xml.XPath
Partial Public Class frmAdj4816
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so any Handles clause naming one of these boxes stays attached when the
    ''' field is reassigned; setting a field to Nothing detaches those handlers.
    ''' </summary>
    Friend WithEvents cboAdj4819_PwrMid_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_9 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Field order has no effect on layout or tab order, which come from each control's Location
    ''' and TabIndex, so the out-of-sequence suffixes here (61 before 60) change nothing on screen.
    ''' </summary>
    Friend WithEvents cboAdj4819_PwrLow_61 As System.Windows.Forms.ComboBox
    Friend WithEvents Label687 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrLow_60 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_62 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_63 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_64 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_65 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_66 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_51 As System.Windows.Forms.ComboBox
    Friend WithEvents Label698 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrLow_50 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_52 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_53 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_54 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_55 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_56 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_57 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_58 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_59 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Friend gives every type in this assembly access to these controls, not only this form.
    ''' </summary>
    Friend WithEvents lblAdj4816_OnLineAdj_0 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrLow_41 As System.Windows.Forms.ComboBox
    Friend WithEvents Label709 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrLow_40 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_42 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_43 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_44 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_45 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_46 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_47 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_48 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_49 As System.Windows.Forms.ComboBox
End Class
