Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboAdj4819_PwrMid_47 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_48 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_49 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_31 As System.Windows.Forms.ComboBox
    Friend WithEvents Label646 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrMid_30 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_32 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_33 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_34 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_35 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_36 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_37 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_38 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_39 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_21 As System.Windows.Forms.ComboBox
    Friend WithEvents Label657 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrMid_20 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_22 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_23 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_25 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_26 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_27 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_28 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_29 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label668 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrMid_10 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_12 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_15 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_16 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_17 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_18 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_19 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label669 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrMid_0 As System.Windows.Forms.ComboBox

End Class
