' Declares two public integer constants that any code in the project can reference.
Option Explicit On
Partial Module modCharString

#Region "Properties"
    Public Const LCD_1616_816_NONE_FLAG As Integer = 255
    Public Const CHAR_STRING_GRP_CHAR_CNT As Integer = 16
#End Region


#Region "Private Methods"

#End Region

End Module
