Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboAdj4819_PwrHigh_20 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_22 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_23 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_24 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_25 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_26 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_27 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_28 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_29 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_31 As ComboBox
    Friend WithEvents Label595 As Label
    Friend WithEvents cboAdj4819_PwrHigh_30 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_32 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_33 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_34 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_35 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_36 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_37 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_38 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_39 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_41 As ComboBox
    Friend WithEvents Label596 As Label
    Friend WithEvents cboAdj4819_PwrHigh_40 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_42 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_43 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_44 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_45 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_46 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_47 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_48 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_49 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_51 As ComboBox
    Friend WithEvents Label597 As Label
    Friend WithEvents cboAdj4819_PwrHigh_50 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_52 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_53 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_54 As ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_55 As ComboBox
End Class
