''' <summary>
''' The settings screens' common job: an edit on a screen goes into the radio data, File Save
''' writes it, and opening the file again shows it on the screen.
''' </summary>
Public Module ScreenRoundTrip

    ''' <summary>
    ''' Starts behind the open-code gate, opens the blank file the program ships (File Open fills
    ''' every screen), runs the edit the way a user makes it, saves the data to a file, opens the
    ''' blank file again and then the saved file.
    ''' </summary>
    Public Sub EditSaveAndReopen(edit As Action)
        SetProgramMode(PC_PROGRAM_MODE_PC)
        FetchRadioModel()
        InitSoftSet()
        MultiMainFormInit()
        Dim strBlank As String = Path.Combine(Windows.Forms.Application.StartupPath, "Data", "Blank_102.la102")
        Assert.True(DpmrOpenFile(strBlank))
        Dim iErrCnt As Integer = giErrCntTotal

        edit()
        Dim strPath As String = Path.Combine(Path.GetTempPath(), "roundtrip_" & Guid.NewGuid().ToString("N") & ".la102")
        Assert.True(DpmrSaveFileOp(gbytMcuFlash, strPath))
        Assert.True(DpmrOpenFile(strBlank))
        Assert.True(DpmrOpenFile(strPath))
        File.Delete(strPath)
        Assert.Equal(iErrCnt, giErrCntTotal)
    End Sub

End Module
