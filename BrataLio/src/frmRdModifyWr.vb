Public Class frmRdModifyWr

End Class
