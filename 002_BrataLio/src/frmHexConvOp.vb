Public Class frmHexConvOp

End Class
