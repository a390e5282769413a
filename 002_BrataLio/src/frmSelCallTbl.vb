Public Class frmSelCallTbl

End Class
