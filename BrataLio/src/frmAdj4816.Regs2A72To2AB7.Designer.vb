Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboAdj4816_2A7F As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A7E As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A7D As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A7C As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AB7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AB6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AB5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AB4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AB3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AB2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AB1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AB0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AAF As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A7B As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_205 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2AAE As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_204 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2A7A As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A79 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A78 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A77 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A76 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A75 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A74 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A73 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A72 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AAD As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AAC As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AAB As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AAA As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AA9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AA8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AA7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AA6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AA5 As System.Windows.Forms.ComboBox
End Class
