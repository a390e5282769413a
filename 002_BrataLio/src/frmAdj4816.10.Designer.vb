Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboAdj4816_2B95 As System.Windows.Forms.ComboBox
    Friend WithEvents Label291 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B94 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B71 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B93 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BA5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B92 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BA6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B91 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BA7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B90 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BA8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BCB As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BA9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BCA As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BAA As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BC9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BAB As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BC8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BAC As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BC7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BAD As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BC6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B72 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BC5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B73 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BC4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B74 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BC3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B75 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B8F As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B76 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_219 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B77 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2BC2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B78 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_218 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B79 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B8E As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B7A As System.Windows.Forms.ComboBox
End Class
