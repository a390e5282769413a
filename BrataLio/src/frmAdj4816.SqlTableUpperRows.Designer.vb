Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboAdj4819_AdjNarrSql_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label384 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_AdjNarrSql_0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label385 As System.Windows.Forms.Label
    Friend WithEvents ComboBox36 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox37 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_59 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_58 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_57 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_56 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_55 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_54 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_53 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_52 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_51 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_59 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_58 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_57 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_56 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_55 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_54 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_53 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_52 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjNarrSql_51 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_50 As System.Windows.Forms.ComboBox
    Friend WithEvents Label416 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_AdjNarrSql_50 As System.Windows.Forms.ComboBox
    Friend WithEvents Label417 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_AdjWideSql_49 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_48 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_47 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_46 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_45 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_44 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_43 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_AdjWideSql_42 As System.Windows.Forms.ComboBox
End Class
