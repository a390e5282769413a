Public Class frmModifyFrePwrAdjust

End Class
