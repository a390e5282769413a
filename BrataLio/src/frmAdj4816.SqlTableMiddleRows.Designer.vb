Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboAdj4819_AdjWideSql_41 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_49 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_48 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_47 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_46 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_45 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_44 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_43 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_42 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_41 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_40 As System.Windows.Forms.ComboBox
    Friend WithEvents Label418 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_AdjNarrSql_40 As System.Windows.Forms.ComboBox
    Friend WithEvents Label419 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_AdjWideSql_39 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_38 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_37 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_36 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_35 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_34 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_33 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_32 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_31 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_39 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_38 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_37 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_36 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_35 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_34 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_33 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_32 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_31 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_30 As System.Windows.Forms.ComboBox
    Friend WithEvents Label420 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_AdjNarrSql_30 As System.Windows.Forms.ComboBox
    Friend WithEvents Label421 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_AdjWideSql_29 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_28 As System.Windows.Forms.ComboBox
End Class
