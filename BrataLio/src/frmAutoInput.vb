''' <summary>
''' Empty form class with no members, load logic or event handlers.
''' </summary>
Public Class frmAutoInput

End Class
