Public Class frmAnChNameOp

End Class
