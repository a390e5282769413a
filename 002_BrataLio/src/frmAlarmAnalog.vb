Public Class frmAlarmAnalog

End Class
