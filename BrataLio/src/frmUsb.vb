Public Class frmUsb

End Class
