Public Class frmAdjMode

End Class
