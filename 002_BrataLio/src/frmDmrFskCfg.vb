Public Class frmDmrFskCfg

End Class
