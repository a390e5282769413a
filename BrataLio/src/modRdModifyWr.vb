' Reads a block of MCU flash, patches four bytes in it from combo-box choices on frmRdModifyWr,
' writes the block back, and logs each step to that form's list box. The status routines share
' giRdModifyWr_OpStatusCnt, which numbers the log entries. RdModifyWr_InitPara presets the combo
' boxes and RdModifyWr_Update acts on them, both only for one flag value, which Option Compare
' Text matches case-insensitively.
Option Compare Text
Option Explicit On

Module modRdModifyWr
    ''' <summary>
    ''' Holds the number of the latest status entry; it is reset to 0 on clear and incremented
    ''' before each entry is added.
    ''' </summary>
    Public giRdModifyWr_OpStatusCnt As Integer

    Public Function RdModifyWr_SetOpStatus(ByVal strOpStatus As String) As Boolean
        On Error GoTo ErrM_M_THIS_FUNCTION

        frmRdModifyWr.lblRdModifyWr_0.Text = strOpStatus
        giRdModifyWr_OpStatusCnt = giRdModifyWr_OpStatusCnt + 1
        frmRdModifyWr.lstRdModifyWr_0.Items.Add(Date.Now & " -- " & FormatString_Left(CStr(giRdModifyWr_OpStatusCnt), "0", 4) & " : " & strOpStatus)
        ' Selecting the newest item keeps the latest status in view.
        frmRdModifyWr.lstRdModifyWr_0.SelectedItem = frmRdModifyWr.lstRdModifyWr_0.Items(frmRdModifyWr.lstRdModifyWr_0.Items.Count - 1)

        Return True

ErrM_M_THIS_FUNCTION:
        MsgBox("2025/6/26 10:01:01", vbCritical, mstrSoftFace(70))
        Return False

    End Function

    Public Function RdModifyWr_ClrAllOpStatus() As Boolean
        On Error GoTo ErrM_M_THIS_FUNCTION

        giRdModifyWr_OpStatusCnt = 0
        frmRdModifyWr.lstRdModifyWr_0.Items.Clear()

        Return True

ErrM_M_THIS_FUNCTION:
        MsgBox("2025/6/26 10:31:08", vbCritical, mstrSoftFace(70))
        Return False

    End Function

    Public Function RdModifyWr_InitPara(ByVal strFlag As String) As Boolean
        On Error GoTo ErrM_M_THIS_FUNCTION

        If strFlag = "AdjustCfg_00_Modify-Ext-Noise-V10" Then
            frmRdModifyWr.cboRdModifyWr_GB00_00.SelectedIndex = 25
            frmRdModifyWr.cboRdModifyWr_GB00_01.SelectedIndex = 26
            frmRdModifyWr.cboRdModifyWr_GB00_02.SelectedIndex = 25
            frmRdModifyWr.cboRdModifyWr_GB00_03.SelectedIndex = 26
        End If

        Return True

ErrM_M_THIS_FUNCTION:
        MsgBox("2025/6/26 9:46:58  --> " & strFlag, vbOKOnly)
        Return False

    End Function

    Public Function RdModifyWr_Update(ByVal strFlag As String) As Boolean
        On Error GoTo ErrM_M_THIS_FUNCTION

        If strFlag = "AdjustCfg_00_Modify-Ext-Noise-V10" Then
            ' Clearing first restarts entry numbering at 1 for each update.
            RdModifyWr_ClrAllOpStatus()
            RdModifyWr_SetOpStatus("Updating, Please wait...")

            If PcReadFlashAddrDat(giADJMOMDE_ADDR_START, giADJMOMDE_ADDR_END, True, False) = False Then
                RdModifyWr_SetOpStatus("Update Fail --> Read Fail!")
                Return False
            End If

            ' The offsets &HDD7E-&HDD7C through &HDD81-&HDD7C are 2 to 5, so the four choices land
            ' at START + FIR + 482 to 485. A SelectedIndex of -1 or above 255 fails CByte and ends
            ' in the error handler.
            gbytMcuFlashTmp(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 480 + &HDD7E - &HDD7C) = CByte(frmRdModifyWr.cboRdModifyWr_GB00_00.SelectedIndex)
            gbytMcuFlashTmp(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 480 + &HDD7F - &HDD7C) = CByte(frmRdModifyWr.cboRdModifyWr_GB00_01.SelectedIndex)
            gbytMcuFlashTmp(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 480 + &HDD80 - &HDD7C) = CByte(frmRdModifyWr.cboRdModifyWr_GB00_02.SelectedIndex)
            gbytMcuFlashTmp(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 480 + &HDD81 - &HDD7C) = CByte(frmRdModifyWr.cboRdModifyWr_GB00_03.SelectedIndex)

            ' Copying the whole range makes gbytMcuFlash hold the freshly read data plus the
            ' patches before that range is written.
            For i As Integer = giADJMOMDE_ADDR_START To giADJMOMDE_ADDR_END
                gbytMcuFlash(i) = gbytMcuFlashTmp(i)
            Next

            If WriteFlash(giADJMOMDE_ADDR_START, giADJMOMDE_ADDR_END) = False Then
                RdModifyWr_SetOpStatus("Update Fail --> Write Fail!")
                Return False
            End If

            RdModifyWr_SetOpStatus("Update OK!")
        End If

        ' An unrecognised flag reaches here without doing anything and still returns True.
        Return True

ErrM_M_THIS_FUNCTION:
        MsgBox("2025/6/26 9:53:04  --> " & strFlag, vbOKOnly)
        Return False

    End Function


End Module
