Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

End Class
