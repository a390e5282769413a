Imports System.IO.Ports

Partial Public Class frmGwConfig
    Inherits System.Windows.Forms.Form

End Class
