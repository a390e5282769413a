Public Class frmMultiMain

End Class
