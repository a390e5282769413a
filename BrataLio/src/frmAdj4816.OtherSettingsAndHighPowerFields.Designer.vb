Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkAdj4819_PwrOnSk3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label542 As System.Windows.Forms.Label
    Friend WithEvents Label543 As System.Windows.Forms.Label
    Friend WithEvents chkAdj4816_AfPwrRevCtl As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdj4816_EncKeySort As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_LcdSort As System.Windows.Forms.ComboBox
    Friend WithEvents txtAdj4819_CompanyId As System.Windows.Forms.TextBox
    Friend WithEvents cboAdj4819_TxPowerTotalAdjDat As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_FreOffsetAdjDat As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdj4819_TxPowerTotalAdjEnable As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdj4819_FreOffsetAdjEnable As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdj4816_2FF3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label549 As System.Windows.Forms.Label
    Friend WithEvents Label550 As System.Windows.Forms.Label
    Friend WithEvents chkAdj4819_ForcePfKeySwiCh As System.Windows.Forms.CheckBox
    Friend WithEvents Label551 As System.Windows.Forms.Label
    Friend WithEvents tcAdj4816_5 As System.Windows.Forms.TabControl
    Friend WithEvents tbHiPwr_0 As System.Windows.Forms.TabPage
    Friend WithEvents tbMiPwr_1 As System.Windows.Forms.TabPage
    Friend WithEvents tbLoPwr_2 As System.Windows.Forms.TabPage
    Friend WithEvents cboAdj4819_PwrHigh_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrHigh_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label583 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_PwrHigh_10 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_12 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_15 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_16 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_17 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_18 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_19 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrHigh_21 As System.Windows.Forms.ComboBox
    Friend WithEvents Label594 As System.Windows.Forms.Label
End Class
