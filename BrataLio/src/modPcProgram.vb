''' <summary>
''' Brings the PC programming screens up from already loaded data, strips code strings down to the
''' characters each code type accepts, and selects the working radio model. PcProgramInitOp calls
''' one init routine per screen in a fixed sequence, bracketed by ProgramOptMask_Inc and
''' ProgramOptMask_Dec. It then expands the main tree and clears its selection. DelInvalidChar
''' rebuilds its input one character at a time. SetSoftModel stores the chosen model in giModel and
''' passes the same value to ModelSetAddr.
''' </summary>
Module modPcProgram

    Public Function PcProgramInitOp() As Boolean

        ' Paired with ProgramOptMask_Dec just before the return, so the mask stays raised for
        ' every init call in between.
        ProgramOptMask_Inc()

        ' Reassigned before each step to mark how far initialization has progressed.
        Dim sErrPoint As String = "Error Point -1"


        Call RadioInfoInitOp()

        sErrPoint = "Error Point -0.5"

        Call AdpcmInitOp()

        sErrPoint = "Error Point 00"
        Call DtmfTblInitOp()

        sErrPoint = "Error Point 01"
        Call ChannelInitOp()

        sErrPoint = "Error Point 02"
        Call SmConfigInitOp()

        sErrPoint = "Error Point 05"
        Call SmRwCodeInitOp()

        sErrPoint = "Error Point 06"
        Call DtmfEncInitOp()

        sErrPoint = "Error Point 07"
        Call DtmfDecInitOp()

        sErrPoint = "Error Point 07-1"
        Call FskCfgInitOp()

        sErrPoint = "Error Point 07-2"
        Call FskSmsInitOp()

        sErrPoint = "Error Point 07-3"
        Call WirelessCopyInitOp()

        sErrPoint = "Error Point 07-4"
        Call TrainConfigInitOp()


        sErrPoint = "Error Point 07-10"
        Call SelCallDecInitOp()

        sErrPoint = "Error Point 07-11"
        Call SelCallEncInitOp()

        sErrPoint = "Error Point 07-12"
        Call SelCallTblInitOp()

        sErrPoint = "Error Point 07-13"
        ' The auto-test configuration fetch runs only when this value is positive; zero or
        ' negative skips it.
        If giAutoTest_ADDR_FIR_Config > 0 Then
            Call AutoTest_FetchConfig()
        End If

        sErrPoint = "Error Point 11"
        Call ScanInitOp()

        sErrPoint = "Error Point 14"
        Call KeyBoardInitOp()


        sErrPoint = "Error Point 15"
        Call Gw3650InitOp()

        sErrPoint = "Error Point 16_0"
        Call Modu01AUpdate_InitOp()
        ' The DMR screens take the loaded data too; each returns at once unless the DMR extension is on.
        Call DmrConfigModule.LoadDmrConfig()
        Call ContactManager.InitializeUi()
        Call DmrMessageModule.InitOperation()
        Call DmrVoiceEncryption.InitOperation()
        Call DmrWorkAloneModule.InitializeWorkAlone()
        Call DmrDigAlarmModule.InitOperation()
        Call DmrRadioIdList.InitializeForm()
        Call DmrKeyBoardModule.RefreshFromMirror()
        Call DmrToneSettings.RefreshFromMirror()
        Call DmrDtmfEncModule.RefreshFromMirror()
        Call DmrDtmfDecModule.RefreshFromMirror()
        Call DmrDtmfTblModule.RefreshFromMirror()
        Call DmrSelCallEncoder.RefreshFromMirror()
        Call DmrSelCallDecModule.RefreshSelCallFromMirror()
        Call DmrSelCallTable.RefreshFromMirror()
        Call DmrRwPsdModule.RefreshRwPsdFromMirror()
        Call DmrWirelessCopyForm.RefreshFromMirror()
        Call DmrChannelFace.OnFormActivated()
        Call DmrZoneListFace.OnActivated()

        sErrPoint = "Error Point 17"
        ' Runs only after every screen has been initialized, so the tree is expanded over the
        ' finished state.
        frmMultiMain.tvMultiMain.ExpandAll()

        sErrPoint = "Error Point 18"
        ' Clearing the selection leaves no node selected when the screens first appear.
        frmMultiMain.tvMultiMain.SelectedNode = Nothing

        ProgramOptMask_Dec()

        ' Every path that reaches this point returns True; no False result is produced here.
        PcProgramInitOp = True

    End Function


    '--- 删除隐含字符
    '--- iType 0-DTMF,1-DTMF_ABCDEF,2-FSK_NUM
    Public Function DelInvalidChar(ByVal strI As String, ByVal iType As Integer) As String

        Dim strO As String = ""
        Dim i As Integer
        Dim str As String

        ' Mid is 1-based, so loop index i reads position i + 1. An empty input skips the loop and
        ' returns an empty string.
        For i = 0 To Len(strI) - 1

            str = Mid(strI, i + 1, 1)

            Select Case iType

                ' Only the digits 0 to 9 pass. Everything else, including * and #, is dropped.
                Case 0  '-DTMF

                    Select Case str
                        Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                            strO = strO & str
                        Case Else
                    End Select

                ' Letters are uppercased, E or e maps to * and F or f maps to #. For example, "1a
                ' e#x" becomes "1A *#": the space is kept and x is dropped.
                Case 1  '-DTMF_ABCDEF

                    Select Case str
                        Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"

                            strO = strO & str

                        Case " "

                            strO = strO & " "

                        Case "A", "B", "C", "D"

                            strO = strO & str

                        Case "a"

                            strO = strO & "A"

                        Case "b"

                            strO = strO & "B"

                        Case "c"

                            strO = strO & "C"

                        Case "d"

                            strO = strO & "D"

                        Case "*", "e", "E"

                            strO = strO & "*"

                        Case "#", "f", "F"

                            strO = strO & "#"

                        Case Else
                    End Select

                ' Digits and * pass. # and letters are dropped, so "12#*3" becomes "12*3".
                Case 2  '-FSK_NUM

                    Select Case str
                        Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"

                            strO = strO & str

                        Case "*"

                            strO = strO & "*"

                        Case Else

                    End Select

                ' An unrecognised iType keeps no characters, so the result is an empty string.
                Case Else
            End Select

        Next i

        DelInvalidChar = strO

    End Function

    Public Function SetSoftModel(ByVal iModel As Integer) As Boolean

        ' In mode 1 the caller's argument is ignored and gi_RADIO_MODEL is used instead.
        If giPcProgramMode = 1 Then

            iModel = gi_RADIO_MODEL

        End If

        giModel = iModel

        ' ModelSetAddr gets the same value stored in giModel, including when it was overridden
        ' above.
        Call ModelSetAddr(iModel)

        SetSoftModel = True

    End Function

End Module
