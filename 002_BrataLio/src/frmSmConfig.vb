Public Class frmSmConfig

End Class
