Public Class frmInputCode

End Class
