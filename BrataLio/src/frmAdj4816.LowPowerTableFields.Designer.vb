Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboAdj4819_PwrLow_31 As System.Windows.Forms.ComboBox
    Friend WithEvents Label720 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrLow_30 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_32 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_33 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_34 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_35 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_36 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_37 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_38 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_39 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_21 As System.Windows.Forms.ComboBox
    Friend WithEvents Label731 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrLow_20 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_22 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_23 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_25 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_26 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_27 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_28 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_29 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label742 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrLow_10 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_12 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_15 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_16 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_17 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_18 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_19 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label743 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrLow_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_4 As System.Windows.Forms.ComboBox
End Class
