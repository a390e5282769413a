Public Class frmJalnovexBurnerOp

End Class
