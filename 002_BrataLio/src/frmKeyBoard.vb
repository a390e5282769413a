Public Class frmKeyBoard

End Class
