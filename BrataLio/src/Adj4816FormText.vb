''' <summary>
''' Holds shared state as public module-level fields: Boolean flags, integer counters, a band string
''' with an index, four byte arrays and a text string, plus three integer constants. A Module's
''' members are shared, so all project code reads and writes one copy; uninitialized, Booleans start
''' False, integers 0, strings and arrays Nothing.
''' </summary>
Module Adj4816FormText
    Public CalibrationFlag1 As Boolean
    Public CalibrationFlag2 As Boolean
    Public CalibrationFlag3 As Boolean
    Public CalibrationFlag4 As Boolean
    Public CalibrationFlag5 As Boolean
    Public CalibrationFlag6 As Boolean
    Public PowerBand As String
    Public BandIndex As Integer
    Public CalibrationCounter2 As Integer
    Public CalibrationCounter3 As Integer
    Public CalibrationFlag7 As Boolean
    Public CalibrationCounter4 As Integer
    Public CalibrationCounter5 As Integer

    Public Const ON_LINE_ADJ_PWR_COM_FAIL_MAX_CNT As Integer = 12
    Public CalibrationFlag8 As Boolean
    Public CalibrationFlag9 As Boolean
    Public CalibrationBufferA() As Byte
    Public CalibrationBufferB() As Byte
    Public CalibrationBufferC() As Byte
    Public CalibrationBufferD() As Byte
    Public CalibrationText As String
    Public Const ADJ_MODE_01A_BAT_AD_PARA_CNT As Integer = 54
    Public Const ADJ_2A00_FIR_ADDR As Integer = &H2A00
End Module
