Public Class frmSelCallDec

End Class
