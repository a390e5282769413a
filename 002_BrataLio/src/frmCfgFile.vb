Public Class frmCfgFile

End Class
