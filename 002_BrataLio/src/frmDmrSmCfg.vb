Public Class frmDmrSmCfg

End Class
