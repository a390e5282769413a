' Runs the ordered startup initialization of the radio programming modules, filters dial strings
' down to allowed characters, and records the active model. RunStartupSequence wraps its steps
' between an increment and a decrement of the option mask in MultiMain. It prepares shared tables
' and screens first, then loads the DMR settings and refreshes their forms from the mirrored data.
' ApplyModel stores the chosen model in ProgramSession and passes it to ChannelParameters. Text
' comparison makes the character matches in NormalizeDialString case-insensitive.
Option Compare Text

Module RadioHelpers

    Public Function RunStartupSequence() As Boolean
        ' The matching DecrementOptMask comes only after the last step, so the mask stays raised
        ' while every module below initializes.
        MultiMain.IncrementOptMask()

        Dim errorPoint As String = "Error Point -1"
        RadioInfoScreen.InitializeRadioInfo()

        errorPoint = "Error Point -0.5"
        AdpcmTables.Initialize()

        errorPoint = "Error Point 00"
        DtmfTableModule.InitializeDtmfTable()

        errorPoint = "Error Point 01"
        ChannelParameters.Initialize()

        errorPoint = "Error Point 02"
        ProductFileSetup.Initialize()

        errorPoint = "Error Point 05"
        SmRwCodeModule.InitializeSmRwCode()

        errorPoint = "Error Point 06"
        DtmfEncoder.InitDtmfEncoder()

        errorPoint = "Error Point 07"
        DtmfDecoderModule.InitializeDtmfDecoder()

        errorPoint = "Error Point 07-1"
        FskConfig.InitializeFskConfigForm()

        errorPoint = "Error Point 07-2"
        SmsProtocol.InitializeModules()

        errorPoint = "Error Point 07-3"
        WirelessCopyScreen.RefreshWirelessCopy()

        errorPoint = "Error Point 07-4"
        TrainConfigModule.InitTrainConfig()

        errorPoint = "Error Point 07-10"
        SelCallDecModule.RunSelCallDecInit()

        errorPoint = "Error Point 07-11"
        SelCallHelpers.RunSelCallEncInit()

        errorPoint = "Error Point 07-12"
        SelCallTable.InitSelCallTable()

        errorPoint = "Error Point 07-13"
        ' The report is built only when ReportBuilder has pending entries; a count of zero skips
        ' it.
        If ReportBuilder.PendingCount > 0 Then
            ReportBuilder.BuildReport()
        End If

        errorPoint = "Error Point 11"
        ChannelLimits.Initialize()

        errorPoint = "Error Point 14"
        KeyBoardLayout.RefreshKeyBoard()

        errorPoint = "Error Point 15"
        Gw3650Module.InitOperation()

        errorPoint = "Error Point 16_0"
        ' From here on the DMR modules load their configuration first and then refresh their views
        ' from the mirror.
        InitialSetup.Run()
        DmrConfigModule.LoadDmrConfig()
        DmrComProtocol.LoadProtocolV2Config()
        DmrDigContacts.Initialize()
        DmrMessageModule.InitOperation()
        DmrVoiceEncryption.InitOperation()
        DmrWorkAloneModule.InitializeWorkAlone()
        DmrDigAlarmModule.InitOperation()
        DmrRadioIdList.InitializeForm()
        DmrKeyBoardModule.RefreshFromMirror()
        DmrToneSettings.RefreshFromMirror()
        AdjustPage.RefreshFromMirror()
        DmrDtmfEncModule.RefreshFromMirror()
        DmrDtmfDecModule.RefreshFromMirror()
        DmrDtmfTblModule.RefreshFromMirror()
        DmrSelCallEncoder.RefreshFromMirror()
        DmrSelCallDecModule.RefreshSelCallFromMirror()
        DmrSelCallTable.RefreshFromMirror()
        DmrRwPsdModule.RefreshRwPsdFromMirror()
        DmrWirelessCopyForm.RefreshFromMirror()
        DmrChannelFace.OnFormActivated()
        DmrZoneListFace.OnActivated()

        errorPoint = "Error Point 17"
        ' Expanding the tree and clearing its selection leaves every node visible and none chosen.
        frmMultiMain.tvMultiMain.ExpandAll()
        errorPoint = "Error Point 18"
        frmMultiMain.tvMultiMain.SelectedNode = Nothing

        MultiMain.DecrementOptMask()
        ' Every path that reaches this line returns True; nothing here sets False.
        RunStartupSequence = True
    End Function

    ''' <summary>
    ''' Keeps only the characters allowed by iType, so the output is never longer than the input.
    ''' Type 0 keeps digits; type 1 also uppercases A to D, maps E to *, maps F to #, and keeps
    ''' spaces; type 2 keeps digits and *. Any other iType gives an empty string. Example: type 1
    ''' turns "1a-e f" into "1A* #".
    ''' </summary>
    Public Function NormalizeDialString(strI As String, iType As Integer) As String
        Dim i As Integer
        Dim strItem As String
        Dim sRet As String = ""

        ' An empty input gives a length of 0, so the loop never runs and "" is returned.
        For i = 0 To Len(strI) - 1
            ' Mid is 1-based, hence i + 1.
            strItem = Mid(strI, i + 1, 1)

            Select Case iType
                'DecimalOnly
                Case 0
                    Select Case strItem
                        Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                            sRet = sRet + strItem
                    End Select
                    'HexadecimalOnly
                Case 1
                    Select Case strItem
                        Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                            sRet = sRet + strItem
                        ' Under Option Compare Text, "A" alone would already match the lowercase
                        ' letter. Either way the output is uppercase.
                        Case "A", "a"
                            sRet = sRet + "A"
                        Case "B", "b"
                            sRet = sRet + "B"
                        Case "C", "c"
                            sRet = sRet + "C"
                        Case "D", "d"
                            sRet = sRet + "D"
                        Case "*", "e", "E"
                            sRet = sRet + "*"
                        Case "#", "f", "F"
                            sRet = sRet + "#"
                        Case " "
                            sRet = sRet + " "
                    End Select
                Case 2
                    Select Case strItem
                        Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                            sRet = sRet + strItem
                        Case "*"
                            sRet = sRet + "*"
                    End Select
            End Select
        Next i
        NormalizeDialString = sRet
    End Function

    Public Function ApplyModel(iModel As Integer) As Boolean
        ' In program mode 1 the detected model replaces whatever was passed in.
        If MultiMain.ProgramMode = 1 Then iModel = DeviceId.DetectedModel
        ProgramSession.iNowModel = iModel
        ChannelParameters.SetModel(iModel)

        ApplyModel = True
    End Function

End Module
