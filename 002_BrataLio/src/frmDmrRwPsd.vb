Public Class frmDmrRwPsd

End Class
