Public Class frmSmRwCode

End Class
