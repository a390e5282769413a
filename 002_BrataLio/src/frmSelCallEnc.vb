Public Class frmSelCallEnc

End Class
