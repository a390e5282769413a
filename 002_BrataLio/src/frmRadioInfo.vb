Public Class frmRadioInfo

End Class
