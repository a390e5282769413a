Public Class frmGpib

End Class
