<Collection("Program")>
Public Class SettingsAndFileTests

    <Fact>
    Public Sub SettingWrittenToTheEncryptedStoreIsReadBackAfterAReload()
        WriteIni("Config", "Port", "COM7")
        gbAlreReadExtCfg = False

        Assert.Equal("COM7", ReadIni("Config", "Port"))
        Assert.Equal("102", ReadIni("Soft_Cfg", "Radio_Model"))
        Assert.Equal("Error", ReadIni("Config", "NoSuchKey"))
    End Sub

    <Fact>
    Public Sub SettingOfAGroupMissingFromTheStoreIsReadBackAfterAReload()
        WriteIni("OnLineAdj", "Fre_1", "3")
        gbAlreReadExtCfg = False

        Assert.Equal("3", ReadIni("OnLineAdj", "Fre_1"))
        Assert.Equal("102", ReadIni("Soft_Cfg", "Radio_Model"))
    End Sub

    <Fact>
    Public Sub MissingRadioIdLowFallsBackToHex11()
        WriteIni("Soft_Cfg", "Radio_Id_Low", "x")

        FetchRadioModel()

        Assert.Equal(CByte(&H11), gbytRadioIdLow_Cfg)
        Assert.Equal(102, gi_RADIO_MODEL)
        WriteIni("Soft_Cfg", "Radio_Id_Low", "17")
    End Sub

    <Fact>
    Public Sub PlainIniFileIsWrittenAndReadThroughTheKernel32StandIn()
        Dim strPath As String = Path.Combine(Application.StartupPath, "plain-test.ini")
        File.Delete(strPath)

        WritePathIni(strPath, "Config", "Port", "COM3")
        WritePathIni(strPath, "Config", "Port", "COM4")

        Assert.Equal("COM4", ReadPathIni(strPath, "Config", "Port"))
        Assert.Equal("Error", ReadPathIni(strPath, "Config", "Bps"))
    End Sub

    <Fact>
    Public Sub SavedFileOpensWithTheSameRadioData()
        Dim strPath As String = Path.Combine(Application.StartupPath, "saved-test.la102")
        Dim i As Integer
        For i = 0 To MCU_FLASH_CNT - 1
            gbytMcuFlash(i) = CByte(i Mod 251)
        Next
        DpmrSaveFileOp(gbytMcuFlash, strPath)
        gbytMcuFlash(12345) = 0
        gbytMcuFlash(MCU_FLASH_CNT - 1) = 0

        Assert.True(DpmrReadFileOp(strPath, False))

        Assert.Equal(CByte(12345 Mod 251), gbytMcuFlash(12345))
        Assert.Equal(CByte((MCU_FLASH_CNT - 1) Mod 251), gbytMcuFlash(MCU_FLASH_CNT - 1))
    End Sub

    <Fact>
    Public Sub DamagedFileIsRefused()
        Dim strPath As String = Path.Combine(Application.StartupPath, "damaged-test.la102")
        DpmrSaveFileOp(gbytMcuFlash, strPath)
        Dim arrbytFile() As Byte = File.ReadAllBytes(strPath)
        arrbytFile(100) = CByte((arrbytFile(100) + 1) Mod 256)
        File.WriteAllBytes(strPath, arrbytFile)

        Assert.False(DpmrReadFileOp(strPath, False))
    End Sub

End Class
