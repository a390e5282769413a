' Declares combo box and label fields of a Windows Forms form, each Friend so other code in the
' assembly can reach it, and WithEvents so Handles clauses in any part of this partial class can
' bind to its events.
Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each field holds Nothing until an instance is assigned, so reading one of its properties
    ''' before then throws a NullReferenceException. Assigning an instance attaches any handler
    ''' bound with a Handles clause, and assigning a different instance moves those handlers from
    ''' the old control to the new one.
    ''' </summary>
    Friend WithEvents cboAdj4816_2A90 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2ACB As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2ACA As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AC9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AC8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AC7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AC6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AC5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AC4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AC3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A8F As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Labels are declared WithEvents like the combo boxes, so the same rule holds: bound handlers
    ''' follow whatever instance the field currently holds, and setting the field to Nothing
    ''' detaches them.
    ''' </summary>
    Friend WithEvents lblAdjMode_209 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2AC2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_208 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2A8E As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A8D As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A8C As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A8B As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A8A As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A89 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A88 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A87 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A86 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AC1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AC0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2ABF As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2ABE As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2ABD As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2ABC As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2ABB As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2ABA As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2AB9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A85 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_207 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2AB8 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_206 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2A84 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A83 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A82 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A81 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Because these fields are Friend rather than Private, any code in the same assembly can read
    ''' or replace them, and each replacement rewires Handles-bound events as described above.
    ''' </summary>
    Friend WithEvents cboAdj4816_2A80 As System.Windows.Forms.ComboBox
End Class
