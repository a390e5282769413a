Public Class frmSmTot

End Class
