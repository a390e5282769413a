Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboAdj4819_AdjVox_9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjVox_10 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_833 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_834 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_835 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_831 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_AdjVox_6 As System.Windows.Forms.ComboBox
    Friend WithEvents gbAdj4816_12 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAdjMode_823 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_RxResp_3000Hz As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_822 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_RxResp_300Hz As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_821 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_TxResp_3000Hz As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_820 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_TxResp_300Hz As System.Windows.Forms.ComboBox
    Friend WithEvents gbAdj4816_11 As System.Windows.Forms.GroupBox
    Friend WithEvents cboAdj4819_VolLevel5_4819 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_813 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_808 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_815 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_Wide_Compand As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_VolLevel1_4819 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_Narr_Compand As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_VolLevel2_4819 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_812 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_VolLevel3_4819 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_RxVol_Narrow_Gain1 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_VolLevel4_4819 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxVol_Narrow_Gain1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_816 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_810 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_817 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_RxVol_Narrow_Gain2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_818 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_811 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_819 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_RxVol_Narrow_Dac12 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_814 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_VolLevel0_4819 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxVol_Wide_Dac12 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_807 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_RxVol_Wide_Gain2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_806 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_RxVol_Wide_Gain1 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_RxVol_Wide_Gain1 As System.Windows.Forms.ComboBox
    Friend WithEvents gbAdj4816_10 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAdjMode_804 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_801 As System.Windows.Forms.Label

End Class
