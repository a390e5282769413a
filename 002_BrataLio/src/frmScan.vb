Public Class frmScan

End Class
