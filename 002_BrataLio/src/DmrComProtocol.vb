Option Compare Text

Module DmrComProtocol

    ' Set while the DMR pages are rebuilt for a language switch; the pages then keep their window
    ' state instead of maximizing.
    Public PagesLanguageSwitching As Boolean = False

End Module
