Public Class frmDmrKeyBoard

End Class
