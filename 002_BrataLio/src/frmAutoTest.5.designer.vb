Partial Class frmAutoTest
    Inherits System.Windows.Forms.Form

End Class
