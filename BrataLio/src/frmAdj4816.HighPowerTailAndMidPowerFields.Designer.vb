Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboAdj4819_PwrHigh_56 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_57 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_58 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_59 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_61 As System.Windows.Forms.ComboBox
    Friend WithEvents Label598 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrHigh_60 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_62 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_63 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_64 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_65 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_66 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_61 As System.Windows.Forms.ComboBox
    Friend WithEvents Label613 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrMid_60 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_62 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_63 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_64 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_65 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_66 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_51 As System.Windows.Forms.ComboBox
    Friend WithEvents Label624 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrMid_50 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_52 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_53 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_54 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_55 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_56 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_57 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_58 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_59 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_41 As System.Windows.Forms.ComboBox
    Friend WithEvents Label635 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrMid_40 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_42 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_43 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_44 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_45 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrMid_46 As System.Windows.Forms.ComboBox
End Class
