Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboAdj4816_OnLineAdj_21 As System.Windows.Forms.ComboBox
    Friend WithEvents gbAdj4816_OnLineAdj_0 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAdj4816_OnLineAdj_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdj4816_OnLineAdj_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdj4816_OnLineAdj_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdj4816_OnLineAdj_0 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdj4816_OnLineAdj_6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label490 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_OnLineAdj_7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_OnLineAdj_4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label489 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_OnLineAdj_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_OnLineAdj_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label488 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_OnLineAdj_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_OnLineAdj_0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label487 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_OnLineAdj_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdj4816_OnLineAdj_1 As System.Windows.Forms.Label
    Friend WithEvents lblAdj4816_OnLineAdj_Middle As System.Windows.Forms.Label
    Friend WithEvents lblAdj4816_OnLineAdj_Right As System.Windows.Forms.Label
    Friend WithEvents lblAdj4816_OnLineAdj_Left As System.Windows.Forms.Label
    Friend WithEvents tmrAdj4816_OnLineAdj_0 As System.Windows.Forms.Timer
    Friend WithEvents tmrAdj4816_OnLineAdj_1 As System.Windows.Forms.Timer
    Friend WithEvents lblAdj4816_OnLineAdj_WheelDown As System.Windows.Forms.Label
    Friend WithEvents lblAdj4816_OnLineAdj_WheelUp As System.Windows.Forms.Label
    Friend WithEvents tmrAdj4816_OnLineAdj_2 As System.Windows.Forms.Timer
    Friend WithEvents cboAdj4816_OnLineAdj_NowAdj As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdj4816_OnLineAdj_FreArr As System.Windows.Forms.Label
    Friend WithEvents lblAdj4816_OnLineAdj_PowerHml As System.Windows.Forms.Label
    Friend WithEvents pbAdj4816_0 As System.Windows.Forms.PictureBox
    Friend WithEvents lblAdj4816_OnLineAdj_2 As System.Windows.Forms.Label
    Friend WithEvents lblAdj4816_OnLineAdj_3 As System.Windows.Forms.Label
    Friend WithEvents Label500 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_OnLineAdj_MhzSet As System.Windows.Forms.ComboBox
    Friend WithEvents tmrAdj4816_OnLineAdj_3 As System.Windows.Forms.Timer
    Friend WithEvents btnAdj4816_OnLineAdj_Fre_255 As System.Windows.Forms.Button
    Friend WithEvents btnAdj4816_OnLineAdj_Fre_240 As System.Windows.Forms.Button
    Friend WithEvents btnAdj4816_OnLineAdj_Fre_220 As System.Windows.Forms.Button
    Friend WithEvents btnAdj4816_OnLineAdj_Fre_200 As System.Windows.Forms.Button
    Friend WithEvents btnAdj4816_OnLineAdj_Fre_180 As System.Windows.Forms.Button
    Friend WithEvents btnAdj4816_OnLineAdj_Fre_160 As System.Windows.Forms.Button
    Friend WithEvents btnAdj4816_OnLineAdj_Fre_140 As System.Windows.Forms.Button
    Friend WithEvents btnAdj4816_OnLineAdj_Fre_120 As System.Windows.Forms.Button
End Class
