' Partial module exposing two public integer constants project-wide.
Partial Module DisplayConstants

#Region "Constants"
    ''' <summary>
    ''' &amp;HFF is 255, all eight low bits set.
    ''' </summary>
    Public Const LCD_1616_816_NONE_FLAG As Integer = &HFF
    Public Const CHAR_STRING_GRP_CHAR_CNT As Integer = 16
#End Region

End Module
