Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboAdj4816_2A59 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A58 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A57 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A56 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A55 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A54 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A53 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A28 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A27 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A26 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A25 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A23 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A22 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A21 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A20 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A52 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_113 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2A1F As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_103 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2A51 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A50 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A4F As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A4E As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A4D As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A4C As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A4B As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A4A As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A49 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A1E As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A1D As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A1C As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A1B As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A1A As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A19 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A18 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A17 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A16 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A48 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_112 As System.Windows.Forms.Label
End Class
