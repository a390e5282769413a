Public Class frm01aSpeechSyn

End Class
