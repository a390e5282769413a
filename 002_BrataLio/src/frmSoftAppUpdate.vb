Public Class frmSoftAppUpdate

End Class
