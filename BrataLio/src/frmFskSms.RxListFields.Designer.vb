Partial Class frmFskSms
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.

    Friend WithEvents lvFskSmsList_RX As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
End Class
