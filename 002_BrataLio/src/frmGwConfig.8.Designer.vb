Partial Class frmGwConfig
    Inherits System.Windows.Forms.Form

End Class
