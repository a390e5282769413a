Public Class frmDatVisual

End Class
