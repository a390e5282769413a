''' <summary>
''' Holds two project-wide integer constants: a flag value of 255 and a per-group character count of
''' sixteen.
''' </summary>
Module LcdDisplayConstants
    Public Const LCD_1616_816_NONE_FLAG As Integer = &HFF
    Public Const CHAR_STRING_GRP_CHAR_CNT As Integer = 16
End Module
