Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

    Friend WithEvents cboAdj4816_2B06 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B01 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B02 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B03 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B04 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2B05 As System.Windows.Forms.ComboBox
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B07 As System.Windows.Forms.ComboBox
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B08 As System.Windows.Forms.ComboBox
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B09 As System.Windows.Forms.ComboBox
    Friend WithEvents Label203 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B0A As System.Windows.Forms.ComboBox
    Friend WithEvents Label204 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B0B As System.Windows.Forms.ComboBox
    Friend WithEvents Label205 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_106 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_105 As System.Windows.Forms.Label
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B0C As System.Windows.Forms.ComboBox
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B0D As System.Windows.Forms.ComboBox
    Friend WithEvents Label209 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B0E As System.Windows.Forms.ComboBox
    Friend WithEvents Label210 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B0F As System.Windows.Forms.ComboBox
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B12 As System.Windows.Forms.ComboBox
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B13 As System.Windows.Forms.ComboBox
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B14 As System.Windows.Forms.ComboBox
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B15 As System.Windows.Forms.ComboBox
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents lblAdjMode_107 As System.Windows.Forms.Label
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B16 As System.Windows.Forms.ComboBox
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B17 As System.Windows.Forms.ComboBox
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B18 As System.Windows.Forms.ComboBox
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B19 As System.Windows.Forms.ComboBox
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B1A As System.Windows.Forms.ComboBox
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B1B As System.Windows.Forms.ComboBox
    Friend WithEvents Label225 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B1C As System.Windows.Forms.ComboBox
    Friend WithEvents Label226 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B1D As System.Windows.Forms.ComboBox
    Friend WithEvents Label227 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2B1E As System.Windows.Forms.ComboBox
    Friend WithEvents Label228 As System.Windows.Forms.Label
#End Region 
End Class
