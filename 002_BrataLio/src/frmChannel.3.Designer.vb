Partial Class frmChannel
    Inherits System.Windows.Forms.Form

End Class
