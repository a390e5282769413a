Public Class frmAnNoTtsHint

End Class
