Partial Class frmTrainConfig
    Inherits System.Windows.Forms.Form

End Class
