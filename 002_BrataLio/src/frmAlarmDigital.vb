Public Class frmAlarmDigital

End Class
