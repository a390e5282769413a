Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboAdj4819_AdjWideSql_27 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_26 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_25 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_23 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_22 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_21 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_29 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_28 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_27 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_26 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_25 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_23 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_22 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_21 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_20 As System.Windows.Forms.ComboBox
    Friend WithEvents Label432 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_AdjNarrSql_20 As System.Windows.Forms.ComboBox
    Friend WithEvents Label433 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_AdjWideSql_19 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_18 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_17 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_16 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_15 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_12 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_11 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_19 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_18 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_17 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_16 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_15 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_12 As System.Windows.Forms.ComboBox
End Class
