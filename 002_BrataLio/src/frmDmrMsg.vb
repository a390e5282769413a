Public Class frmDmrMsg

End Class
