Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboAdj4819_PwrLow_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_PwrLow_9 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cboAdj4819_AdjWideSql_66 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_65 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_64 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_63 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_62 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_61 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_66 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_65 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_64 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_63 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_62 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_61 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_60 As System.Windows.Forms.ComboBox
    Friend WithEvents Label372 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_AdjNarrSql_60 As System.Windows.Forms.ComboBox
    Friend WithEvents Label373 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_AdjWideSql_9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_4 As System.Windows.Forms.ComboBox
End Class
