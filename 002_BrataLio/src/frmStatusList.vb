Public Class frmStatusList

End Class
