Public Class frmSoftAdj

End Class
