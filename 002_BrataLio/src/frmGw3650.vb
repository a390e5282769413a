Public Class frmGw3650

End Class
